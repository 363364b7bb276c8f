' Keeps the observable list of WaveForm objects for one device, along with a base address and a
' starting complex measure that callers set. UpdateLineSeriesFromValues turns a byte array of
' samples into OxyPlot points spaced 10 apart on the x axis, with each byte as the y value.
Imports OxyPlot

Public Class WaveForms

    Private _device As Device = Nothing
    Private _waveformList As Collections.ObjectModel.ObservableCollection(Of WaveForm) = Nothing
    Public Property BaseAddress As Long
    Public Property StartComplexMeasure As QueueItem.DataComplexMeasure

    Public Property WaveFormList As Collections.ObjectModel.ObservableCollection(Of WaveForm)
        Get
            Return _waveformList
        End Get
        Set(value As Collections.ObjectModel.ObservableCollection(Of WaveForm))
            _waveformList = value
        End Set
    End Property

    Public Sub New(device As Device)
        Me._device = device
        ' Created empty, so WaveFormList is Nothing only if a caller assigns Nothing.
        Me._waveformList = New Collections.ObjectModel.ObservableCollection(Of WaveForm)
    End Sub

    ''' <summary>
    ''' Aggiorna la LineSerie partendo dai valori di pointValues
    ''' </summary>
    ''' <param name="pointValues">Valori per la costruzione della LineSerie</param>
    Public Function UpdateLineSeriesFromValues(pointValues As Byte()) As List(Of DataPoint)

        Dim pointDataList As List(Of DataPoint) = Nothing
        Dim x As Double = 0
        Try
            pointDataList = New List(Of DataPoint)

            ' For example, bytes {5, 200, 17} give points (0,5), (10,200) and (20,17). An empty
            ' array gives an empty list, while a Nothing array throws and the exception is passed
            ' on to the caller.
            For Each pointValue As Byte In pointValues
                ' Aggiungo il punto alla lineSerie
                pointDataList.Add(New DataPoint(x, pointValue))
                ' Incremento Asse x
                x = x + 10
            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return pointDataList
    End Function


End Class
