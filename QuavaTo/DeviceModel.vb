''' <summary>
''' Holds one device model record: a required Long id, optional nullable codes, and a family name
''' and code string, all set through either constructor and writable afterwards.
''' </summary>
Public Class DeviceModel

    Public Property IdModello As Long
    Public Property CCPosPayload As Long? = Nothing
    Public Property FCPosPayload As Long? = Nothing
    Public Property CustomerCode As Long? = Nothing
    Public Property FamilyCode As Long? = Nothing
    Public Property FamilyName As String = Nothing
    Public Property Codice As String = Nothing

    ''' <summary>
    ''' Leaves Codice at its Nothing default; the other overload is the same but also sets Codice.
    ''' </summary>
    Public Sub New(idModello As Long, CCPosPayload As Long?, FCPosPayload As Long?, customerCode As Long?, familyCode As Long?, familyName As String)
        MyBase.New()

        ' VB names ignore case, so each parameter hides its property; Me. makes the left side the
        ' property.
        Me.IdModello = idModello
        Me.CCPosPayload = CCPosPayload
        Me.FCPosPayload = FCPosPayload
        Me.CustomerCode = customerCode
        Me.FamilyCode = familyCode
        Me.FamilyName = familyName

    End Sub
    Public Sub New(idModello As Long, CCPosPayload As Long?, FCPosPayload As Long?, customerCode As Long?, familyCode As Long?, familyName As String, codice As String)
        MyBase.New()

        Me.IdModello = idModello
        Me.CCPosPayload = CCPosPayload
        Me.FCPosPayload = FCPosPayload
        Me.CustomerCode = customerCode
        Me.FamilyCode = familyCode
        Me.FamilyName = familyName
        Me.Codice = codice

    End Sub
End Class
