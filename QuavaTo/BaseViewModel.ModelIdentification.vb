' Identifies a connected device's model from a reply frame, and backs this part of the view model
' with several helpers. getIdModello reads the model code and revision from the first message's
' answer according to its Modbus framing. It looks up candidate models in the database and accepts
' the first one whose family and customer codes, read at that model's payload positions, agree
' with the frame. When no model matches it sets _errorOnIdentificationDevice and may raise a
' warning through MessageBoxTop, which moves dialogs onto the UI dispatcher. The remaining members
' check offline measures before a flag change, load frozen images from files, and turn channel
' closure or USB removal into disconnects.
Imports System
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Reflection
Imports System.Windows

Imports System.Windows.Media
Imports System.Windows.Media.Imaging
Imports System.Windows.Threading
Imports log4net
Imports ModbusProtocol
Imports ModbusProtocol.Enums
Imports Common
Imports Common.Utility
Imports Common.Constants
Imports Common.Structures
Imports System.Text
Imports System.Collections.ObjectModel
Imports OxyPlot
Imports OxyPlot.Annotations
Imports OxyPlot.Series

Partial Public Class BaseViewModel
    Implements INotifyPropertyChanged

#Region "VARIABLES"
#End Region


#Region "MEMBERS"
    ''' <summary>
    ''' Holds the bitmap built by the latest loadSourceImage call; each call replaces it.
    ''' </summary>
    Private _image As BitmapImage
    ''' <summary>
    ''' CanChangeFlagLogOffline returns True only when this collection exists and is not empty.
    ''' </summary>
    Protected _measuresOffline As ObservableCollection(Of MeasureOffline)
#End Region

#Region "Model"
    ''' <summary>
    ''' Returns the IdModello of the first database candidate whose read family and customer codes
    ''' agree with the frame, or Nothing. As side effects it stores the revision on _device, sets
    ''' _errorOnIdentificationDevice, and may show a warning.
    ''' </summary>
    Private Function getIdModello(messages As List(Of Message)) As Long?

        Dim codiceModel As String = String.Empty
        Dim revisione As Long

        Dim fc As Long? = Nothing
        Dim cc As Long? = Nothing
        Dim idModello As Long? = Nothing

        ' Reset for every candidate, so after the loop it describes only the last candidate
        ' examined; the warning logic after the Try reads it.
        Dim abortSearch As Boolean = False
        ' Set only when the last candidate fails on customer code, and read only when choosing
        ' whether to warn.
        Dim identificationSucces As Boolean = False
        Dim considerFamilyCode As Boolean = True
        Dim considerCodiceModello As Boolean = True

        Dim numAttempt As Integer = 0
        ' Never reset inside the loop: once any candidate's positions were read, a later candidate
        ' without positions ends the search.
        Dim canReadCodeFamily As Boolean = False

        'Inviato messaggio di richiesta numeroRevisione e codiceModello

        Try

            ' Only messages(0) supplies the frame; the message count matters again only in the
            ' error handling after the Try.
            If (messages IsNot Nothing AndAlso messages.Count > 0 AndAlso
                messages(0).AnswerP IsNot Nothing) Then

                Dim message As Message = messages(0)

                Select Case messages(0).AnswerP.ModbusProtocol

                    Case ModbusProtocol.Constants.MODBUS_PROTOCOL.RTU

                        ' Example: Buffer(0) = 10 gives Hex "A", padded to "0A", so the code is
                        ' "0x0A"; the revision is the raw next byte.
                        codiceModel = String.Format("0x{0}", Hex(message.AnswerP.Buffer(0)).ToString().PadLeft(2, "0"c))
                        revisione = message.AnswerP.Buffer(1)

                    Case ModbusProtocol.Constants.MODBUS_PROTOCOL.ASCII

                        Try
                            ' The two characters at offsets 7 and 8 are used as they are, so
                            ' '0','A' yield "0x0A", the same shape as RTU; the revision characters
                            ' are parsed as hex, "1F" giving 31. If parsing throws, the code stays
                            ' empty, the revision stays 0, and the database lookup still runs with
                            ' those values.
                            codiceModel = String.Format("0x{0}{1}", Chr(message.AnswerP.Buffer(7)), Chr(message.AnswerP.Buffer(8)))
                            revisione = Convert.ToInt32(Chr(message.AnswerP.Buffer(9)) & Chr(message.AnswerP.Buffer(10)), 16)
                        Catch ex As Exception
                            _log.Error(String.Format("{0} Error while trying to read code and version from ASCII protocol: {1}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message))
                        End Try

                    Case ModbusProtocol.Constants.MODBUS_PROTOCOL.TCP

                        ' TCP carries code and revision at offsets 9 and 10.
                        codiceModel = String.Format("0x{0}", Hex(message.AnswerP.Buffer(9)).ToString().PadLeft(2, "0"c))
                        revisione = message.AnswerP.Buffer(10)

                End Select

                _log.Info(String.Format("{0} Data read from device: Code ({1}) - Version ({2})", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), If(Not String.IsNullOrEmpty(codiceModel), codiceModel, "{Empty code}"), revisione))
                If codiceModel IsNot Nothing And revisione >= 0 Then

                    'scorro i modelli selezionati
                    numAttempt = 0

                    ' Candidates share the same code and revision; when several would match, the
                    ' order the query returns decides the winner.
                    Dim lstModels As List(Of DeviceModel) = Model.selectModelliByCodiceRevisione(codiceModel, revisione)
                    _log.Info(String.Format("{0} Query executed correctly, found {1} models to perform identification", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), If(lstModels Is Nothing, "0", lstModels.Count)))

                    If lstModels IsNot Nothing AndAlso lstModels.Count > 0 Then

                        For Each tempDeviceModel As DeviceModel In lstModels

                            ' Counts candidates so the customer-code check can tell when it is
                            ' looking at the last one.
                            numAttempt += 1
                            abortSearch = False
                            ' Cleared so codes read for the previous candidate are not compared
                            ' against this one.
                            cc = Nothing
                            fc = Nothing

                            _log.Info(String.Format("{0} Detection attempt num: {1}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), numAttempt))

                            ' Both 1-based positions must be positive. Otherwise this candidate
                            ' reads no codes, and cc and fc stay Nothing.
                            If tempDeviceModel.CCPosPayload > 0 AndAlso tempDeviceModel.FCPosPayload > 0 Then

                                Try

                                    Select Case messages(0).AnswerP.ModbusProtocol

                                        Case ModbusProtocol.Constants.MODBUS_PROTOCOL.RTU
                                            ' In RTU the payload starts at offset 0, so a
                                            ' 1-based position p is Buffer(p - 1).
                                            fc = message.AnswerP.Buffer(tempDeviceModel.FCPosPayload - 1)
                                            cc = message.AnswerP.Buffer(tempDeviceModel.CCPosPayload - 1)

                                        Case ModbusProtocol.Constants.MODBUS_PROTOCOL.ASCII
                                            ' ASCII sends each payload byte as two ASCII
                                            ' characters starting at offset 7, so a 1-based
                                            ' position p is read from offsets 7+(p-1)*2 and the
                                            ' one after it. For example, FCPosPayload 3 reads
                                            ' offsets 11 and 12. The pair is parsed as hex,
                                            ' like the revision.
                                            fc = Convert.ToInt64(Chr(message.AnswerP.Buffer(7 + ((tempDeviceModel.FCPosPayload - 1) * 2))) & Chr(message.AnswerP.Buffer(7 + ((tempDeviceModel.FCPosPayload - 1) * 2) + 1)), 16)
                                            cc = Convert.ToInt64(Chr(message.AnswerP.Buffer(7 + ((tempDeviceModel.CCPosPayload - 1) * 2))) & Chr(message.AnswerP.Buffer(7 + ((tempDeviceModel.CCPosPayload - 1) * 2) + 1)), 16)
                                        Case ModbusProtocol.Constants.MODBUS_PROTOCOL.TCP
                                            ' In TCP the payload starts at offset 9, so
                                            ' position 1 is Buffer(9).
                                            fc = message.AnswerP.Buffer(9 + tempDeviceModel.FCPosPayload - 1)
                                            cc = message.AnswerP.Buffer(9 + tempDeviceModel.CCPosPayload - 1)
                                    End Select

                                    canReadCodeFamily = True
                                Catch ex As Exception
                                    ' An index outside the buffer or a non-hex pair lands here;
                                    ' abortSearch then keeps this candidate from matching below.
                                    canReadCodeFamily = False
                                    abortSearch = True
                                    _log.Error(String.Format("{0} FCPosPayload and/or CCPosPayload off range", Common.Utility.whoIAm(MethodBase.GetCurrentMethod())))
                                End Try

                            ElseIf canReadCodeFamily Then
                                ' Reached when this candidate defines no positions but an earlier
                                ' one was read successfully; the loop stops with no id.
                                _log.Info(String.Format("{0} CustumerCode And FamilyCode not available on current record, can't recognizing device with code and revision specified", Common.Utility.whoIAm(MethodBase.GetCurrentMethod())))
                                Exit For
                            End If

                            _log.Info(String.Format("{0} Device CustumerCode: ({1}) Expected CustumerCode read from DB ({2})",
                                                    Common.Utility.whoIAm(MethodBase.GetCurrentMethod()),
                                                    If(cc IsNot Nothing, cc.ToString(), "Nothing"),
                                                    If(tempDeviceModel.CustomerCode IsNot Nothing, tempDeviceModel.CustomerCode.ToString, "Nothing")))
                            _log.Info(String.Format("{0} Device FamilyCode: ({1}) Expected FamilyCode read from DB ({2})",
                                                    Common.Utility.whoIAm(MethodBase.GetCurrentMethod()),
                                                    If(fc IsNot Nothing, fc.ToString(), "Nothing"),
                                                    If(tempDeviceModel.FamilyCode IsNot Nothing, tempDeviceModel.FamilyCode.ToString, "Nothing")))

                            'verifica il codice famiglia solo se presente
                            If tempDeviceModel.FamilyCode IsNot Nothing AndAlso fc IsNot Nothing AndAlso tempDeviceModel.FamilyCode <> fc Then
                                ' The family check applies only when both values are present; on a
                                ' mismatch the next candidate is tried.
                                _log.Error(String.Format("{0} Error during device identification: Device family code read ({1}) is different from family code expected ({2})", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), fc, tempDeviceModel.FamilyCode))
                                Continue For
                            End If

                            If (tempDeviceModel.CustomerCode IsNot Nothing AndAlso cc IsNot Nothing AndAlso tempDeviceModel.CustomerCode <> cc) Then

                                ' On the last candidate a customer mismatch ends the search and
                                ' sets identificationSucces; earlier candidates just move on.
                                ' Neither path assigns an id.
                                If numAttempt = lstModels.Count Then

                                    _log.Error(String.Format("{0} Error during device identification: Device customer code read ({1}) is different from customer code expected ({2})", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), cc, tempDeviceModel.CustomerCode))
                                    identificationSucces = True
                                    Exit For

                                Else
                                    Continue For
                                End If

                            End If

                            ' A match needs each pair of codes to be both absent or both present
                            ' and equal, and no read error. Example: if the database FamilyCode is
                            ' Nothing but fc was read as 5, neither alternative holds. That
                            ' candidate is then rejected even though the family check above let it
                            ' through.
                            If (((tempDeviceModel.CustomerCode Is Nothing And cc Is Nothing) OrElse
                                (tempDeviceModel.CustomerCode IsNot Nothing AndAlso cc IsNot Nothing AndAlso
                                 tempDeviceModel.CustomerCode = cc)) And
                                If(abortSearch = True, False, True)) And ' se c'è già stato un errore, non confrontare direttamente il codice/family code
                                (((tempDeviceModel.FamilyCode Is Nothing And fc Is Nothing) OrElse
                                  (tempDeviceModel.FamilyCode IsNot Nothing AndAlso fc IsNot Nothing AndAlso
                                   tempDeviceModel.FamilyCode = fc))) Then
                                idModello = tempDeviceModel.IdModello
                                Exit For

                            End If

                        Next

                    ElseIf _device.CodiceModello IsNot Nothing Then

                        ' The fallback never assigns idModello. Clearing considerCodiceModello
                        ' only changes which warning rule applies after the Try.
                        considerCodiceModello = False
                        _log.Info(String.Format("{0} No devices found on Db with code and revision specified, try to found the device with the current selected device: CodiceModello = {1} and Revision = {2}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), _device.CodiceModello, revisione))

                        'nessun modello selezionato in DB uso il codiceModello dell'elemento selezionato nella TreeView
                        lstModels = Nothing
                        ' The query uses the model code already held by _device with the revision
                        ' just read, instead of the code read from the frame.
                        lstModels = Model.selectModelliByCodiceModelloRevisione(_device.CodiceModello, revisione)
                        _log.Info(String.Format("{0} Query executed correctly, found {1} models to perform identification by codiceModello", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), If(lstModels Is Nothing, "0", lstModels.Count)))

                        If lstModels IsNot Nothing AndAlso lstModels.Count > 0 Then

                            For Each tempDeviceModel In lstModels
                                ' Any candidate with an empty Codice clears considerFamilyCode,
                                ' which suppresses the warning below.
                                If String.IsNullOrEmpty(tempDeviceModel.Codice) Then
                                    considerFamilyCode = False
                                End If
                            Next

                        End If

                    End If

                    ' The revision is stored even when no model was identified.
                    _device.NumeroRevisione = revisione

                End If

                message = Nothing

            End If

        Catch ex As Exception

            idModello = Nothing
            _errorOnIdentificationDevice = True
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))

        End Try

        ' The flag is reset here whether or not the catch ran, so on return it is True exactly
        ' when idModello is Nothing.
        _errorOnIdentificationDevice = False

        If idModello Is Nothing Then

            _errorOnIdentificationDevice = True

            'in caso di errore lettura codice modello da device mostra errore e imposta un messaggio di errore
            If (messages Is Nothing OrElse
                (messages.Count = 1 AndAlso
                 messages(0).RequestP.ModbusFunction = ModbusProtocol.Constants.MODBUS_FUNCTION.REPORT_SLAVE_ID AndAlso
                 abortSearch = False) OrElse
                (messages.Count = 1 AndAlso
                 messages(0).RequestP.ModbusFunction = ModbusProtocol.Constants.MODBUS_FUNCTION.REPORT_SLAVE_ID AndAlso
                 abortSearch = True AndAlso
                 If(TypeOf messages(0).Tag Is String, messages(0).Tag, "") <> "RECURSIVE")) Then ' aggiunto per attivvare da gestire errore anche in caso di richiesta dei soli posizionamenti FC/CC 

                ' Reached when messages is Nothing, or when it holds a single REPORT_SLAVE_ID
                ' request that either did not abort or aborted without the "RECURSIVE" tag.
                ' NotShowErrorMessageOnModelRead lets a caller suppress the dialog entirely.
                If NotShowErrorMessageOnModelRead = False Then

                    ' Without the fallback, resource 20028 appears only when the last candidate
                    ' did not abort; both inner branches show the same text. After the fallback it
                    ' appears unless some candidate had an empty Codice.
                    If considerCodiceModello Then
                        If abortSearch = False AndAlso identificationSucces = False Then
                            MessageBoxTop(Application.InteractionLayer.getResource("20028"), MessageBoxButton.OK, MessageBoxImage.Exclamation)
                        ElseIf abortSearch = False AndAlso identificationSucces = True Then
                            MessageBoxTop(Application.InteractionLayer.getResource("20028"), MessageBoxButton.OK, MessageBoxImage.Exclamation)
                        End If
                    ElseIf considerFamilyCode Then
                        MessageBoxTop(Application.InteractionLayer.getResource("20028"), MessageBoxButton.OK, MessageBoxImage.Exclamation)
                    End If

                End If

            ElseIf messages.Count > 1 AndAlso considerFamilyCode = True Then
                idModello = Nothing
            End If

        End If

        Return idModello

    End Function

#End Region

#Region "SAVE"

    ''' <summary>
    ''' Returns False silently when there is no device or it is not connected. It warns with
    ''' resource 970 only when the device is connected but no offline measures exist, and any
    ''' exception also yields False.
    ''' </summary>
    Private Function CanChangeFlagLogOffline()
        Try

            If _device Is Nothing OrElse _device.EsitoUltimaLettura <> COMMUNICATION_STATUS.CONNECTED Then
                Return False
            ElseIf _measuresOffline Is Nothing OrElse _measuresOffline.Count = 0 Then
                MessageBox.Show(Application.InteractionLayer.getResource("970"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                Return False
            End If

            Return True

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
            Return False
        End Try
    End Function


#End Region

#Region "PROPERTY"
#End Region

#Region "FUNCTIONS"


    ''' <summary>
    ''' OnLoad reads the whole file during EndInit, so the file is not held open afterwards.
    ''' IgnoreImageCache makes a file replaced at the same path load again. Freeze lets the image be
    ''' used from other threads. fileName must be absolute, because the Uri string constructor
    ''' rejects relative paths; any failure returns Nothing.
    ''' </summary>
    Protected Function loadSourceImage(fileName As String) As ImageSource
        Dim source As ImageSource = Nothing

        Try

            _image = New BitmapImage()
            _image.BeginInit()
            _image.CacheOption = BitmapCacheOption.OnLoad
            _image.CreateOptions = BitmapCreateOptions.IgnoreImageCache
            _image.UriSource = New Uri(fileName)
            _image.EndInit()
            _image.Freeze()

            source = _image

        Catch ex As Exception
            source = Nothing
        End Try

        Return source
    End Function

#End Region

#Region "EVENTS HANDLER"

    ''' <summary>
    ''' Dispatcher.Invoke is synchronous, so a background caller waits until the dialog is closed;
    ''' on the UI thread the dialog is shown directly.
    ''' </summary>
    Protected Sub MessageBoxTop(textToShow As String, buttons As MessageBoxButton, icon As MessageBoxImage)

        Try

            If Application.Current.Dispatcher.CheckAccess() Then
                showMessageBoxTopMost(textToShow, buttons, icon)
            Else
                Application.Current.Dispatcher.Invoke(DispatcherPriority.Normal, New Action(Sub() showMessageBoxTopMost(textToShow, buttons, icon)))
            End If

        Catch ex As Exception

            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))

        End Try
    End Sub

    ''' <summary>
    ''' The owner is the last entry of the application's window collection, which keeps the box in
    ''' front of that window; with no windows the box is shown without an owner.
    ''' </summary>
    Private Sub showMessageBoxTopMost(textToShow As String, buttons As MessageBoxButton, icon As MessageBoxImage)

        Try

            If Application.Current.Windows.Count > 0 Then
                MessageBox.Show(Application.Current.Windows(Application.Current.Windows.Count - 1), textToShow, Application.InteractionLayer.ApplicationTitle, buttons, icon)
            Else

                MessageBox.Show(textToShow, Application.InteractionLayer.ApplicationTitle, buttons, icon)

            End If

        Catch ex As Exception

            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))

        End Try


    End Sub

    ''' <summary>
    ''' Exceptions from manageDisconnect are logged here so they do not propagate back into the code
    ''' that raised the event.
    ''' </summary>
    Private Sub _channelClass_ConnectionClosed(sender As Object, e As ChannelClass.ConnectionClosedEventArgs)
        Try
            manageDisconnect(e.CloseReason)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Disconnects only when the channel reports the USB link as no longer attached; notifications
    ''' while it is still attached are ignored.
    ''' </summary>
    Protected Sub _channelClass_UsbRemoved()

        If _channelClass.UsbAttached2PC = False Then

            disconnect(False)

        End If

    End Sub

#End Region

End Class
