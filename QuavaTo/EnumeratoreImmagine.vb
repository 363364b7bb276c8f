''' <summary>
''' Pairs an IdIndicatore and Value with an ImageUrl; both constructors set DescrizioneCustom to an
''' empty string rather than leaving it Nothing.
''' </summary>
Public Class EnumeratoreImmagine
    Public Property IdIndicatore As Integer

    Public Property Value As Integer

    Public Property ImageUrl As String

    Public Property DescrizioneCustom As String

    Sub New()
        Me.DescrizioneCustom = ""
    End Sub

    Sub New(idInd As Integer, val As Integer, imgUrl As String)
        Me.DescrizioneCustom = ""
        Me.IdIndicatore = idInd
        Me.Value = val
        Me.ImageUrl = imgUrl
    End Sub
End Class
