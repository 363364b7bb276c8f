Imports System.Collections.ObjectModel
Imports System.Windows.Threading

''' <summary>
''' The measures the trend can plot, and the notice given when a measure is picked in a second
''' slot: the setters leave that slot empty and queue one of these at ApplicationIdle, notifyMeasureAlreadyShown1To3
''' for slots 1-3, notifyMeasureAlreadyShown4 to notifyMeasureAlreadyShown8 for slots 4-8.
''' </summary>
Partial Public Class ViewModelTrend

    ''' <summary>
    ''' The device's readable measures (those with a Modbus address) and their units for the unit
    ''' pickers, "Select unit" first; a measure without a unit is listed under NO_UM.
    ''' </summary>
    Private Sub GetExtendedObservableMeasures()
        Try
            _trendingMeasuresFullToShow = New ObservableCollection(Of Measure)(Model.selectMisuraAll(_device.IdDispositivo, _user.Culture).Where(Function(m) Not String.IsNullOrEmpty(m.IndirizzoModbus)))
            For Each m As Measure In _trendingMeasuresFullToShow
                If String.IsNullOrEmpty(m.UM) Then m.UM = NO_UM
            Next
            UmToShow = New List(Of String) From {SELECT_UM}.Concat(_trendingMeasuresFullToShow.Select(Function(m) m.UM).Distinct().OrderBy(Function(u) u)).ToList()
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' The slot now shows its empty choice again and the user is told the measure is plotted
    ''' already.
    ''' </summary>
    Private Sub notifyMeasureAlreadyShown(ParamArray slots As Integer())
        For Each slot In slots
            RaisePropertyChanged($"TrendingMeasure{slot}Selected")
        Next
        RaisePropertyChanged(NameOf(IsStartEnabled))
        RaisePropertyChanged(NameOf(IsStopEnabled))
        MessageBox.Show(Application.InteractionLayer.getResource("20049"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
    End Sub

    Private Sub notifyMeasureAlreadyShown1To3()
        notifyMeasureAlreadyShown(1, 2, 3)
    End Sub

    Private Sub notifyMeasureAlreadyShown4()
        notifyMeasureAlreadyShown(4)
    End Sub

    Private Sub notifyMeasureAlreadyShown5()
        notifyMeasureAlreadyShown(5)
    End Sub

    Private Sub notifyMeasureAlreadyShown6()
        notifyMeasureAlreadyShown(6)
    End Sub

    Private Sub notifyMeasureAlreadyShown7()
        notifyMeasureAlreadyShown(7)
    End Sub

    Private Sub notifyMeasureAlreadyShown8()
        notifyMeasureAlreadyShown(8)
    End Sub

End Class
