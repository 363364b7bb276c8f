' Represents one captured waveform, known by its index and capture time, with raw byte samples for
' lines L1, L2 and L3 and a matching OxyPlot point list for each. Only IndexOnda, DateOnda and
' IsEmpty raise PropertyChanged. The byte arrays and point lists are plain slots that other code
' fills, for instance with lists built by WaveForms.UpdateLineSeriesFromValues from the bytes.
Imports System.ComponentModel

Imports OxyPlot

Public Class WaveForm
    Implements INotifyPropertyChanged

    Private _indexOnda As Integer
    Private _dateOnda As DateTime
    ''' <summary>
    ''' The getters return the stored array itself, so a caller that modifies it changes this
    ''' waveform's samples.
    ''' </summary>
    Private _ondaL1Points As Byte()
    Private _ondaL2Points As Byte()
    Private _ondaL3Points As Byte()
    ''' <summary>
    ''' Kept apart from the byte arrays: assigning new bytes does not rebuild these points, so
    ''' callers must update both.
    ''' </summary>
    Private _ondaL1DataPoints As List(Of DataPoint)
    Private _ondaL2DataPoints As List(Of DataPoint)
    Private _ondaL3DataPoints As List(Of DataPoint)

    ''' <summary>
    ''' Starts as True and changes only when a caller sets IsEmpty.
    ''' </summary>
    Private _isEmpty As Boolean = True

#Region "Public Properties"

    Public Property IndexOnda As Integer
        Get
            Return _indexOnda
        End Get
        Set(value As Integer)
            ' Only IndexOnda is announced, although NumWaveform reads the same field.
            _indexOnda = value
            RaisePropertyChanged("IndexOnda")
        End Set
    End Property

    Public Property DateOnda As DateTime
        Get
            Return _dateOnda
        End Get
        Set(value As DateTime)
            _dateOnda = value
            RaisePropertyChanged("DateOnda")
        End Set
    End Property

    ''' <summary>
    ''' Index 3 gives "3 - " followed by the short date and long time of the current culture.
    ''' Nothing is raised when IndexOnda or DateOnda change, so bound views must refresh this
    ''' themselves.
    ''' </summary>
    ''' <summary>The waveform's number on the device: the index it was created with.</summary>
    Public ReadOnly Property NumWaveform As Integer
        Get
            Return _indexOnda
        End Get
    End Property

    Public ReadOnly Property DescrizioneOnda As String
        Get
            Return $"{_indexOnda.ToString()} - {_dateOnda.ToString("G")}"
        End Get
    End Property

    Public Property OndaL1Points As Byte()
        Get
            Return _ondaL1Points
        End Get
        Set(value As Byte())
            ' No change notification is raised for the sample arrays or the point lists.
            _ondaL1Points = value
        End Set
    End Property

    Public Property OndaL2Points As Byte()
        Get
            Return _ondaL2Points
        End Get
        Set(value As Byte())
            _ondaL2Points = value
        End Set
    End Property

    Public Property OndaL3Points As Byte()
        Get
            Return _ondaL3Points
        End Get
        Set(value As Byte())
            _ondaL3Points = value
        End Set
    End Property

    Public Property OndaL1DataPoints As List(Of DataPoint)
        Get
            Return _ondaL1DataPoints
        End Get
        Set(value As List(Of DataPoint))
            _ondaL1DataPoints = value
        End Set
    End Property

    Public Property OndaL2DataPoints As List(Of DataPoint)
        Get
            Return _ondaL2DataPoints
        End Get
        Set(value As List(Of DataPoint))
            _ondaL2DataPoints = value
        End Set
    End Property

    Public Property OndaL3DataPoints As List(Of DataPoint)
        Get
            Return _ondaL3DataPoints
        End Get
        Set(value As List(Of DataPoint))
            _ondaL3DataPoints = value
        End Set
    End Property

    Public Property IsEmpty As Boolean
        Get
            Return _isEmpty
        End Get
        Set(value As Boolean)
            _isEmpty = value
            RaisePropertyChanged("IsEmpty")
        End Set
    End Property


#End Region

#Region "Constructors"

    ''' <summary>
    ''' Sets only the index. DateOnda stays at DateTime.MinValue, so DescrizioneOnda shows that date
    ''' until one is assigned, and the arrays and lists stay Nothing.
    ''' </summary>
    Public Sub New(indexOnda As Integer)
        Me._indexOnda = indexOnda
    End Sub

#End Region

#Region "INotifyPropertyChanged Properties and Methods"
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
#End Region

End Class
