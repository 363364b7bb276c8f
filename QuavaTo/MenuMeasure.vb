''' <summary>
''' Describes a menu measure entry with an identifier, a description, a Psw value and a page
''' identifier, all set by the constructor, and derives a 0 or 1 flag from the identifier.
''' </summary>
Public Class MenuMeasure

    ''' <summary>
    ''' The constructor always overwrites this -1 initial value.
    ''' </summary>
    Private _idMenuMeasure As Long = -1
    Private _description As String = String.Empty
    Private _psw As Integer
    Private _idMenuPagina As Integer = -1

    Public Property IdMenuMeasure As Long
        Get
            Return _idMenuMeasure
        End Get
        Set(value As Long)
            _idMenuMeasure = value
        End Set
    End Property

    Public Property Description As String
        Get
            Return _description
        End Get
        Set(value As String)
            _description = value
        End Set
    End Property

    Public Property Psw As Integer
        Get
            Return _psw
        End Get
        Set(value As Integer)
            _psw = value
        End Set
    End Property

    Public Property IdMenuPagina As Integer
        Get
            Return _idMenuPagina
        End Get
        Set(value As Integer)
            _idMenuPagina = value
        End Set
    End Property

    Public ReadOnly Property IsSynergyScenario As Integer
        Get
            ' The result is an Integer, not a Boolean: 999 or any negative identifier gives 0, and
            ' 1000 or more gives 1.
            If _idMenuMeasure < 1000 Then : Return 0
            Else : Return 1
            End If
        End Get
    End Property

    ''' <summary>
    ''' Omitting idMenuPagina passes -1, which matches the field's initial value.
    ''' </summary>
    Public Sub New(ByVal idMenuMeasure As Long, ByVal description As String, ByVal psw As Integer, Optional ByVal idMenuPagina As Integer = -1)
        Me.IdMenuMeasure = idMenuMeasure
        Me.Description = description
        Me.Psw = psw
        Me.IdMenuPagina = idMenuPagina
    End Sub

End Class
