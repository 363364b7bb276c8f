''' <summary>
''' Exception for a lost connection; its message is always "Disconnected".
''' </summary>
Public Class DisconnectedException
    Inherits Exception


    Public Sub New()
        MyBase.New("Disconnected")
    End Sub


End Class
