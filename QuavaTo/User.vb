' Holds a user's name, password, email, culture, authentication level and login state for binding.
' Username, IsAuthenticated and AuthenticationLevel raise PropertyChanged when set, while
' Password, Email and Culture are auto-properties that raise nothing. IsAuthenticatedImage derives
' an image path from the login flag, which is why the IsAuthenticated setter also announces it.
Imports System.ComponentModel

Public Class User
    Implements INotifyPropertyChanged

    Private _userName As String = ""
    Private _isAuthenticated As Boolean = False
    Private _authenticationLevel As String = String.Empty

#Region "Properties"

    Public Property Username As String
        Get
            Return _userName
        End Get
        Set(value As String)
            _userName = value
            RaisePropertyChanged("Username")
        End Set
    End Property

    Public Property Password As String

    Public Property Email As String

    Public Property Culture As String

    Public Property IsAuthenticated As Boolean
        Get
            Return _isAuthenticated
        End Get
        Set(value As Boolean)
            _isAuthenticated = value
            RaisePropertyChanged("IsAuthenticated")
            ' The computed path has no setter of its own, so without this a bound image would keep
            ' showing the previous login state.
            RaisePropertyChanged("IsAuthenticatedImage")
        End Set
    End Property

    Public Property AuthenticationLevel As String
        Get
            Return _authenticationLevel
        End Get
        Set(value As String)
            _authenticationLevel = value
            RaisePropertyChanged("AuthenticationLevel")
        End Set
    End Property

#End Region

#Region "Computed Properties"
    Public ReadOnly Property IsAuthenticatedImage As String
        Get
            If _isAuthenticated Then
                ' The path sits under the application base directory: Images\1.png when
                ' authenticated, Images\0.png otherwise.
                Return $"{AppDomain.CurrentDomain.BaseDirectory}Images\1.png"
            Else
                Return $"{AppDomain.CurrentDomain.BaseDirectory}Images\0.png"
            End If
        End Get
    End Property

#End Region

#Region "Constructors"
    ''' <summary>
    ''' Default constructor
    ''' </summary>
    Public Sub New()
        ' Writes fields directly, so no PropertyChanged is raised, and AuthenticationLevel keeps
        ' its empty default.
        _userName = String.Empty
        Password = String.Empty
        Email = Constants.DefaultEmail
        Culture = "en"
        _isAuthenticated = False
    End Sub

    ''' <summary>
    ''' Constructor with name
    ''' </summary>
    ''' <param name="username">Name of the user</param>
    ''' <param name="password">Password of the user</param>
    ''' <param name="email">Email of the user</param>
    ''' <param name="culture">Culture of the user</param>
    Public Sub New(username As String, password As String, email As String, culture As String)
        ' Goes through the setters, so events are raised, but no handler can be attached yet while
        ' the object is being built. AuthenticationLevel stays empty here as well.
        Me.Username = username
        Me.Password = password
        Me.Email = email
        Me.Culture = culture
        Me.IsAuthenticated = False
    End Sub
#End Region

#Region "INotifyPropertyChanged Properties and Methods"
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
#End Region

End Class
