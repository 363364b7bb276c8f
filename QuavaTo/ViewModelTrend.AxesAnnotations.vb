' Keeps the trend chart's value axes and min/max markers in step with which measures and series
' are shown, and checks the measure selection before plotting. Axis visibility is worked out from
' the scale dictionary, where each entry's fourth ";" field lists "@"-separated measure ids,
' checked against either the shown measures or the plot's line series. Min/max point annotations
' carry their series' Tag, which is what ClearAnnotationByIdMeasure matches to remove them again.
' Most methods log and swallow exceptions, so a failure leaves the chart partly updated rather
' than stopping the caller.
Imports System.Reflection
Imports System.Windows.Media
Imports System.Windows.Threading
Imports Common
Imports log4net
Imports OxyPlot
Imports OxyPlot.Annotations
Imports OxyPlot.Series

Partial Public Class ViewModelTrend
    Inherits BaseViewModel

#Region "Variables"

#End Region

#Region "Methods"
    Private Sub SetAllAxesVisibility(executeFor As ExecuteOperationFor)
        Dim isVisible As Boolean = False
        Try
            ' Axes are only touched with manual scaling; with auto scale every axis keeps whatever
            ' visibility it already has.
            If Not _useAutoScale AndAlso _mDictScale.Count > 0 Then
                ' Starts at 1, so PlotModel.Axes(0) is never changed. Every string in every
                ' dictionary list takes the next axis in turn, so the plot's axes must be in the
                ' same order as the dictionary's enumeration.
                Dim index As Integer = 1
                For Each xAxes As KeyValuePair(Of String, List(Of String)) In _mDictScale
                    For i As Integer = 0 To xAxes.Value.Count - 1
                        isVisible = False

                        If executeFor = ExecuteOperationFor.Measures Then
                            isVisible = GetAxeVisibilityFromMeasure(xAxes.Value, i)
                        Else
                            isVisible = GetAxeVisibilityFromPlotSeries(xAxes.Value, i)
                        End If

                        PlotModel.Axes(index).IsAxisVisible = isVisible
                        index += 1
                    Next
                Next
            End If
        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(MethodInfo.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' An axis is visible if any of its measure ids is shown with IsLineVisible, or is not among
    ''' the shown measures at all. It is hidden only when every id is found and all of them are
    ''' hidden lines.
    ''' </summary>
    Private Function GetAxeVisibilityFromMeasure(axesList As List(Of String), j As Integer)
        Dim isVisible As Boolean = False

        Try
            ' For an entry like "a;b;c;12@15" this yields the ids "12" and "15". An entry with
            ' fewer than four fields throws, and the catch then reports the axis as visible.
            Dim axeAssociatedMeasures = axesList(j).Split(";")(3).Split("@")

            For Each idMeasureString As String In axeAssociatedMeasures.ToList()
                Dim idMeasure As String = idMeasureString
                Dim m = TrendingMeasuresShown.FirstOrDefault(Function(tm) tm.IdMisura = idMeasure)
                If m IsNot Nothing Then
                    ' A shown measure whose Tag is not a TrendGraphSettings makes this throw,
                    ' which also ends up as visible.
                    If CType(m.Tag, TrendGraphSettings).IsLineVisible Then
                        isVisible = True

                    End If
                Else
                    isVisible = True
                End If
            Next
        Catch ex As Exception
            isVisible = True
            _log.Error($"{Utility.whoIAm(MethodInfo.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try

        Return isVisible
    End Function

    ''' <summary>
    ''' Same rule as GetAxeVisibilityFromMeasure, but judged by the visibility of the plot series
    ''' whose Tag equals each id.
    ''' </summary>
    Private Function GetAxeVisibilityFromPlotSeries(axesList As List(Of String), j As Integer)
        Dim isVisible As Boolean = False

        Try
            Dim axeAssociatedMeasures = axesList(j).Split(";")(3).Split("@")

            For Each idMeasureString As String In axeAssociatedMeasures.ToList()
                Dim idMeasure As String = idMeasureString
                Dim ls = CType(PlotModel.Series.FirstOrDefault(Function(s) s.Tag = idMeasure), LineSeries)
                If ls IsNot Nothing Then
                    If ls.IsVisible Then
                        isVisible = True
                    End If
                Else
                    isVisible = True
                End If
            Next
        Catch ex As Exception
            isVisible = True
            _log.Error($"{Utility.whoIAm(MethodInfo.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try

        Return isVisible
    End Function

    ''' <summary>
    ''' With a tag, only the series with that Tag is annotated and the plot is not redrawn, so the
    ''' caller must refresh it. Without a tag, every visible series with a numeric Tag is annotated
    ''' and the plot is redrawn.
    ''' </summary>
    Private Sub SetMinMaxAnnotationsOnSeries(Optional tag As Long? = Nothing)
        Try
            If (PlotModel.Series Is Nothing OrElse PlotModel.Series.Count <= 0) Then Exit Sub

            For Each x As OxyPlot.Series.Series In PlotModel.Series
                ' A series that is not a LineSeries throws here, and the catch ends the whole
                ' loop.
                Dim ls = CType(x, LineSeries)
                ' The comparison gives a nullable Boolean; a series without a Long Tag yields
                ' Nothing, which GetValueOrDefault turns into False, so it is skipped.
                If tag.HasValue AndAlso Not (CType(ls.Tag, Long?) = tag).GetValueOrDefault() Then Continue For

                If ls.IsVisible Then
                    If Not tag.HasValue AndAlso Not Long.TryParse(ls.Tag, Nothing) Then Continue For

                    ' The sentinels make the first point replace both extremes. Strict comparisons
                    ' keep the earliest point on ties, and NaN values never win either comparison.
                    Dim puntoMinimo As DataPoint = New DataPoint(Double.MaxValue, Double.MaxValue)
                    Dim puntoMassimo As DataPoint = New DataPoint(Double.MinValue, Double.MinValue)

                    If ls.Points IsNot Nothing AndAlso ls.Points.Count > 0 Then
                        For Each p In ls.Points
                            If p.Y > puntoMassimo.Y Then
                                puntoMassimo = New DataPoint(p.X, p.Y)
                            End If

                            If p.Y < puntoMinimo.Y Then
                                puntoMinimo = New DataPoint(p.X, p.Y)
                            End If
                        Next

                        ' Earlier annotations are left in place, so recomputing a series without
                        ' first calling ClearAnnotationByIdMeasure adds a second set of markers.
                        Dim annotation As New PointAnnotation
                        annotation.Tag = ls.Tag
                        annotation.FontSize = 16
                        annotation.Size = 8
                        annotation.Fill = OxyColor.FromAColor(250, OxyColors.LimeGreen)
                        annotation.X = Convert.ToDouble(puntoMassimo.X)
                        annotation.Y = Convert.ToDouble(puntoMassimo.Y)
                        annotation.YAxisKey = ls.YAxisKey
                        annotation.TextColor = ls.Color

                        ' A flat series or a single point gives equal extremes. It then gets one
                        ' lime-green marker labelled "MIN & MAX" instead of two markers at the
                        ' same spot.
                        If puntoMinimo.Y <> puntoMassimo.Y Then
                            annotation.Text = $"{ls.Title} MAX {puntoMassimo.Y}"
                            ' Only the MAX label gets the negative margin; the MIN label keeps the
                            ' default placement.
                            annotation.TextMargin = -40
                            PlotModel.Annotations.Add(annotation)

                            annotation = New PointAnnotation
                            annotation.Tag = ls.Tag
                            annotation.FontSize = 16
                            annotation.Size = 8
                            annotation.Fill = OxyColor.FromAColor(250, OxyColors.Blue)
                            annotation.X = Convert.ToDouble(puntoMinimo.X)
                            annotation.Y = Convert.ToDouble(puntoMinimo.Y)
                            annotation.YAxisKey = ls.YAxisKey
                            annotation.Text = $"{ls.Title} MIN {puntoMinimo.Y}"
                            annotation.TextColor = ls.Color
                            PlotModel.Annotations.Add(annotation)

                        Else
                            annotation.Text = $"{ls.Title} MIN & MAX {puntoMassimo.Y}"
                            PlotModel.Annotations.Add(annotation)
                        End If
                    End If
                End If
            Next

            If Not tag.HasValue Then
                PlotModel.InvalidatePlot(True)
            End If
        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(MethodInfo.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Sub

    Private Sub ClearAnnotationByIdMeasure(idMeasure As Long?)
        Dim annotationsToRemove As New List(Of Annotation)
        Try
            ' The matches are copied into a list first, because removing items from
            ' PlotModel.Annotations while enumerating it would throw.
            annotationsToRemove = PlotModel.Annotations.Where(Function(x) x.Tag = idMeasure).ToList()

            For Each au In annotationsToRemove
                PlotModel.Annotations.Remove(au)
            Next
        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(MethodInfo.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' Creates the list on first use, then updates the entry with this index or appends a new one.
    ''' An update takes its settings from measure.Tag, while a new entry uses graphSetting.
    ''' </summary>
    Private Sub UpdateSaveMeasureSettings(index As Integer, uM As String, measure As Measure, graphSetting As TrendGraphSettings)
        Try
            If Device.TrendMeasureSettingsList Is Nothing Then
                Device.TrendMeasureSettingsList = New List(Of TrendMeasureSettings)
            End If
            If Device.TrendMeasureSettingsList.Any(Function(x) x.Index = index) Then
                ' If several entries share the index, only the first is updated.
                Device.TrendMeasureSettingsList.First(Function(x) x.Index = index).UnitOfMeasure = uM
                Device.TrendMeasureSettingsList.First(Function(x) x.Index = index).IdMeasure = measure.IdMisura
                Device.TrendMeasureSettingsList.First(Function(x) x.Index = index).MeasureSettings = CType(measure.Tag, TrendGraphSettings)
            Else
                Device.TrendMeasureSettingsList.Add(New TrendMeasureSettings(index, uM, measure.IdMisura, graphSetting))
            End If

        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(MethodInfo.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Sub

    Private Function IsMeasuresReadyToPlot() As Boolean
        Try
            ' In auto scale this is always True. Otherwise it is False as soon as any shown
            ' measure has no Tag, that is, no graph settings yet.
            Return Not (Not UseAutoScale AndAlso TrendingMeasuresShown.FirstOrDefault(Function(ms) ms.Tag Is Nothing) IsNot Nothing)
        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(MethodInfo.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
            Return False
        End Try
    End Function


    Private Function HexColorToMediaColor(hexColor As String) As Color
        Try
            ' On an unparsable string the error is logged and the function returns the default
            ' Color value.
            Return ColorConverter.ConvertFromString(hexColor)
        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(MethodInfo.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Function

    Private Function isValidMeasureSelected(trendMeasure As Measure) As Boolean
        Try
            ' Nothing, -99 and -1 count as no valid selection.
            Return If(trendMeasure Is Nothing, False, (trendMeasure.IdMisura <> -99) AndAlso (trendMeasure.IdMisura <> -1))
        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(MethodInfo.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets a public property found by name on obj, or on this view model when obj is omitted. An
    ''' unknown name is ignored without notice, but a value of the wrong type throws to the caller,
    ''' since there is no Try here.
    ''' </summary>
    Private Sub SetObjectProperty(propertyName As String, value As Object, Optional obj As Object = Nothing)
        If obj Is Nothing Then obj = Me
        Dim property1 As PropertyInfo = obj.[GetType]().GetProperty(propertyName)
        If property1 IsNot Nothing Then
            property1.SetValue(obj, value, Nothing)
        End If
    End Sub

#End Region

End Class
