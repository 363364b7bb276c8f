''' <summary>
''' Passes only its name and a localized title to BaseViewModel.
''' </summary>
Public Class ViewModelHome
    Inherits BaseViewModel

    Public Sub New()
        MyBase.New("ViewModelHome", Application.InteractionLayer.getResource("1069"))
    End Sub
End Class
