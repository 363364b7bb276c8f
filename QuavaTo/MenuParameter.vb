Imports System.Collections.ObjectModel

''' <summary>
''' A parameter menu (MenuParametro) or one of its submenus (MenuParametroSottomenu). The id is the
''' menu code, which keys the parameters read for it.
''' </summary>
Public Class MenuParameter

    Public Property IdMenuParameter As String
    Public Property Description As String
    Public Property Gruppo As Long?
    Public Property SubMenus As ObservableCollection(Of MenuParameter)
    Public Property IsSelected As Boolean
    Public Property IsMenuExpanded As Boolean

    Public ReadOnly Property NotHasSubMenus As Boolean
        Get
            Return SubMenus Is Nothing OrElse SubMenus.Count = 0
        End Get
    End Property

    Public Sub New(ByVal idMenuParameter As String, ByVal description As String, ByVal gruppo As Long?)
        Me.IdMenuParameter = idMenuParameter
        Me.Description = description
        Me.Gruppo = gruppo
    End Sub

End Class
