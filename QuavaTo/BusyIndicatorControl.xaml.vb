' A busy-indicator user control built by the designer that stores a message string, read and
' written through Message and initialized to an empty string.
Imports Common

Public Class BusyIndicatorControl

    Private _message As String = String.Empty
    Private _min As Integer = 0
    Private _max As Integer = 0
    Private _value As Integer = 0
    Private _isBusy As Boolean = False

    Public Property Message As String
        Get
            Return Me._message
        End Get
        Set(value As String)

            Me._message = value

        End Set
    End Property

    Public Sub New()

        ' Chiamata richiesta da progettazione.
        InitializeComponent()

    End Sub


End Class
