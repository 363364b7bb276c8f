' Builds the HTML chart page for the data read from the device logger, and offers a command to
' edit the device's chart. The constructor runs buildChart with IsBusy set. buildChart loads the
' chart's rows from the model and groups them into shared y-axis scales. It then turns each logged
' row into a time in ms and each value into a 0-100 share of its measure's range. Finally it fills
' the placeholders in js\chart.html and writes js\chart01.html. The helpers return a fallback
' value (empty string, 1, black or Nothing) instead of throwing, so one bad cell or colour drops a
' point or changes its look rather than stopping the page.
Imports System.Collections.ObjectModel
Imports System.Web.Script.Serialization
Imports Common

Partial Public Class ViewModelChartBoard
    Inherits BaseViewModel

#Region "private variables"
    Private _chartEdit As DelegateCommand
    ''' <summary>
    ''' Placeholders in js\chart.html. buildChart replaces each one with generated script text.
    ''' </summary>
    Private DATASETS_TAG As String = "{@@DATASETS@@}"
    Private YAXES_TAG As String = "{@@YAXES@@}"
    Private SERIES_NAME_TAG As String = "{@@SERIE@@}"
    Private MEASURES_ARRAY As String = "{@@MEASURESARRAY@@}"
    ''' <summary>
    ''' Unit text that marks the time measure. It is compared in lower case.
    ''' </summary>
    Private TIME_KEYWORD As String = "time"
    Private Const SERIE_LABEL As String = "{position: 'left'," & vbTab & "tickFormatter: function(val, axis) { return val < axis.max ? Math.round(val*100)/100 : '{@@SERIE@@}';}}"
#End Region


#Region "propietà"
    Public ReadOnly Property ChartEdit As DelegateCommand
        Get
            Return _chartEdit
        End Get
    End Property
#End Region

    Public Sub New()
        MyBase.New("ViewModelChartBoard", Application.InteractionLayer.getResource("1062"))
        Try
            HtmlString = String.Empty
            ' IsBusy stays true for the whole build. Finally clears it even when buildChart or the
            ' command setup throws.
            IsBusy = True
            buildChart()
            _chartEdit = New DelegateCommand(Sub() ChartEdit_Execute(), Function() ChartEdit_CanExecute())
        Catch ex As Exception

            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        Finally
            IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first row with the given IdMisura. When there is no such row, or the collection
    ''' is Nothing, it returns Nothing and any exception is logged.
    ''' </summary>
    Private Function getChartMeasure(chartMeasures As ObservableCollection(Of ChartMeasure), idMeasure As Long) As ChartMeasure
        Dim result As ChartMeasure = Nothing
        Try
            For Each item As ChartMeasure In chartMeasures
                If item.IdMisura = idMeasure Then
                    result = item
                    Exit For

                End If
            Next
        Catch ex As Exception
            result = Nothing
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
        Return result
    End Function

    Private Function getNormalizedValue(value As String, min As Long, max As Long) As String
        Dim result As String = String.Empty
        Try
            Dim dblValue As Double = Double.Parse(value)
            ' Maps the value to a percentage of the min-max range. For min 10, max 30 and value
            ' "15", the result is (15-10)*100/20 = 25. Double.Parse follows the current culture,
            ' and a value it cannot parse gives the empty string, which buildChart treats as no
            ' point.
            dblValue = (dblValue - min) * 100 / (max - min)
            ' Double.ToString uses the current culture. Commas become dots so the number reads as
            ' valid JavaScript, for example 12,5 becomes 12.5.
            result = dblValue.ToString.Replace(",", ".")
        Catch ex As Exception

            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
        Return result
    End Function

    Private Function getColor(color As String) As String
        Dim result As String = "rgb(0, 0, 0)"
        Try
            ' A colour longer than 7 characters is taken as #AARRGGBB and the alpha pair is
            ' dropped. "#FFF15A22" becomes "#F15A22", which gives rgb(241,90,34). A null or
            ' malformed colour leaves the default black.
            If color.Length > 7 Then
                color = $"#{color.Substring(3, 6)}"
            End If

            result = $"rgb({Convert.ToInt32(color.Substring(1, 2), 16).ToString},{Convert.ToInt32(color.Substring(3, 2), 16).ToString},{Convert.ToInt32(color.Substring(5, 2), 16).ToString})"
        Catch ex As Exception

            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
        Return result
    End Function

    Private Function getChartScales(chartMeasures() As ChartMeasure) As List(Of ChartScale)
        Dim result As List(Of ChartScale) = Nothing
        Try
            Dim chartScales As New List(Of ChartScale)
            ' Groups measures by the triple Min, Max and UM, in the order first seen. isNewScale
            ' is set True when a matching scale already exists, and in that case no scale is
            ' added. For example, rows (0,100,°C), (0,50,bar) and (0,100,°C) give two scales.
            For Each item As ChartMeasure In chartMeasures
                Dim isNewScale As Boolean = False
                For Each scaleItem As ChartScale In chartScales
                    If scaleItem.Min = item.Min And scaleItem.Max = item.Max And scaleItem.UM = item.UM Then
                        isNewScale = True
                        Exit For
                    End If
                Next
                If Not isNewScale Then
                    chartScales.Add(New ChartScale(item.Min, item.Max, item.UM))
                End If
            Next
            result = chartScales
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
            result = Nothing
        End Try
        Return result
    End Function

    Private Function getChartScaleIndex(chartScales As List(Of ChartScale), chartMeasure As ChartMeasure) As Integer
        ' The index is 1-based, to match the y axes that buildChart writes in scale order. A
        ' measure whose triple matches no scale, or an error, gives 1, which is the first axis.
        Dim result As Integer = 1
        Try
            For index As Integer = 0 To chartScales.Count - 1
                If chartScales.Item(index).Min = chartMeasure.Min And chartScales.Item(index).Max = chartMeasure.Max And chartScales.Item(index).UM = chartMeasure.UM Then
                    result = index + 1
                    Exit For
                End If
            Next
        Catch ex As Exception
            result = 1
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
        Return result
    End Function

    Private Function getColIndexItemFromDataLog(colName As String) As Integer
        ' Returns the 0-based column position. It returns 1 when no column has that name or when
        ' reading DataLog throws.
        Dim result As Integer = 1
        Try
            For index As Integer = 0 To DataLog.Table.Columns.Count - 1
                If DataLog.Table.Columns.Item(index).ColumnName = colName Then
                    result = index
                    Exit For
                End If
            Next
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
        Return result
    End Function

    Public Function ChartEdit_CanExecute() As Boolean
        Return True
    End Function
    Public Sub ChartEdit_Execute()
        ' Reloads the device's chart and opens ViewChart only when the chart is saved (IdGrafico
        ' above 0). The chart is handed over through InteractionLayer.Chart, which ViewModelChart
        ' reads in loadChart.
        _chart = Model.selectGraficoByIdDispositivo(_device.IdDispositivo)
        If _chart IsNot Nothing AndAlso _chart.IdGrafico > 0 Then
            Application.InteractionLayer.Chart = _chart
            Application.InteractionLayer.openWindow(GetType(ViewChart))
        End If
    End Sub


    Public Function GetJson(dt As System.Data.DataTable) As String
        Dim jsSerializer = New JavaScriptSerializer()
        Dim lstDictionary As List(Of Dictionary(Of String, Object)) = New List(Of Dictionary(Of String, Object))()

        Dim rowDictionary As Dictionary(Of String, Object) = Nothing
        Dim lstMeasuresOffline As List(Of MeasureOffline) = Nothing
        Dim offlineMeasure As MeasureOffline = Nothing

        ' Only measures with a Mask, plus the time measure, are serialised. Columns whose name
        ' matches none of them by Descrizione are left out of every row. Or does not
        ' short-circuit, so m.UM.ToLower runs for every item.
        lstMeasuresOffline = MeasuresOffline.Where(Function(m) Not String.IsNullOrEmpty(m.Mask) Or m.UM.ToLower = TIME_KEYWORD).ToList
        For Each row As System.Data.DataRow In dt.Rows
            rowDictionary = New Dictionary(Of String, Object)()
            For Each col As System.Data.DataColumn In dt.Columns
                offlineMeasure = lstMeasuresOffline.FirstOrDefault(Function(x) x.Descrizione = col.ColumnName)
                If offlineMeasure IsNot Nothing Then
                    'handle time
                    If offlineMeasure.UM.ToLower.Equals(TIME_KEYWORD) Then
                        ' The time column is stored under the key "time" rather than its column
                        ' name, as ms since 1970 in text. The cell must hold a Date, or CType
                        ' throws.
                        rowDictionary.Add(TIME_KEYWORD, ModbusProtocol.Utility.getMsFrom1970(CType(row(col), Date)).ToString)
                    Else
                        ' Other columns keep their value under the trimmed column name.
                        ' Dictionary.Add throws if two columns trim to the same name.
                        rowDictionary.Add(col.ColumnName.Trim(), row(col))  'handle empty column name
                    End If
                End If
            Next
            lstDictionary.Add(rowDictionary)
        Next
        ' The result is a JSON array with one object per DataTable row, in row order.
        Return (jsSerializer.Serialize(lstDictionary))
    End Function

    ''' <summary>
    ''' The chart page of the data read from the logger (InteractionLayer.DataLog), built from
    ''' js\chart.html as buildChartSensor builds its own and written to js\chart01.html: a series per
    ''' measure of the device's chart, [time in ms, value as 0-100 of its scale], on the y axis of its
    ''' scale (min, max, unit), and the rows as JSON.
    ''' </summary>
    Private Sub buildChart()
        Try
            DataLog = Application.InteractionLayer.DataLog
            MeasuresOffline = Application.InteractionLayer.MeasuresOffline
            _chart = Model.selectGraficoByIdDispositivo(_device.IdDispositivo)
            ' Without logged data, offline measures or a chart for the device there is nothing to
            ' draw. HtmlString then stays empty, as the constructor set it.
            If DataLog Is Nothing OrElse MeasuresOffline Is Nothing OrElse _chart Is Nothing Then Return

            Dim chartMeasures As ObservableCollection(Of ChartMeasure) = Model.selectGraficoMisuraByIdGrafico(_chart.IdGrafico, _device.IdDispositivo, _user.Culture)
            ' Scales are built once and shared. yaxes lists them in order, and getChartScaleIndex
            ' gives each dataset the matching 1-based axis.
            Dim scales As List(Of ChartScale) = getChartScales(chartMeasures.ToArray())
            Dim yaxes As String = String.Join(",", scales.Select(Function(s) SERIE_LABEL.Replace(SERIES_NAME_TAG, s.UM)))
            Dim rows As System.Data.DataRowCollection = DataLog.Table.Rows
            ' Times are computed once per row, so times(r) lines up with rows(r) in the loop
            ' below.
            Dim times As List(Of String) = (From r As System.Data.DataRow In rows Select rowTime(r)).ToList()
            Dim datasets As New List(Of String)
            For Each cm As ChartMeasure In chartMeasures
                Dim mo As MeasureOffline = MeasuresOffline.FirstOrDefault(Function(m) m.IdMisura = cm.IdMisura)
                ' Chart rows whose measure is not among the offline measures are skipped.
                If mo Is Nothing Then Continue For
                ' DataLog column names hold REPLACE_WITH_DOT wherever the measure's Descrizione
                ' has a dot, so the name is converted the same way before the lookup. A name that
                ' is not found falls back to column 1.
                Dim col As Integer = getColIndexItemFromDataLog(mo.Descrizione.Replace(".", "REPLACE_WITH_DOT"))
                Dim points As New List(Of String)
                For r As Integer = 0 To rows.Count - 1
                    Dim v As String = getNormalizedValue(rows(r)(col).ToString(), cm.Min, cm.Max)
                    ' A point is added only when both its time and its normalised value exist.
                    ' Rows with no time, or with a cell that cannot be parsed, leave gaps in the
                    ' series.
                    If times(r) <> String.Empty AndAlso v <> String.Empty Then points.Add($"[{times(r)},{v}]")
                Next
                ' Each dataset is a keyed entry on the single x axis, for example 'T': { 'data':
                ' [[60000,25]], 'label': 'T', 'xaxis': 1, 'yaxis': 2, 'color': 'rgb(241,90,34)'}.
                datasets.Add($"'{mo.Descrizione}': {{ 'data': [{String.Join(",", points)}], 'label': '{mo.Descrizione}', 'xaxis': 1, 'yaxis': {getChartScaleIndex(scales, cm)}, 'color': '{getColor(cm.Colore)}'}}")
            Next

            Dim page As String = Common.Utility.readTxtFile(String.Format("{0}js\{1}", AppDomain.CurrentDomain.BaseDirectory, "chart.html"))
            ' The three placeholders are replaced in turn. The measures array is the JSON from
            ' GetJson of every DataLog row.
            page = page.Replace(DATASETS_TAG, String.Join(",", datasets)).Replace(YAXES_TAG, yaxes).Replace(MEASURES_ARRAY, GetJson(DataLog.Table))
            ' Cleared first so that the same file name, set again, is seen as a change.
            HtmlString = Nothing
            Common.Utility.saveTxtFile(String.Format("{0}js\{1}", AppDomain.CurrentDomain.BaseDirectory, "chart01.html"), page)
            HtmlString = "chart01.html"
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' A row's time in ms from 1970: its date column (the built-in memory's "time" measure), the
    ''' time text of the expansion memory's first column, or the "time" measure's text as an Excel
    ''' import of the built-in memory holds it (written in the current culture); empty when it has
    ''' none.
    ''' </summary>
    Private Function rowTime(row As System.Data.DataRow) As String
        Dim t As Date
        For Each value As Object In row.ItemArray
            ' The first Date-typed cell in the row wins, before any text is parsed. The "0" format
            ' with the invariant culture gives plain digits.
            If TypeOf value Is Date Then Return ModbusProtocol.Utility.getMsFrom1970(CDate(value)).ToString("0", Globalization.CultureInfo.InvariantCulture)
        Next
        ' Column 0 must match AnswerDecoder.DATE_FORMAT exactly, read with the invariant culture.
        If Date.TryParseExact(row(0).ToString(), AnswerDecoder.DATE_FORMAT, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, t) Then
            Return ModbusProtocol.Utility.getMsFrom1970(t).ToString("0", Globalization.CultureInfo.InvariantCulture)
        End If
        ' The time measure's column name gets the same dot replacement used for DataLog columns in
        ' buildChart.
        Dim timeColumn As String = MeasuresOffline.Where(Function(m) String.Equals(m.UM, TIME_KEYWORD, StringComparison.OrdinalIgnoreCase)).Select(Function(m) m.Descrizione.Replace(".", "REPLACE_WITH_DOT")).FirstOrDefault()
        If timeColumn IsNot Nothing AndAlso row.Table.Columns.Contains(timeColumn) AndAlso Date.TryParse(row(timeColumn).ToString(), t) Then
            Return ModbusProtocol.Utility.getMsFrom1970(t).ToString("0", Globalization.CultureInfo.InvariantCulture)
        End If
        Return String.Empty
    End Function

End Class
