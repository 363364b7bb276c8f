''' <summary>
''' Holds one settings record: an id and a description fixed at construction, and a value kept
''' either as a nullable Long or as text, of which only the two values can change later. ToString
''' puts the four fields on separate labelled lines and shows a Nothing ValoreInt as empty text.
''' </summary>
Public Class Setting
    Private _idImpostazione As Long = 0
    Private _descrizione As String = ""
    Private _valoreInt As Long? = Nothing
    Private _valoreString As String = ""

    Public ReadOnly Property IdImpostazione As Long
        Get
            Return _idImpostazione
        End Get
    End Property

    Public ReadOnly Property Descrizione As String
        Get
            Return _descrizione
        End Get
    End Property

    Public Property ValoreInt As Long?
        Get
            Return _valoreInt
        End Get
        Set(value As Long?)
            _valoreInt = value
        End Set
    End Property

    Public Property ValoreString As String
        Get
            Return _valoreString
        End Get
        Set(value As String)
            _valoreString = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the arguments as given, so a Nothing description or text value replaces the
    ''' empty-string defaults.
    ''' </summary>
    Public Sub New(idImpostazione As Long, descrizione As String, valoreInt As Long?, valoreString As String)
        _idImpostazione = idImpostazione
        _descrizione = descrizione
        _valoreInt = valoreInt
        _valoreString = valoreString
    End Sub

    Public Overrides Function ToString() As String
        Return String.Format("ID: {0}{1}Descrizione: {2}{1}Valore Int: {3}{1}Valore Str: {4}",
                             _idImpostazione, Environment.NewLine, _descrizione, _valoreInt, _valoreString)
    End Function
End Class
