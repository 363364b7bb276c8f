Imports log4net
Imports System.Reflection
Imports System.Collections.ObjectModel
Imports System.Globalization
Imports OfficeOpenXml

Public Class Uploader

    ''' <summary>
    ''' One shared logger per type, named after this class for log4net output.
    ''' </summary>
    Private Shared _log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Reads back a workbook written by Downloader.downloadLogOfflineXls or
    ''' downloadLogOfflineBuiltInMemXls. Its first sheet holds the column names in row 1 and one
    ''' record per row; the hidden "Definition" sheet holds the device id in A1 and the exported range
    ''' in A2 and A3 (yyyyMMddHHmmss), or "BUILTINLOG" in A2 for the built-in memory. ds receives the
    ''' table DataLogTable with one text column per header, named as the log table names it (a dot as
    ''' REPLACE_WITH_DOT), each column that matches a measure of measuresOffline by description
    ''' tagged with its idMisura; dateFrom and dateTo receive the range, Nothing for the built-in
    ''' memory. A file exported for another device is refused and leaves ds Nothing. Errors are
    ''' logged.
    ''' </summary>
    Public Shared Sub uploadLogOfflineXls(fileName As String, culture As String, device As Device, ByRef dateFrom As Date?, ByRef dateTo As Date?, measuresOffline As ObservableCollection(Of MeasureOffline), ByRef ds As DataSet)
        ds = Nothing
        Try
            Using wb As New ExcelPackage(New IO.FileInfo(fileName))
                Dim def As ExcelWorksheet = wb.Workbook.Worksheets("Definition")
                Dim w As ExcelWorksheet = wb.Workbook.Worksheets.First(Function(s) s.Name <> "Definition")

                If def IsNot Nothing Then
                    If device IsNot Nothing AndAlso CLng(def.Cells(1, 1).Value) <> device.IdDispositivo Then
                        _log.Warn($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {fileName} belongs to device {def.Cells(1, 1).Value}, not {device.IdDispositivo}")
                        Exit Sub
                    End If
                    If def.Cells(2, 1).Text = "BUILTINLOG" Then
                        dateFrom = Nothing
                        dateTo = Nothing
                    Else
                        dateFrom = Date.ParseExact(def.Cells(2, 1).Text, "yyyyMMddHHmmss", CultureInfo.InvariantCulture)
                        dateTo = Date.ParseExact(def.Cells(3, 1).Text, "yyyyMMddHHmmss", CultureInfo.InvariantCulture)
                    End If
                End If

                Dim dt As New DataTable(Constants.DATA_TABLE_LOG_NAME)
                If w.Dimension IsNot Nothing Then
                    For c As Integer = 1 To w.Dimension.End.Column
                        Dim col As DataColumn = dt.Columns.Add(w.Cells(1, c).Text.Replace(".", "REPLACE_WITH_DOT"), GetType(String))
                        Dim mo As MeasureOffline = measuresOffline?.FirstOrDefault(Function(x) x.Descrizione = w.Cells(1, c).Text)
                        If mo IsNot Nothing Then col.ExtendedProperties("idMisura") = mo.IdMisura
                    Next
                    For r As Integer = 2 To w.Dimension.End.Row
                        Dim row As DataRow = dt.NewRow()
                        For c As Integer = 1 To dt.Columns.Count
                            ' Numbers come back as Double and are written in the current culture,
                            ' as the log table holds them; texts and dates as they were written.
                            row(c - 1) = Convert.ToString(w.Cells(r, c).Value)
                        Next
                        dt.Rows.Add(row)
                    Next
                End If

                ds = New DataSet()
                ds.Tables.Add(dt)
            End Using
        Catch ex As Exception
            ds = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

End Class
