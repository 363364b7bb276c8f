Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports ModbusProtocol
Imports System.IO
Imports System.Reflection
Imports Common
Imports log4net
Imports System.Numerics
Imports Xceed.Wpf.Toolkit
Imports System.Drawing
Imports System.Windows.Documents
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Windows.Media.Imaging
Imports System.Configuration
Imports System.Windows
Imports System.Windows.Media
Imports System.Collections.ObjectModel

Partial Public Class BaseViewModel : Implements INotifyPropertyChanged

#Region "Variabili"
    Protected _isNew As Boolean
    Protected _projectFolder As String
    Protected _projectMainFolder As String
    Protected _browserLoadCompleted As Boolean

    Private _menuMeasuresSelected As MenuMeasure
    Protected _menuSelected As MenuParameter

    'Variabile temporanea utilizzata durante la copia delle impostazioni
    Protected _parametersAllFromDevice As List(Of Parameter)

#End Region

#Region "Task completion"

    Private Sub manageLogOfflineSetSyncWithClock(queueItem As QueueItem)

        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")

            ' Success only when the first answer equals its request. With no messages the index
            ' throws and only the log records it.
            If queueItem.Messages(0).isRequestAndAnswerEqual Then
                Me.Message = $"[{DateTime.Now.ToString()}] {Application.InteractionLayer.getResource("951")}"
                MessageStyle = CType(Application.Current.Resources("TextblockStyleSuccess"), Style)
            Else
                Me.Message = $"[{DateTime.Now.ToString()}] {Application.InteractionLayer.getResource("952")}"
                MessageStyle = CType(Application.Current.Resources("TextblockStyleError"), Style)
            End If

        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the image to be displayed. The image is rotated of 180 degrees
    ''' </summary>
    ''' <param name="queueItem"></param>
    ''' <remarks></remarks>
    Private Sub manageLogoRead(ByVal queueItem As QueueItem)
        Dim readBytes() As Byte = Nothing
        Dim offset As Integer = 0
        Dim pixels() As Byte = Nothing
        Dim count As Integer
        Dim itemP As QueueItem
        Dim byte_string As String = Nothing
        Dim image_string As String(,) = Nothing
        Dim imagePath As String = Nothing
        Dim column, i, raw As Integer
        Dim width, height As Integer
        Dim fs As FileStream
        Dim encoder As BmpBitmapEncoder = New BmpBitmapEncoder()
        Dim sourceRect As Int32Rect = New Int32Rect()
        Dim BmpWritableBitmap1 As WriteableBitmap
        Dim stride As Integer = 0
        Dim row, col As Integer
        Dim byte_count As Integer

        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")

            If Not queueItem Is Nothing AndAlso queueItem.Messages IsNot Nothing AndAlso queueItem.Messages.Count > 0 Then
                For Each m As Message In queueItem.Messages
                    ' Only register-read answers (function 03 or 04) are joined, in message order;
                    ' other messages are skipped.
                    If Not m.AnswerP Is Nothing AndAlso (m.AnswerP.ModbusFunction = ModbusProtocol.Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_03 OrElse m.AnswerP.ModbusFunction = ModbusProtocol.Constants.MODBUS_FUNCTION.READ_INPUT_REGISTER_04) Then
                        'Il primo frammento di risposta letto dalla periferica
                        If readBytes Is Nothing Then
                            offset = 0
                            ReDim readBytes(m.AnswerP.Buffer.Length - 1)
                        Else      'Eventuali frammenti successivi
                            offset = readBytes.Length
                            ReDim Preserve readBytes(readBytes.Length + m.AnswerP.Buffer.Length - 1)
                        End If

                        Array.ConstrainedCopy(m.AnswerP.Buffer, 0, readBytes, offset, m.AnswerP.Buffer.Length)

                    End If
                Next

                '-----Trasformo in due byte tutte le risposte dei singoli pixel 
                'Questo passaggio è obbligatorio perchè i pixel sono letti singolarmente e poi riscritti nel file
                count = 0
                ' Keeps only the second byte of each two-byte register (odd indices), the last
                ' register included: 4 bytes read give pixels readBytes(1) and readBytes(3). If no
                ' register-read answer arrived, readBytes is Nothing and this throws into the
                ' Catch.
                ReDim pixels(CDbl(readBytes.Length / 2 - 1))

                'La prima coppia di byte (indice 0 e 1) non viene presa in considerazione, perchè non contiene informazioni sulla codifica dell'immagine
                For i = 1 To (readBytes.Length - 1) Step 2
                    pixels(count) = readBytes(i)
                    count += 1
                Next
            End If

            If Not pixels Is Nothing Then
                ' The blank image is shown first, so it stays on screen if building or saving the
                ' logo fails.
                ImageLogoSource = loadSourceImage(Path.Combine(_projectMainFolder, "void.bmp"))

                imagePath = Path.Combine(_projectFolder, "Logo.bmp")

                'Reads the dimension of the image to be built in the app
                width = 128
                height = 80

                'The source image to build begins always black (BlackAndWhite) so the raw images read for the device 
                'begins per default in the upper left corner

                'To Rotate the image I use a BlackAndWhite bitmap. In this way the bitmap that begins in the upper left corner with all the pixels to black
                'After the pixels has been wrote  down. The pixels will be wrote from the lower right corner

                BmpWritableBitmap1 = New WriteableBitmap(width, height, 96, 96, PixelFormats.BlackWhite, BitmapPalettes.BlackAndWhite)

                sourceRect = New Int32Rect(0, 0, BmpWritableBitmap1.Width, BmpWritableBitmap1.Height)

                ' For the BlackWhite format this is bytes per pixel rounded up, (1 + 7) / 8 = 1,
                ' not a row stride. The row pitch is therefore 128 * 1 = 128 bytes and the buffer
                ' 128 * 80 = 10240 bytes, while each 1-bit row fills only its first 128 / 8 = 16
                ' bytes; WritePixels reads only those from each 128-byte row.
                stride = CInt((BmpWritableBitmap1.Format.BitsPerPixel + 7) / 8)

                Dim bitmap_bytesforrow As Integer = BmpWritableBitmap1.PixelWidth * stride
                Dim bytestream(bitmap_bytesforrow * BmpWritableBitmap1.PixelHeight - 1) As Byte

                '-----Now I've to convert every byte in a single pixel----

                'An array of strings is used to group every single pixel of the image from the pixels readed from the device
                ReDim image_string(height - 1, width - 1)

                'Transform the byte in string values, one for every pixel
                byte_count = 0

                ' Each device byte is a vertical strip of 8 pixels at x = column Mod 128. After
                ' every 128 bytes the band moves down 8 rows, so 80 rows take 80 / 8 * 128 = 1280
                ' bytes. More bytes than that index past the array and end in the Catch with no
                ' logo saved. Cells never reached stay Nothing.
                For column = 0 To pixels.Length - 1
                    raw = CInt(column Mod BmpWritableBitmap1.Width)
                    byte_string = Convert.ToString(pixels(column), 2).PadLeft(8, "0")
                    Dim arr() As Char = byte_string.ToArray()
                    ' After the reversal, bit 0 of the byte lands on the top row of its band: 0x01
                    ' gives "10000000", which sets only row byte_count + 0.
                    Array.Reverse(arr)
                    byte_string = New String(arr)

                    For i = 0 To 7
                        image_string(i + byte_count, raw) = (byte_string(i))

                    Next

                    'Each value read refeers to pixel belowing to different row
                    If raw = BmpWritableBitmap1.Width - 1 Then
                        byte_count = byte_count + 8
                    End If

                Next

                Dim pixelBits As String = String.Empty
                Dim ind_row As Integer = 0
                Dim ind_col As Integer = 0
                col = 0
                'Now the string value are converted in byte value


                For row = 0 To Width * Height - 1

                    ' A device bit "0" becomes 1 (white in the BlackAndWhite palette) and "1"
                    ' becomes 0 (black). A cell left Nothing is not equal to "0", so it also
                    ' becomes black.
                    pixelBits = pixelBits + IIf(image_string(ind_row, ind_col) = "0", "1", "0")

                    If pixelBits.Length = 8 Then

                        ' Eight pixels are packed with the leftmost in the high bit, as the 1-bit
                        ' format expects: device bits 1,0,0,0,0,0,0,0 give "01111111" = 127. col
                        ' counts packed bytes within the current row, 0 to 15.
                        bytestream(CInt((Math.Floor(row / Width) * bitmap_bytesforrow) + col)) = CByte(Convert.ToInt32(pixelBits, 2))
                        col = col + 1
                        pixelBits = String.Empty

                    End If

                    If (row + 1) Mod Width = 0 Then
                        ind_row = ind_row + 1
                        ind_col = 0
                        col = 0
                    Else
                        ind_col = ind_col + 1
                    End If

                Next

                BmpWritableBitmap1.WritePixels(sourceRect, bytestream, bitmap_bytesforrow, 0)

                encoder.Frames.Add(BitmapFrame.Create(BmpWritableBitmap1))

                fs = New FileStream(imagePath, FileMode.OpenOrCreate)
                Using fs
                    encoder.Save(fs)
                End Using

                ImageLogoSource = loadSourceImage(imagePath)
            End If

        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace} {count.ToString()} {i.ToString()}")
        Finally

        End Try

        Try
            'Se ho smepre la necssità di effettuare una richiesta succvessiva lo faccio qui
            If Not queueItem.NextItem = QueueItem.ITEM_TYPE.UNKNOWN Then
                itemP = New QueueItem(queueItem.NextItem)
                itemP.NextItem = queueItem.ProjectItems.getNextItem(itemP.Type)
                itemP.ProjectItems = queueItem.ProjectItems
                _requestQueue.enqueue(itemP)
            End If

        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace} {count.ToString()} {i.ToString()}")
        Finally
            ' IsBusy stays set while a follow-up item is queued; the last handler in the chain
            ' clears it.
            If queueItem Is Nothing OrElse queueItem.NextItem = QueueItem.ITEM_TYPE.UNKNOWN Then
                IsBusy = False
            End If
        End Try

    End Sub

    Private Sub manageLogoWrite(queueItem As QueueItem)
        Dim requestItem As QueueItem

        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")
            'Se ho smepre la necssità di effettuare una richiesta succvessiva lo faccio qui
            If Not queueItem.NextItem = QueueItem.ITEM_TYPE.UNKNOWN Then
                requestItem = New QueueItem(queueItem.NextItem)
                requestItem.NextItem = queueItem.ProjectItems.getNextItem(requestItem.Type)
                requestItem.ProjectItems = queueItem.ProjectItems
                requestItem.FileName = queueItem.ProjectItems.getFileName(_projectFolder, requestItem.Type)
                _requestQueue.enqueue(requestItem)
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            If queueItem.NextItem = QueueItem.ITEM_TYPE.UNKNOWN Then
                IsBusy = False
            End If
        End Try
    End Sub

    Private Sub manageMessageReceived(ByVal queueItem As QueueItem)
        Try
            If Not queueItem.ActionType = QueueItem.ACTION_TYPE.DUMMY Then
                _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")
            End If

            If Not queueItem Is Nothing Then
                IsBusyValue = queueItem.TaskPercentage
            End If

        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally

        End Try
    End Sub

    Private Sub manageModelRead(ByVal queueItem As QueueItem)
        Dim revision As Nullable(Of Long) = Nothing
        Dim serialN As Long = 0
        Dim value As Nullable(Of Double)

        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")

            'Signals that the check of the device has started
            _CheckDeviceStatus = CHECK_DEVICE_STATUS.CHECK_DEVICE_START

            'Se vengono lette tutte le informazioni del dispositivo 
            '1) Viene letto dalla prima pagina di indicatori la revisione che viene acquisita nel seguente ciclo
            'Se non viene letto il modello e viene forzata la lettura delle impostazioni ho necessita di conoscere il modello prima di
            'provare a leggere il numero seriale per costruire correttamente la stringa

            Device.IsDeviceRecognized = False

            ' IsDeviceRecognized is cleared first, so a read that returns no revision leaves the
            ' device unrecognised.
            revision = getIdModello(queueItem.Messages)

            If revision.HasValue Then
                Device.IsDeviceRecognized = True
            End If

            'Setto la variabile che notifica l'avvenuta lettura del dispositivo
            'Potrebbero subentrare problemi se arriviva un segnale di bindig verso DeviceModelRead prima della chiusura di questo metodo
            'Valuto qui se eseguire un notify dopo non per forza il bingind deve essere attivato per forza prima
            'della chiusura della pagina.
            If Device.IsResetDeviceModel Then
                DeviceModelRead = revision
                ' Read model (ViewDevice): the form's model becomes the one the device reports.
                If revision.HasValue Then Device.IdModello = revision.Value
            End If

            ' DeviceModelRead and the model change only when a reset was requested. The flag is cleared right
            ' after, so each reset covers one read.
            Device.IsResetDeviceModel = False

            If Not queueItem.Measure Is Nothing AndAlso queueItem.Messages.Count > 1 Then
                value = queueItem.Messages(1).Value
                If value.HasValue Then
                    Dim valueD As Nullable(Of Double), scaleF As Double
                    scaleF = queueItem.Messages(1).ScaleFactor
                    valueD = queueItem.Messages(1).Value
                    ' The serial is value times scale factor, e.g. 1234 * 10 = 12340. The Double
                    ' passes through a string, so a fractional product such as 1234.5, or one of
                    ' 1E+15 or more that formats in exponent form, fails the parse and stores 0.
                    Long.TryParse(valueD * scaleF, serialN)
                    Device.NumeroSeriale = serialN
                End If
            End If

        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            IsBusy = False
            NotShowErrorMessageOnModelRead = False

            'Signals that the operation in  Unitialized() sub is completed
            _CheckDeviceStatus = CHECK_DEVICE_STATUS.CHECK_DEVICE_COMPLETE

            'If _avoidADisconnectAfterModelRead Is equal to false the connection will be closed immediately
            If Not _avoidADisconnectAfterModelRead Then
                ' The reason is set before closing so it is already in place when the close is
                ' handled.
                _channelClass.ConnectionClosedReason = ChannelClass.CONNECTION_CLOSED_REASON.CLOSED_AFTER_DEVICE_CHECK_CONNECTION
                _channelClass.closeConnection(False)
            End If

            ' The flag covers a single model read and is cleared here every time. A caller that
            ' wants the channel kept open must set it again before each read.
            _avoidADisconnectAfterModelRead = False
        End Try

    End Sub

    Private Sub managePageLoadMenu(ByVal queueItem As QueueItem)
        Dim message As String = String.Empty
        Dim _time As DateTime

        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")

            'Verifico che l'id della pagina sia lo stesso di quello che ho chiesto
            If queueItem.IdMenuMeasure < 1000 Then
                ' Ids below 1000 are measure pages built by buildPage or rebuildPage. Ids of 1000
                ' and above are indicator pages, built by buildPageIndicators whether new or
                ' already shown. An answer for a page that is no longer selected leaves message
                ' empty.
                If _menuMeasuresSelected.IdMenuMeasure = queueItem.IdMenuMeasure Then
                    'Se è niovo devo caricarlo 
                    If _isNew Then
                        _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} New page to load with id: {queueItem.IdMenuMeasure}")
                        _isNew = False
                        _browserLoadCompleted = False
                        HtmlString = "page.html"
                        _time = Now
                        While (Not _browserLoadCompleted)
                            ' Busy-waits on the calling thread for _browserLoadCompleted, which
                            ' this method never sets. DateDiff counts whole-second boundaries, so
                            ' the limit fires after 2 to 3 seconds, and the page is built anyway.
                            If DateDiff(DateInterval.Second, _time, Now) > 2 Then
                                _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {"Browser takes more than 2 sec to loading"}")
                                Exit While
                            End If
                        End While
                        message = buildPage(queueItem.Messages)
                    Else
                        'è obbligatoriamente già nella pagina allora faccio la rebuild
                        message = rebuildPage(queueItem.Messages)
                    End If
                End If
            Else
                If _menuMeasuresSelected.IdMenuMeasure = queueItem.IdMenuMeasure Then
                    'Se è niovo devo caricarlo 
                    If _isNew Then
                        _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} New page to load with id: {queueItem.IdMenuMeasure}")
                        _isNew = False
                        _browserLoadCompleted = False
                        HtmlString = "page.html"
                        _time = Now
                        While (Not _browserLoadCompleted)
                            If DateDiff(DateInterval.Second, _time, Now) > 2 Then
                                _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {"Browser takes more than 2 sec to loading"}")
                                Exit While
                            End If
                        End While
                        message = buildPageIndicators(queueItem.Messages, Model.selectPaginaIndicatori(_device.IdDispositivo, queueItem.IdPageIndicators))
                    Else
                        'è obbligatoriamente già nella pagina allora faccio la rebuild
                        message = buildPageIndicators(queueItem.Messages, Model.selectPaginaIndicatori(_device.IdDispositivo, queueItem.IdPageIndicators))
                    End If
                End If
            End If

            ' An empty message, from a page no longer selected or a build that returned nothing,
            ' marks the page as new and reloads page.html, so the next answer does a full build.
            If message = String.Empty Then
                _isNew = True
                HtmlString = "page.html"
            Else
                JavascriptFunctions = message
            End If

        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            ' The measures menu is re-enabled and the browser shown even when the build failed.
            IsBusy = False
            IsClickableMenuMeasures = True
            BrowserVisibility = Windows.Visibility.Visible
        End Try

    End Sub

    Private Sub manageParameterRead(ByVal queueItem As QueueItem)
        Dim _isParameterSelected As Boolean = False

        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")

            'Non faccio niente sono in modalità annullo da parte dell'utente
            If Not _isOperationCancelledByUser Then
                'Nenu padre
                For Each menu In MenusParameters
                    ' Only menus visited before the match are deselected. The loop exits at the
                    ' match, so flags on later menus and submenus are left as they were.
                    menu.IsSelected = False
                    'è cliccato il menu padre per aprire una nuova pagina di impostazioni 
                    If menu.IdMenuParameter = queueItem.ParameterMenuCode Then
                        menu.IsSelected = True
                        _menuSelected = menu
                        _isParameterSelected = True
                        Exit For
                    Else
                        'Se ci sono il menu figlio acquisisco quest'ultimo com menu di selezione
                        If Not menu.NotHasSubMenus Then
                            For Each submenu In menu.SubMenus
                                submenu.IsSelected = False
                                'è cliccato il menu figlio per aprire una nuova pagina di impostazioni 
                                If submenu.IdMenuParameter = queueItem.ParameterMenuCode Then
                                    submenu.IsSelected = True
                                    _menuSelected = submenu
                                    _isParameterSelected = True
                                    ' This leaves only the submenu loop; the check below then
                                    ' expands the parent and leaves the outer loop.
                                    Exit For
                                End If
                            Next

                        End If
                    End If

                    If _isParameterSelected Then
                        menu.IsMenuExpanded = True
                        Exit For
                    End If
                Next

                Parameters = getParameters(queueItem)

                'The parameter is added into _parametersAll collection 
                'The add statement need that both key and value are not nothing. It manages the value part differently if it's a datatable or an ObservableCollection(Of ParameterReadIndicator)
                If Not Parameters Is Nothing AndAlso Parameters.Count > 0 Then
                    ' Hashtable.Add throws on a key already present, so reading the same menu
                    ' twice without a reset ends in the Catch after Parameters is already set. The
                    ' reset handlers replace ParametersAll with a new Hashtable. If no menu
                    ' matched, the previous _menuSelected supplies the key.
                    ParametersAll.Add(_menuSelected.IdMenuParameter, Parameters)
                End If
            End If

        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            IsBusy = False
        End Try
    End Sub

    Private Sub manageParameterReadAll(ByVal queueItem As QueueItem)
        Dim dialog As Microsoft.Win32.SaveFileDialog
        Dim fname As String = String.Empty

        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")

            Dim parametersT As ObservableCollection(Of Parameter) = getParameters(queueItem)

            ' Set before the dialog, so it holds the device values even if the user cancels the
            ' save.
            _parametersAllFromDevice = parametersT.ToList

            'Visualizza la finestra di dialogo per il salvataggio in formato .txt
            If queueItem.ActionType = QueueItem.ACTION_TYPE.DOWNLOAD_TXT OrElse queueItem.ActionType = QueueItem.ACTION_TYPE.DOWNLOAD_TXT_PRINTABLE Then
                dialog = New Microsoft.Win32.SaveFileDialog
                With dialog
                    .InitialDirectory = UserDefaultSaveFolder
                    ' Revision and serial are left out when -1: model M, revision 2, serial -1
                    ' gives <timestamp>_M_2_setting.txt. The printable variant ends in
                    ' _settingPrintable.txt.
                    .FileName = $"{String.Format("{0:yyyyMMddHHmmss}", DateTime.Now)}_{_device.CodiceModello}{If(_device.NumeroRevisione <> -1, $"_{_device.NumeroRevisione}", "")}{If(_device.NumeroSeriale <> -1, $"_{_device.NumeroSeriale}", "")}_setting{If(queueItem.ActionType = QueueItem.ACTION_TYPE.DOWNLOAD_TXT_PRINTABLE, "Printable", "")}.txt"
                    .DefaultExt = ".txt"
                    .Filter = "Text documents (*.txt)|*.txt"
                End With

                ' Cancelling skips the export and leaves the save folder unchanged; the Finally
                ' still clears IsBusy.
                If Not dialog.ShowDialog.GetValueOrDefault Then Exit Try
                UserDefaultSaveFolder = Path.GetDirectoryName(dialog.FileName)
                fname = dialog.FileName
                'Semplice operazione di export dei parametri in formato   .txt
                'Durante l'operazione di importazione non vi sono controlli sul dispositivo cui appartengono i parametri 
                If queueItem.ActionType = QueueItem.ACTION_TYPE.DOWNLOAD_TXT Then
                    Downloader.downloadParametersTxt(parametersT, _device.CodiceModello, _device.IdModello, fname)
                ElseIf queueItem.ActionType = QueueItem.ACTION_TYPE.DOWNLOAD_TXT_PRINTABLE Then
                    Downloader.downloadParametersTxtPrintable(parametersT, _device.CodiceModello, _device.IdModello, _device.IdDispositivo, User.Culture, fname)
                    'La funzione dell'operazione che si sta eseguendo non è di tipo asincrono
                    Dim d As Windows.Threading.Dispatcher = Application.Current.Dispatcher
                    ' On the UI thread the print dialog opens before IsBusy is cleared. Off it,
                    ' the dialog is queued at ApplicationIdle, so it opens after this method has
                    ' returned and IsBusy is already false.
                    If d.CheckAccess Then
                        manageParameterReadAllPrintDocumentDialog(fname)
                    Else
                        d.BeginInvoke(Windows.Threading.DispatcherPriority.ApplicationIdle, New Action(Sub()
                                                                                                           manageParameterReadAllPrintDocumentDialog(fname)
                                                                                                       End Sub))
                    End If
                End If
            End If

        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            IsBusy = False
        End Try
    End Sub

    Private Sub manageParameterReadAllPrintDocumentDialog(ByVal fname As String)
        Dim test As Paragraph = New Paragraph
        Dim flowDocument As FlowDocument
        Dim printDialog As System.Windows.Controls.PrintDialog
        Dim document As IDocumentPaginatorSource

        Try
            ' The whole file goes into one paragraph in a monospaced font so the column alignment
            ' of the text export is kept.
            test.Inlines.Add(File.ReadAllText(fname))
            flowDocument = New FlowDocument(test)
            flowDocument.Name = "SettingDoc"
            flowDocument.FontFamily = New Media.FontFamily("Lucida Console")
            flowDocument.FontSize = 11

            printDialog = New System.Windows.Controls.PrintDialog
            printDialog.PageRangeSelection = Controls.PageRangeSelection.AllPages
            printDialog.UserPageRangeEnabled = True

            If Not printDialog.ShowDialog.GetValueOrDefault Then Exit Try

            With flowDocument
                ' Page size is read after the dialog because the printable area depends on the
                ' printer chosen.
                .PageWidth = printDialog.PrintableAreaWidth
                .PageHeight = printDialog.PrintableAreaHeight

                Dim margin As Double = 25

                .PagePadding = New Thickness(margin)
                .ColumnGap = 0
                ' A column width equal to the page minus padding forces a single column: a
                ' printable width of 816 gives 816 - 25 - 25 = 766.
                .ColumnWidth = (.PageWidth - .ColumnGap) - .PagePadding.Left - .PagePadding.Right

            End With

            document = flowDocument
            printDialog.PrintDocument(document.DocumentPaginator, "Parameters' setting")

        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally

        End Try
    End Sub

    Private Sub manageParameterResetToDefault(requestQueueItem As QueueItem)


        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")
            ' With a reboot request and the channel closed, the channel is reopened before the
            ' state below is reset.
            If requestQueueItem.Command.RebootRequest AndAlso Not _device Is Nothing AndAlso Not _device.IsChannelOpen Then
                'Ora devo aprire il canale 
                connect(ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
            End If

            ' Cached page values and menu selections are dropped so pages are read again from the
            ' device.
            ParametersAll = New Hashtable
            'Purtroppo qui devo azzerare le informazioni di selezione dei parametri 
            MenusParameters = Model.selectMenuParametro(_device.IdDispositivo, User.Culture)

            'Informo l'utente che è stata fatta la richiesta per eseguire la pulizia delle logiche 
            If requestQueueItem.Messages(0).isRequestAndAnswerEqual Then
                ' An answer equal to the request counts as success.
                System.Windows.MessageBox.Show(Application.InteractionLayer.getResource("20043"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Information)
            Else
                System.Windows.MessageBox.Show(Application.InteractionLayer.getResource("20044"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
            End If

        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            IsBusy = False
        End Try
    End Sub

    Private Sub manageParameterWrite(ByVal requestQueueItem As QueueItem)
        Dim item As QueueItem = Nothing

        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")

            ' Dropping the cache makes the page re-read below show the values the device now
            ' holds.
            ParametersAll = New Hashtable
            'Purtroppo qui devo azzerare le informazioni di selezione dei parametri 
            MenusParameters = Model.selectMenuParametro(_device.IdDispositivo, User.Culture)

            'Carico la pagina delle impostazioni e carico anche l'id della richiesta dei parametri
            item = New QueueItem(QueueItem.ITEM_TYPE.PARAMETER_READ)
            item.ParameterMenuCode = requestQueueItem.ParameterMenuCode
            ' IsBusy is not cleared on success. It stays set until the queued PARAMETER_READ is
            ' handled, and manageParameterRead clears it. Only a failure here clears it directly.
            _requestQueue.enqueue(item)


        Catch ex As Exception
            IsBusy = False
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try

    End Sub

    Private Sub manageParameterWriteAll(ByVal requestQueueItem As QueueItem)

        Try
            _log.Info($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())}")

            'Per ora quando viene chiamato questo evento questa parte di codice viene usata solo per forzare la visualizzazione in scrittura
            'delle pagine 
            'Viene forzato lo svuotamneto della collezione _parametravall in modo che non mi carichi le informazioni salvate durante i passaggi di pagina 
            'Pulisco le informazioni raggruppate dalle pagine, perchè fa un utpdate dei valori introdotti 
            ParametersAll = New Hashtable
            Parameters = Nothing

        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        Finally
            IsBusy = False
        End Try

    End Sub


#End Region

End Class
