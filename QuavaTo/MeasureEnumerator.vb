''' <summary>
''' Holds one option of an enumerated measure as an identifier, a numeric value and a description.
''' All three are set together by the constructor and can be changed afterwards through the
''' properties, which read and write their backing fields with no checks.
''' </summary>
Public Class MeasureEnumerator
    Private _IdMisuraEnumeratore As Long
    Private _Valore As Long
    Private _Descrizione As String

    Public Property IdMisuraEnumeratore As Long
        Get
            Return _IdMisuraEnumeratore
        End Get
        Set(value As Long)
            _IdMisuraEnumeratore = value
        End Set
    End Property

    Public Property Valore As Long
        Get
            Return _Valore
        End Get
        Set(value As Long)
            _Valore = value
        End Set
    End Property

    Public Property Descrizione As String
        Get
            Return _Descrizione
        End Get
        Set(value As String)
            _Descrizione = value
        End Set
    End Property

    ''' <summary>
    ''' Assigns through the properties rather than the fields, so the constructor and later writes
    ''' go through the same setters.
    ''' </summary>
    Public Sub New(ByVal idMisuraEnumeratore As Long, ByVal valore As Long, ByVal descrizione As String)
        Me.IdMisuraEnumeratore = idMisuraEnumeratore
        Me.Valore = valore
        Me.Descrizione = descrizione
    End Sub

End Class
