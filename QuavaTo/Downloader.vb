' Exports device data to files: events as text or Excel, offline measure logs as semicolon text or
' Excel with a hidden definition sheet, parameter sets as semicolon text, a printable listing or
' an Excel difference report, trend chart series as CSV or Excel, and a language table as Excel.
' Excel output goes through EPPlus (ExcelPackage) and text output through a StreamWriter, and most
' methods delete any file already at the target path before writing. Every public method catches
' exceptions thrown in its body and logs the message and stack trace through the shared _log, so a
' failure leaves a partial or missing file rather than an exception for the caller; only
' downloadTrendSeriesXls reports it, by returning False. Numeric cell formats come from
' GetNumberFormat, which takes the number of decimals from a value's Decimal scale.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports OfficeOpenXml
Imports OxyPlot

Public Class Downloader
    ''' <summary>
    ''' Logger named after the declaring type, shared by every method here to record caught
    ''' exceptions together with the method identified by Common.Utility.whoIAm.
    ''' </summary>
    Private Shared _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Writes one line per event, the event's own ToString text, replacing any existing file; an
    ''' empty collection yields an empty file. If writing fails partway the exception is logged and
    ''' the lines written so far remain, since the Finally block still closes the writer.
    ''' </summary>
    Public Shared Sub downloadEventsTxt(events As ObservableCollection(Of EventDevice), fileName As String)
        Dim tw As StreamWriter = Nothing

        Try

            If File.Exists(fileName) Then File.Delete(fileName)

            tw = File.CreateText(fileName)

            For Each evt As EventDevice In events
                tw.WriteLine(evt.ToString)
            Next

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' Closing in Finally flushes buffered lines and releases the file whether or not the
            ' loop threw; tw is still Nothing if the delete or create failed, hence the check.
            If tw IsNot Nothing Then
                tw.Close()
                tw.Dispose()
            End If
            tw = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds a four-column sheet (id, code, date, description) with one row per event and saves it
    ''' to fileName. The silver Tahoma header row is written only when the first event is reached,
    ''' so an empty collection produces a workbook whose only sheet has no cells.
    ''' </summary>
    Public Shared Sub downloadEventsXls(events As ObservableCollection(Of EventDevice), fileName As String)
        Dim wb As ExcelPackage
        Dim w As ExcelWorksheet
        Dim r As Integer

        Try

            If File.Exists(fileName) Then File.Delete(fileName)

            wb = New ExcelPackage(New System.IO.FileInfo(fileName))
            w = wb.Workbook.Worksheets.Add(Application.InteractionLayer.getResource("431"))

            r = 1

            For Each evt As EventDevice In events

                ' r is 1 only on the first pass; after the header it moves to 2, so the first
                ' event lands on row 2 and later passes skip this block.
                If r = 1 Then
                    w.Cells(r, 1).Value = Application.InteractionLayer.getResource("221")
                    w.Cells(r, 1).Style.Font.Name = "Tahoma"
                    w.Cells(r, 1).Style.Fill.PatternType = Style.ExcelFillStyle.Solid
                    w.Cells(r, 1).Style.Fill.BackgroundColor.SetColor(Color.Silver)
                    w.Cells(r, 1).Style.HorizontalAlignment = Style.ExcelHorizontalAlignment.Center
                    w.Cells(r, 1).Style.VerticalAlignment = Style.ExcelVerticalAlignment.Center

                    w.Cells(r, 2).Value = Application.InteractionLayer.getResource("982")
                    w.Cells(r, 2).Style.Font.Name = "Tahoma"
                    w.Cells(r, 2).Style.Fill.PatternType = Style.ExcelFillStyle.Solid
                    w.Cells(r, 2).Style.Fill.BackgroundColor.SetColor(Color.Silver)
                    w.Cells(r, 2).Style.HorizontalAlignment = Style.ExcelHorizontalAlignment.Center
                    w.Cells(r, 2).Style.VerticalAlignment = Style.ExcelVerticalAlignment.Center

                    w.Cells(r, 3).Value = Application.InteractionLayer.getResource("243")
                    w.Cells(r, 3).Style.Font.Name = "Tahoma"
                    w.Cells(r, 3).Style.Fill.PatternType = Style.ExcelFillStyle.Solid
                    w.Cells(r, 3).Style.Fill.BackgroundColor.SetColor(Color.Silver)
                    w.Cells(r, 3).Style.HorizontalAlignment = Style.ExcelHorizontalAlignment.Center
                    w.Cells(r, 3).Style.VerticalAlignment = Style.ExcelVerticalAlignment.Center

                    w.Cells(r, 4).Value = Application.InteractionLayer.getResource("186")
                    w.Cells(r, 4).Style.Font.Name = "Tahoma"
                    w.Cells(r, 4).Style.Fill.PatternType = Style.ExcelFillStyle.Solid
                    w.Cells(r, 4).Style.Fill.BackgroundColor.SetColor(Color.Silver)
                    w.Cells(r, 4).Style.HorizontalAlignment = Style.ExcelHorizontalAlignment.Center
                    w.Cells(r, 4).Style.VerticalAlignment = Style.ExcelVerticalAlignment.Center

                    r = r + 1
                End If

                ' Id gets the whole-number format "0", while code and description are forced to
                ' text with "@" so Excel keeps them as written.
                w.Cells(r, 1).Value = evt.Id
                w.Cells(r, 1).Style.Numberformat.Format = "0"
                w.Cells(r, 2).Value = evt.Code
                w.Cells(r, 2).Style.Numberformat.Format = "@"
                ' The date goes in as the string from Date.ToString in the current culture, not as
                ' a date value.
                w.Cells(r, 3).Value = evt.Date.ToString
                w.Cells(r, 3).Style.Numberformat.Format = "yyyy/MM/dd HH:mm:ss"
                ' Example: Description "Door open" with ExtendedEvent "sensor 2" becomes "Door
                ' open --- sensor 2"; an empty or null ExtendedEvent leaves the description alone.
                w.Cells(r, 4).Value = evt.Description + If(String.IsNullOrEmpty(evt.ExtendedEvent), "", " --- " + evt.ExtendedEvent)
                w.Cells(r, 4).Style.Numberformat.Format = "@"
                r = r + 1
            Next

            ' Auto-fit runs after all rows are in, so each width covers the longest value in its
            ' column.
            w.Column(1).AutoFit()
            w.Column(2).AutoFit()
            w.Column(3).AutoFit()
            w.Column(4).AutoFit()

            ' Save writes to the FileInfo given to the package; the old file was already deleted,
            ' so an exception before this point leaves no file at fileName.
            wb.Save()

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Writes the rows of dt as semicolon-separated text, dropping columns whose matching measure
    ''' is marked not visible; a column whose name matches no measure is kept. Nothing happens, and
    ''' any existing file is kept, when dt is Nothing or has no rows.
    ''' </summary>
    Public Shared Sub downloadLogOfflineTxt(measuresOffline As ObservableCollection(Of MeasureOffline), dt As DataTable, fileName As String)
        Dim columns As String = String.Empty
        Dim tw As StreamWriter = Nothing
        Dim currColumnOrig As MeasureOffline = Nothing
        Dim tempDt As DataTable = Nothing

        Try

            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                ' Columns are removed from a copy while dt itself is enumerated, because removing
                ' from the collection being iterated would break the For Each; the caller's table
                ' is left unchanged.
                tempDt = dt.Copy
                For Each col As DataColumn In dt.Columns
                    ' Column names carry "REPLACE_WITH_DOT" where the measure description has a
                    ' dot, so the name is converted back before comparing with Descrizione; the
                    ' first measure with an equal description decides.
                    currColumnOrig = measuresOffline.FirstOrDefault(Function(x) x.Descrizione = col.ColumnName.Replace("REPLACE_WITH_DOT", "."))
                    If currColumnOrig IsNot Nothing AndAlso Not currColumnOrig.Visibile Then
                        tempDt.Columns.Remove(col.ColumnName)
                    End If
                Next

                If File.Exists(fileName) Then File.Delete(fileName)

                tw = File.CreateText(fileName)

                For Each col As DataColumn In tempDt.Columns
                    ' Every name is prefixed with ";", so the header line starts with a separator:
                    ' columns Time and T1 give ";Time;T1", whereas data lines below put ";" only
                    ' between values.
                    columns += ";" + col.ColumnName.Replace("REPLACE_WITH_DOT", ".")
                Next

                tw.WriteLine(columns)

                For Each row As DataRow In tempDt.Rows
                    columns = String.Empty
                    ' row(i).ToString turns DBNull into an empty field and formats numbers in the
                    ' current culture.
                    For i As Integer = 0 To row.ItemArray.Count - 1
                        columns += If(columns <> String.Empty, ";", String.Empty) + row(i).ToString
                    Next
                    tw.WriteLine(columns)
                Next

            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If tw IsNot Nothing Then
                tw.Close()
                tw.Dispose()
            End If
            tw = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Exports dt to a visible sheet plus a hidden "Definition" sheet recording the device, time
    ''' range and measures of the data. The first column of dt is always kept; every later column is
    ''' kept only if it matches a visible measure, so unmatched columns are dropped, unlike in the
    ''' text export. Does nothing when dt is Nothing or empty.
    ''' </summary>
    Public Shared Sub downloadLogOfflineXls(ByVal idDevice As Long, ByVal measuresOffline As ObservableCollection(Of MeasureOffline), dt As DataTable, fileName As String, dateFrom As Date, dateTo As Date)
        Dim currColumnOrig As MeasureOffline = Nothing
        Dim numRow As Integer
        Dim numColumn As Integer
        Dim tempDt As DataTable = Nothing
        Dim wb As ExcelPackage
        Dim w As ExcelWorksheet

        Try
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                If File.Exists(fileName) Then File.Delete(fileName)

                wb = New ExcelPackage(New System.IO.FileInfo(fileName))
                w = wb.Workbook.Worksheets.Add(Application.InteractionLayer.getResource("161"))

                numRow = 1
                numColumn = 1
                tempDt = dt.Copy

                For Each col As DataColumn In dt.Columns
                    currColumnOrig = measuresOffline.FirstOrDefault(Function(x) x.Descrizione = col.ColumnName.Replace("REPLACE_WITH_DOT", "."))
                    ' numColumn is still 1 only for the first column of dt, which is why that
                    ' column skips the visibility test; numColumn advances only for kept columns,
                    ' so the kept headers stay contiguous.
                    If numColumn = 1 OrElse (currColumnOrig IsNot Nothing AndAlso currColumnOrig.Visibile) Then
                        w.Cells(numRow, numColumn).Value = col.ColumnName.Replace("REPLACE_WITH_DOT", ".")
                        w.Cells(numRow, numColumn).Style.Font.Name = "Tahoma"
                        w.Cells(numRow, numColumn).Style.Fill.PatternType = Style.ExcelFillStyle.Solid
                        w.Cells(numRow, numColumn).Style.Fill.BackgroundColor.SetColor(Color.Silver)
                        w.Cells(numRow, numColumn).Style.HorizontalAlignment = Style.ExcelHorizontalAlignment.Center
                        w.Cells(numRow, numColumn).Style.VerticalAlignment = Style.ExcelVerticalAlignment.Center
                        numColumn = numColumn + 1
                    Else
                        tempDt.Columns.Remove(col.ColumnName)
                    End If
                Next

                ' Data starts on row 2, below the header row.
                numRow = numRow + 1

                For Each row As DataRow In tempDt.Rows
                    numColumn = 1
                    For i As Integer = 0 To row.ItemArray.Count - 1
                        ' An empty cell (DBNull) gives "" and is written as empty text.
                        ' Double.TryParse uses the current culture, so the decimal separator it
                        ' accepts follows the user's settings.
                        Dim o As String = row(i).ToString
                        Dim res As Double = 0
                        ' Cells that parse as numbers are stored as Double with a format matching
                        ' their decimal places, e.g. 3.25 gives "0.00"; the stored value comes
                        ' from converting row(i) again with CDbl, not from res.
                        If Double.TryParse(o, res) Then
                            w.Cells(numRow, numColumn).Value = CDbl(row(i))
                            w.Cells(numRow, numColumn).Style.Numberformat.Format = GetNumberFormat(Convert.ToDecimal(CDbl(row(i))))
                        Else
                            Dim resDate As Date = Nothing
                            ' Text matching the exact invariant pattern dd/MM/yyyy HH:mm:ss is
                            ' still written as a string, only with that pattern as its number
                            ' format; anything else becomes plain text with "@".
                            If Date.TryParseExact(o, "dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.None, resDate) Then
                                w.Cells(numRow, numColumn).Value = row(i).ToString
                                w.Cells(numRow, numColumn).Style.Numberformat.Format = "dd/MM/yyyy HH:mm:ss"
                            Else
                                w.Cells(numRow, numColumn).Value = row(i).ToString
                                w.Cells(numRow, numColumn).Style.Numberformat.Format = "@"
                            End If
                        End If
                        numColumn = numColumn + 1
                    Next
                    numRow = numRow + 1
                Next

                ' After the last row numColumn is one past the last written column, so this loop
                ' also auto-fits the empty column to its right.
                For n = 1 To numColumn
                    w.Column(n).AutoFit()
                Next

                ' The hidden sheet is laid out by position: A1 device id, A2 and A3 the start and
                ' end as 14-digit yyyyMMddHHmmss text, then from row 4 one row per measure with
                ' IdMisura, IndiceMisura and Tipo in columns A to C.
                w = wb.Workbook.Worksheets.Add("Definition")

                w.Hidden = eWorkSheetHidden.Hidden

                w.Cells(1, 1).Value = idDevice
                w.Cells(2, 1).Value = $"{dateFrom:yyyyMMddHHmmss}"
                w.Cells(3, 1).Value = $"{dateTo:yyyyMMddHHmmss}"
                numRow = 4
                ' All measures are listed here, visible or not, in collection order.
                For Each mo In measuresOffline
                    w.Cells(numRow, 1).Value = mo.IdMisura
                    w.Cells(numRow, 2).Value = mo.IndiceMisura
                    w.Cells(numRow, 3).Value = mo.Tipo
                    numRow += 1
                Next

                wb.Save()
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Same export as downloadLogOfflineXls for a log without a date range: measures are sorted by
    ''' IndiceMisura, every column including the first must match a visible measure to be kept, and
    ''' the hidden Definition sheet holds "BUILTINLOG" in A2 instead of dates.
    ''' </summary>
    Public Shared Sub downloadLogOfflineBuiltInMemXls(ByVal idDevice As Long, ByVal measuresOffline As ObservableCollection(Of MeasureOffline), dt As DataTable, fileName As String)
        Dim currColumnOrig As MeasureOffline = Nothing
        Dim numRow As Integer
        Dim numColumn As Integer
        Dim tempDt As DataTable = Nothing
        Dim wb As ExcelPackage
        Dim w As ExcelWorksheet
        Dim mos As List(Of MeasureOffline)

        Try
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then

                ' Sorting first makes FirstOrDefault pick the lowest IndiceMisura when
                ' descriptions repeat, and fixes the order of the measure rows on the Definition
                ' sheet.
                mos = measuresOffline.OrderBy(Function(k) k.IndiceMisura).ToList()
                If File.Exists(fileName) Then File.Delete(fileName)

                wb = New ExcelPackage(New System.IO.FileInfo(fileName))
                w = wb.Workbook.Worksheets.Add(Application.InteractionLayer.getResource("161"))

                numRow = 1
                numColumn = 1
                tempDt = dt.Copy

                For Each col As DataColumn In dt.Columns
                    currColumnOrig = mos.FirstOrDefault(Function(x) x.Descrizione = col.ColumnName.Replace("REPLACE_WITH_DOT", "."))
                    If currColumnOrig IsNot Nothing AndAlso currColumnOrig.Visibile Then
                        w.Cells(numRow, numColumn).Value = col.ColumnName.Replace("REPLACE_WITH_DOT", ".")
                        w.Cells(numRow, numColumn).Style.Font.Name = "Tahoma"
                        w.Cells(numRow, numColumn).Style.Fill.PatternType = Style.ExcelFillStyle.Solid
                        w.Cells(numRow, numColumn).Style.Fill.BackgroundColor.SetColor(Color.Silver)
                        w.Cells(numRow, numColumn).Style.HorizontalAlignment = Style.ExcelHorizontalAlignment.Center
                        w.Cells(numRow, numColumn).Style.VerticalAlignment = Style.ExcelVerticalAlignment.Center
                        numColumn = numColumn + 1
                    Else
                        tempDt.Columns.Remove(col.ColumnName)
                    End If
                Next

                numRow = numRow + 1

                For Each row As DataRow In tempDt.Rows
                    numColumn = 1
                    For i As Integer = 0 To row.ItemArray.Count - 1
                        Dim o As String = row(i).ToString
                        Dim res As Double = 0
                        If Double.TryParse(o, res) Then
                            w.Cells(numRow, numColumn).Value = CDbl(row(i))
                            w.Cells(numRow, numColumn).Style.Numberformat.Format = GetNumberFormat(Convert.ToDecimal(CDbl(row(i))))
                        Else
                            Dim resDate As Date = Nothing
                            If Date.TryParseExact(o, "dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.None, resDate) Then
                                w.Cells(numRow, numColumn).Value = row(i).ToString
                                w.Cells(numRow, numColumn).Style.Numberformat.Format = "dd/MM/yyyy HH:mm:ss"
                            Else
                                w.Cells(numRow, numColumn).Value = row(i).ToString
                                w.Cells(numRow, numColumn).Style.Numberformat.Format = "@"
                            End If
                        End If
                        numColumn = numColumn + 1
                    Next
                    numRow = numRow + 1
                Next

                For n = 1 To numColumn
                    w.Column(n).AutoFit()
                Next

                w = wb.Workbook.Worksheets.Add("Definition")

                w.Hidden = eWorkSheetHidden.Hidden

                w.Cells(1, 1).Value = idDevice
                w.Cells(2, 1).Value = "BUILTINLOG"
                ' Measure rows start at row 3 here, one earlier than in the dated export, and only
                ' visible measures are listed, the same visibility rule used for the data columns.
                numRow = 3
                For Each mo In mos
                    If mo.Visibile Then
                        w.Cells(numRow, 1).Value = mo.IdMisura
                        w.Cells(numRow, 2).Value = mo.IndiceMisura
                        w.Cells(numRow, 3).Value = mo.Tipo
                        numRow += 1
                    End If
                Next

                wb.Save()
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Writes one line per parameter: model code, model id, parameter id, parameter code, value and
    ''' extended string value, each followed by ";". The first line alone carries three more fields:
    ''' "XP" with the running assembly's major.minor version, the fixed "FS 1", and the ValoreString
    ''' of setting 5, or an empty field if that setting is missing. Nothing is written, and an
    ''' existing file is kept, for a null or empty collection.
    ''' </summary>
    Public Shared Sub downloadParametersTxt(parameters As ObservableCollection(Of Parameter), codiceModello As String, idModello As Long, fileName As String)
        Dim p As String = String.Empty
        Dim i As Integer = 1
        Dim tw As StreamWriter = Nothing

        Try
            If parameters IsNot Nothing AndAlso parameters.Count > 0 Then
                If File.Exists(fileName) Then File.Delete(fileName)

                tw = File.CreateText(fileName)

                'FORMAT: (CODICE UNIVOCO MODELLO) ; (IDMODELLO) ; (IDPARAMETRO) ; (CODICE UNIVOCO PARAMETRO) ; (VALORE) ; (VALORE ESTESO PARAMETRO)
                For Each param As Parameter In parameters
                    ' When Scala is set the value written is Value times Scala, e.g. Value 250
                    ' with Scala 0.1 gives 25; otherwise Value is written as is, formatted in the
                    ' current culture.
                    p = String.Format("{0};{1};{2};{3};{4};{5};", codiceModello, idModello.ToString, param.IdParametro.ToString, param.CodiceParametro, If(param.Scala IsNot Nothing AndAlso param.Scala IsNot Nothing, param.Value * param.Scala, param.Value), param.ValueStr)
                    If i = 1 Then
                        Dim set_ As Setting = Application.InteractionLayer.getSetting(5)
                        p += String.Format("XP {0}.{1};FS 1;{2};", System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major, System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor, If(set_ Is Nothing, String.Empty, set_.ValoreString))
                    End If
                    i = i + 1
                    tw.WriteLine(p)
                Next
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If tw IsNot Nothing Then
                tw.Close()
                tw.Dispose()
            End If
            tw = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Overload for a List, writing the same format as the ObservableCollection version; a change
    ''' to the line layout has to be made in both.
    ''' </summary>
    Public Shared Sub downloadParametersTxt(parameters As List(Of Parameter), codiceModello As String, idModello As Long, fileName As String)
        Dim p As String = String.Empty
        Dim i As Integer = 1
        Dim tw As StreamWriter = Nothing

        Try
            If parameters IsNot Nothing AndAlso parameters.Count > 0 Then
                If File.Exists(fileName) Then File.Delete(fileName)

                tw = File.CreateText(fileName)

                'FORMAT: (CODICE UNIVOCO MODELLO) ; (IDMODELLO) ; (IDPARAMETRO) ; (CODICE UNIVOCO PARAMETRO) ; (VALORE) ; (VALORE ESTESO PARAMETRO)
                For Each param As Parameter In parameters
                    p = String.Format("{0};{1};{2};{3};{4};{5};", codiceModello, idModello.ToString, param.IdParametro.ToString, param.CodiceParametro, If(param.Scala IsNot Nothing AndAlso param.Scala IsNot Nothing, param.Value * param.Scala, param.Value), param.ValueStr)
                    If i = 1 Then
                        Dim set_ As Setting = Application.InteractionLayer.getSetting(5)
                        p += String.Format("XP {0}.{1};FS 1;{2};", System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major, System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor, If(set_ Is Nothing, String.Empty, set_.ValoreString))
                    End If
                    i = i + 1
                    tw.WriteLine(p)
                Next
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If tw IsNot Nothing Then
                tw.Close()
                tw.Dispose()
            End If
            tw = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Writes a readable parameter listing: a title line with the current time, model code and id,
    ''' then the parameters under menu headings from Model.selectMenuParametro for the device and
    ''' culture. A heading is written whenever a parameter's group differs from the previous one's,
    ''' so parameters not ordered by group get repeated headings. Each code needs a "." after its
    ''' first character and each group a menu entry; otherwise the exception stops the listing where
    ''' it is and is logged.
    ''' </summary>
    Public Shared Sub downloadParametersTxtPrintable(parameters As ObservableCollection(Of Parameter), codiceModello As String, idModello As Long, idDispositivo As Long, culture As String, fileName As String)
        Dim prevCodGruppo As String = String.Empty
        Dim i As Integer = 1
        Dim tw As StreamWriter = Nothing
        Dim menuParametri As ObservableCollection(Of MenuParameter)

        Try
            If parameters IsNot Nothing AndAlso parameters.Count > 0 Then
                menuParametri = Model.selectMenuParametro(idDispositivo, culture)

                If File.Exists(fileName) Then File.Delete(fileName)

                tw = File.CreateText(fileName)

                For Each param As Parameter In parameters
                    If i = 1 Then
                        tw.WriteLine(String.Format("{0} :: Parameters' setting Print :: {1} {2} {3} {4}", DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"), Application.InteractionLayer.getResource("214"), codiceModello, Application.InteractionLayer.getResource("982"), idModello.ToString))
                    End If

                    ' The group is the code text between the first character and the first ".",
                    ' e.g. "P12.03" gives "12", which is then matched against IdMenuParameter.
                    If prevCodGruppo <> param.CodiceParametro.Substring(1, param.CodiceParametro.IndexOf(".") - 1) Then
                        ' A closing rule for the previous group is written only when the change
                        ' happens at the third parameter or later, so none appears above the first
                        ' group.
                        If i > 2 Then
                            tw.WriteLine(New String("-"c, 105))
                        End If
                        tw.WriteLine()
                        tw.WriteLine(New String("-"c, 105))
                        prevCodGruppo = param.CodiceParametro.Substring(1, param.CodiceParametro.IndexOf(".") - 1)
                        ' FirstOrDefault gives Nothing for a group with no menu entry, and reading
                        ' Description then throws.
                        tw.WriteLine(String.Format("M{0}", menuParametri.FirstOrDefault(Function(m) m.IdMenuParameter = prevCodGruppo).Description))
                        tw.WriteLine(New String("-"c, 105))
                    End If

                    ' For "CKB" parameters the value and unit go on their own line under code and
                    ' description; others put code (15 wide), description (70) and value with unit
                    ' (20) on one line. PadRight only widens, so longer text pushes later columns
                    ' right.
                    If param.Tipo = "CKB" Then
                        tw.WriteLine(String.Format("{0}{1}", param.CodiceParametro.PadRight(15), param.Descrizione.PadRight(70)))
                        tw.WriteLine(String.Format("{0}", String.Concat(param.ValueDescription, If(String.IsNullOrEmpty(param.UM), "", String.Concat(" ", param.UM))).PadRight(20)))
                    Else
                        tw.WriteLine(String.Format("{0}{1}{2}", param.CodiceParametro.PadRight(15), param.Descrizione.PadRight(70), String.Concat(param.ValueDescription, If(String.IsNullOrEmpty(param.UM), "", String.Concat(" ", param.UM))).PadRight(20)))
                    End If

                    i = i + 1
                Next
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If tw IsNot Nothing Then
                tw.Close()
                tw.Dispose()
            End If
            tw = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds a comparison sheet from a dictionary whose key is the source parameter and whose
    ''' value is either a String naming the side where the parameter does not exist, or the
    ''' counterpart Parameter. The workbook is built in memory and written with File.WriteAllBytes
    ''' only at the end, so a failure leaves any existing file untouched; an empty dictionary
    ''' returns before anything is written.
    ''' </summary>
    Public Shared Sub downloadParametersDiffXls(lstParameterDiff As Dictionary(Of Parameter, Object), fileName As String)
        Dim w As ExcelWorksheet
        Dim headerRows() As String
        Dim numRow As Integer
        Dim numColumn As Integer

        Try
            headerRows = New String() {Application.InteractionLayer.getResource("20022"), Application.InteractionLayer.getResource("20023"), Application.InteractionLayer.getResource("20024"), Application.InteractionLayer.getResource("20025")}
            If lstParameterDiff.Count = 0 Then Return
            Using wb As New ExcelPackage()
                w = wb.Workbook.Worksheets.Add(Application.InteractionLayer.getResource("20026"))

                numRow = 1
                numColumn = 1
                ' Setting the font on A:XFD covers every column of the sheet, so later cells need
                ' no font of their own.
                w.Cells("A:XFD").Style.Font.Name = "Tahoma"
                For i = 0 To headerRows.GetUpperBound(0)
                    w.Cells(numRow, numColumn).Value = headerRows(i)
                    w.Cells(numRow, numColumn).Style.Font.Bold = True
                    w.Cells(numRow, numColumn).Style.Fill.PatternType = Style.ExcelFillStyle.Solid
                    w.Cells(numRow, numColumn).Style.Fill.BackgroundColor.SetColor(Color.Silver)
                    w.Cells(numRow, numColumn).Style.HorizontalAlignment = Style.ExcelHorizontalAlignment.Center
                    w.Cells(numRow, numColumn).Style.VerticalAlignment = Style.ExcelVerticalAlignment.Center
                    ' Auto-fit here sizes each column to its header only; rows added later do not
                    ' resize columns 1 to 3.
                    w.Column(numColumn).AutoFit()
                    numColumn = numColumn + 1
                Next
                w.Row(numRow).Height = 22
                numRow = numRow + 1
                For Each k In lstParameterDiff
                    w.Cells(numRow, 1).Value = k.Key.CodiceParametro
                    w.Cells(numRow, 1).Style.Numberformat.Format = "@"
                    w.Cells(numRow, 2, numRow, 3).Style.Font.Bold = True
                    ' For a missing parameter, "FILE" in any case puts the existing value in
                    ' column 2 and any other string puts it in column 3, with the whole row red
                    ' and white text.
                    If TypeOf (k.Value) Is String Then
                        Dim numColParam As Short = 0
                        If k.Value.ToString.ToUpper = "FILE" Then
                            numColParam = 2
                        Else
                            numColParam = 3
                        End If
                        w.Cells(numRow, 1, numRow, 4).Style.Fill.PatternType = Style.ExcelFillStyle.Solid
                        w.Cells(numRow, 1, numRow, 4).Style.Fill.BackgroundColor.SetColor(Color.Red)
                        w.Cells(numRow, 1, numRow, 4).Style.Font.Color.SetColor(Color.White)
                        ' Numeric values are written as Decimal with as many decimals as the value
                        ' carries; when Value is Nothing the string value is used instead.
                        If k.Key.Value IsNot Nothing Then
                            w.Cells(numRow, numColParam).Value = Convert.ToDecimal(k.Key.Value)
                            w.Cells(numRow, numColParam).Style.Numberformat.Format = GetNumberFormat(Convert.ToDecimal(k.Key.Value))
                        Else
                            w.Cells(numRow, numColParam).Value = If(String.IsNullOrEmpty(k.Key.ValueStr), "", k.Key.ValueStr)
                            w.Cells(numRow, numColParam).Style.Numberformat.Format = "@"
                        End If
                        w.Cells(numRow, 4).Value = String.Format("NONEXISTENT PARAMETER ON {0}", k.Value)
                        w.Cells(numRow, 4).Style.Numberformat.Format = "@"
                        w.Column(4).AutoFit()
                    ElseIf TypeOf (k.Value) Is Parameter Then
                        Dim pdest As Parameter = CType(k.Value, Parameter)
                        w.Cells(numRow, 2).Style.Fill.PatternType = Style.ExcelFillStyle.Solid
                        w.Cells(numRow, 3).Style.Fill.PatternType = Style.ExcelFillStyle.Solid
                        w.Cells(numRow, 2).Style.Fill.BackgroundColor.SetColor(Color.Orange)
                        w.Cells(numRow, 3).Style.Fill.BackgroundColor.SetColor(Color.Yellow)
                        If k.Key.Value IsNot Nothing Then
                            w.Cells(numRow, 2).Value = Convert.ToDecimal(k.Key.Value)
                            w.Cells(numRow, 2).Style.Numberformat.Format = GetNumberFormat(Convert.ToDecimal(k.Key.Value))
                            If pdest.Value IsNot Nothing Then
                                w.Cells(numRow, 3).Value = Convert.ToDecimal(pdest.Value)
                                w.Cells(numRow, 3).Style.Numberformat.Format = GetNumberFormat(Convert.ToDecimal(pdest.Value))
                            Else
                                w.Cells(numRow, 3).Value = ""
                                w.Cells(numRow, 3).Style.Numberformat.Format = "@"
                            End If
                        Else
                            w.Cells(numRow, 2).Value = If(String.IsNullOrEmpty(k.Key.ValueStr), "", k.Key.ValueStr)
                            w.Cells(numRow, 2).Style.Numberformat.Format = "@"
                            w.Cells(numRow, 3).Value = If(String.IsNullOrEmpty(pdest.ValueStr), "", pdest.ValueStr)
                            w.Cells(numRow, 3).Style.Numberformat.Format = "@"
                        End If
                    End If
                    w.Row(numRow).Height = 18
                    numRow = numRow + 1
                Next
                ' GetAsByteArray serialises the package in memory; WriteAllBytes then creates or
                ' overwrites fileName.
                File.WriteAllBytes(fileName, wb.GetAsByteArray())
            End Using
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Every element of pointSeries must be a LineSeries: the For Each casts each one, and any
    ''' other type throws, which is logged and leaves the lines already written. Nothing is written
    ''' for a null or empty collection.
    ''' </summary>
    Public Shared Sub downloadTrendSeriesCsv(ByVal pointSeries As ElementCollection(Of OxyPlot.Series.Series), codiceModello As String, idModello As Long, fileName As String)
        Dim tw As StreamWriter = Nothing
        Dim point As DataPoint

        Try

            If pointSeries IsNot Nothing AndAlso pointSeries.Count > 0 Then
                If File.Exists(fileName) Then File.Delete(fileName)

                tw = File.CreateText(fileName)

                tw.WriteLine(String.Format("#TREND GRAPH SERIES EXPORT (MODEL CODE <{0}>) (ID MODEL <{1}>) DATE/TIME {2}{3}SN {4}", codiceModello, idModello, DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"), ";", pointSeries.Count))

                For Each series As OxyPlot.Series.LineSeries In pointSeries
                    ' Each series block starts with "@", the title, ";" and the axis title
                    ' (empty for a series hidden before it was drawn, which has no axis yet),
                    ' followed by one "time;value" line per point. The header line ends with
                    ' "SN" and the series count.
                    tw.WriteLine(String.Format("@{0}{1}{2}", series.Title, ";", series.YAxis?.Title))
                    For Each point In series.Points
                        ' X is an OLE Automation date, turned back into a date and time with
                        ' milliseconds, with "/" and ":" whatever the culture, as the trend's
                        ' loader reads it. Using ";" as the separator keeps a comma decimal
                        ' separator from the current culture inside one field.
                        tw.WriteLine(String.Format("{0}{1}{2}", DateTime.FromOADate(point.X).ToString("yyyy/MM/dd HH:mm:ss.fff", CultureInfo.InvariantCulture), ";", point.Y.ToString))
                    Next
                Next

            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If tw IsNot Nothing Then
                tw.Close()
                tw.Dispose()
            End If
            tw = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Lays the series out side by side: column A holds the times of the first series' points,
    ''' column B its values, and each further series one more column to the right, aligned by point
    ''' index with the first series rather than by time. Row 1 has a title, row 3 the series titles,
    ''' data from row 4. Returns True on success or when there is nothing to export, False when an
    ''' exception was logged.
    ''' </summary>
    Public Shared Function downloadTrendSeriesXls(ByVal pointSeries As ElementCollection(Of OxyPlot.Series.Series), codiceModello As String, idModello As Long, fileName As String)
        Dim wb As ExcelPackage
        Dim w As ExcelWorksheet
        Dim numRow, numColumn As Integer
        Dim point As DataPoint
        Dim numSerie As Integer

        Try
            If pointSeries IsNot Nothing AndAlso pointSeries.Count > 0 Then
                If File.Exists(fileName) Then File.Delete(fileName)

                wb = New ExcelPackage(New System.IO.FileInfo(fileName))
                w = wb.Workbook.Worksheets.Add(Application.InteractionLayer.getResource("20021"))

                numRow = 1
                numColumn = 1
                w.Cells(numRow, numColumn).Value = String.Format("TREND GRAPH SERIES - MODEL CODE {0} ID MODEL {1} - DATE/TIME {2}", codiceModello, idModello, DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss"))
                w.Cells(numRow, numColumn).Style.Font.Name = "Tahoma"
                w.Cells(numRow, numColumn).Style.Font.Bold = True
                w.Cells(numRow, numColumn).Style.HorizontalAlignment = Style.ExcelHorizontalAlignment.Left
                w.Cells(numRow, numColumn).Style.VerticalAlignment = Style.ExcelVerticalAlignment.Center
                ' Starting both at -1 makes the steps below give column 1 for series 0, then 3, 4,
                ' 5 for series 1, 2, 3: series 0 adds 2 (to 1), series 1 adds 2 (to 3), and each
                ' later one adds 2 and takes 1 back.
                numColumn = -1
                numSerie = -1

                For Each series As OxyPlot.Series.LineSeries In pointSeries
                    numSerie += 1
                    numRow = 3
                    numColumn += 2
                    If numSerie > 1 Then
                        numColumn -= 1
                    End If
                    ' For series 0, column A's header stays empty and the title goes over column
                    ' B, its value column; later series put their title in their own single
                    ' column.
                    If numSerie > 0 Then
                        w.Cells(numRow, numColumn).Value = series.Title
                        w.Cells(numRow, numColumn).AutoFitColumns()
                    End If
                    w.Cells(numRow, numColumn).Style.Fill.PatternType = Style.ExcelFillStyle.Solid
                    w.Cells(numRow, numColumn).Style.Fill.BackgroundColor.SetColor(Color.Silver)
                    w.Cells(numRow, numColumn).Style.HorizontalAlignment = Style.ExcelHorizontalAlignment.Center
                    w.Cells(numRow, numColumn).Style.VerticalAlignment = Style.ExcelVerticalAlignment.Center
                    w.Cells(numRow, numColumn).Style.Border.Left.Style = Style.ExcelBorderStyle.Medium
                    If numSerie = 0 Then
                        w.Cells(numRow, numColumn + 1).Value = series.Title
                        w.Cells(numRow, numColumn + 1).Style.Fill.PatternType = Style.ExcelFillStyle.Solid
                        w.Cells(numRow, numColumn + 1).Style.Fill.BackgroundColor.SetColor(Color.Silver)
                        w.Cells(numRow, numColumn + 1).Style.Border.Right.Style = Style.ExcelBorderStyle.Medium
                        w.Cells(numRow, numColumn + 1).AutoFitColumns()
                    Else
                        w.Cells(numRow, numColumn).Style.Border.Right.Style = Style.ExcelBorderStyle.Medium
                    End If
                    numRow = numRow + 1

                    For Each point In series.Points
                        ' Only the first series writes times; X is an OLE Automation date written
                        ' as text, with "/" and ":" taken from the current culture since no
                        ' culture is given.
                        If numSerie = 0 Then
                            w.Cells(numRow, numColumn).Style.Numberformat.Format = "yyyy/MM/dd HH:mm:ss.fff"
                            w.Cells(numRow, numColumn).Value = DateTime.FromOADate(point.X).ToString("yyyy/MM/dd HH:mm:ss.fff")
                            w.Cells(numRow, numColumn).Style.Border.Left.Style = Style.ExcelBorderStyle.Medium
                            w.Cells(numRow, numColumn + 1).Style.Numberformat.Format = "0.00"
                            w.Cells(numRow, numColumn + 1).Value = point.Y
                            w.Cells(numRow, numColumn + 1).Style.Border.Right.Style = Style.ExcelBorderStyle.Medium
                            ' The time column width is set once, on the first data row, wide
                            ' enough for the millisecond timestamp.
                            If numRow = 4 Then
                                w.Column(numColumn).Width = 23
                            End If
                        Else
                            ' A value of a later series is written only where column A has a time
                            ' on that row, so points beyond the first series' length are dropped
                            ' and the k-th point sits beside the k-th time whatever its own X.
                            If w.Cells(numRow, 1).Value IsNot Nothing AndAlso w.Cells(numRow, 1).Value.ToString.Length > 0 Then
                                w.Cells(numRow, numColumn).Style.Numberformat.Format = "0.00"
                                w.Cells(numRow, numColumn).Value = point.Y
                                w.Cells(numRow, numColumn).Style.Border.Right.Style = Style.ExcelBorderStyle.Medium
                            End If
                        End If
                        numRow = numRow + 1
                    Next
                Next
                wb.Save()
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Writes dt to a "Languages" sheet with column names as the header row, styles that header,
    ''' and replaces the name of every column after the fourth with HeaderLinguaExcel of the
    ''' matching language. languages needs one entry per column beyond the fourth, in column order;
    ''' with fewer, indexing throws, the error is logged and the package is not saved.
    ''' </summary>
    Public Shared Sub ExportLanguagesDataTableToXls(dt As DataTable, destination As String, languages As ObservableCollection(Of DeviceLanguage))
        Dim fi As FileInfo = Nothing

        Try
            Dim sheetName = "Languages"

            fi = New FileInfo(destination)
            If File.Exists(fi.FullName) Then
                File.Delete(fi.FullName)
            End If

            ' The Using block disposes the package even when an exception skips the save.
            Using pack As New ExcelPackage(fi)
                Dim ws = pack.Workbook.Worksheets.Add(sheetName)
                ws.Cells("A1").LoadFromDataTable(dt, True)
                Dim r = 1
                Dim c = 1
                Dim lang As Integer = 0
                ' The loop walks row 1 from column A up to the first empty cell, i.e. across the
                ' header written by LoadFromDataTable; with seven columns, columns 5 to 7 get
                ' languages(0) to languages(2).
                Do While ws.Cells(r, c).Value IsNot Nothing
                    ws.Cells(r, c).Style.Fill.PatternType = Style.ExcelFillStyle.Solid
                    ws.Cells(r, c).Style.Fill.BackgroundColor.SetColor(Color.Silver)
                    ws.Cells(r, c).Style.Border.BorderAround(Style.ExcelBorderStyle.Thin)
                    ws.Cells(r, c).Style.HorizontalAlignment = Style.ExcelHorizontalAlignment.Center
                    ws.Cells(r, c).Style.VerticalAlignment = Style.ExcelVerticalAlignment.Center
                    If c > 4 Then
                        ws.Cells(r, c).Value = languages(lang).HeaderLinguaExcel
                        lang = lang + 1
                    End If
                    ws.Column(c).AutoFit()
                    c = c + 1
                Loop
                pack.Save()
            End Using
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Returns an Excel number format with as many decimal places as the Decimal's scale: 12.50D
    ''' (scale 2) gives "0.00", 7D gives "0", and "@" is returned if anything fails.
    ''' </summary>
    Private Shared Function GetNumberFormat(num As Decimal) As String
        Dim fmt As String = "0"

        Try
            'Try to catch more decimals and get the string formatter to be used
            Dim nbytes As Byte() = BitConverter.GetBytes(Decimal.GetBits(num)(3))
            Dim nscale As Integer = nbytes(2)

            If nscale > 0 Then fmt += "." + "".PadRight(nscale, "0"c)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
            fmt = "@"
        End Try

        Return fmt
    End Function

End Class
