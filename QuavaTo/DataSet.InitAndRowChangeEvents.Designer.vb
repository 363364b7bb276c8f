Option Strict Off
Option Explicit On

Partial Public Class DataSet

    Private Sub InitClass()
        Me.DataSetName = "DataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableCanale_CRUD = New Canale_CRUDDataTable()
        MyBase.Tables.Add(Me.tableCanale_CRUD)
        Me.tableUtente_CRUD = New Utente_CRUDDataTable()
        MyBase.Tables.Add(Me.tableUtente_CRUD)
        Me.tableDispositivo_CRUD = New Dispositivo_CRUDDataTable()
        MyBase.Tables.Add(Me.tableDispositivo_CRUD)
        Me.tableGrafico_CRUD = New Grafico_CRUDDataTable()
        MyBase.Tables.Add(Me.tableGrafico_CRUD)
        Me.tableGraficoMisura_CRUD = New GraficoMisura_CRUDDataTable()
        MyBase.Tables.Add(Me.tableGraficoMisura_CRUD)
        Me.tableMenuParametro = New MenuParametroDataTable()
        MyBase.Tables.Add(Me.tableMenuParametro)
        Me.tableModello = New ModelloDataTable()
        MyBase.Tables.Add(Me.tableModello)
        Me.tableTabellaConfigurazione = New TabellaConfigurazioneDataTable()
        MyBase.Tables.Add(Me.tableTabellaConfigurazione)
        Me.tableComando = New ComandoDataTable()
        MyBase.Tables.Add(Me.tableComando)
        Me.tableDizionario2 = New Dizionario2DataTable()
        MyBase.Tables.Add(Me.tableDizionario2)
        Me.tableElenco = New ElencoDataTable()
        MyBase.Tables.Add(Me.tableElenco)
        Me.tableMenuMisura = New MenuMisuraDataTable()
        MyBase.Tables.Add(Me.tableMenuMisura)
        Me.tableMenuParametroCkb = New MenuParametroCkbDataTable()
        MyBase.Tables.Add(Me.tableMenuParametroCkb)
        Me.tableMenuParametroSottomenu = New MenuParametroSottomenuDataTable()
        MyBase.Tables.Add(Me.tableMenuParametroSottomenu)
        Me.tableMisura = New MisuraDataTable()
        MyBase.Tables.Add(Me.tableMisura)
        Me.tableMisuraEnumeratore = New MisuraEnumeratoreDataTable()
        MyBase.Tables.Add(Me.tableMisuraEnumeratore)
        Me.tableModelloMisuraOffline = New ModelloMisuraOfflineDataTable()
        MyBase.Tables.Add(Me.tableModelloMisuraOffline)
        Me.tableParametro = New ParametroDataTable()
        MyBase.Tables.Add(Me.tableParametro)
        Me.tableParametroEnumeratore = New ParametroEnumeratoreDataTable()
        MyBase.Tables.Add(Me.tableParametroEnumeratore)
        Me.tableImpostazioni = New ImpostazioniDataTable()
        MyBase.Tables.Add(Me.tableImpostazioni)
        Me.tableDispositivoFileProgetti = New DispositivoFileProgettiDataTable()
        MyBase.Tables.Add(Me.tableDispositivoFileProgetti)
        Me.tablePaginaIndicatore = New PaginaIndicatoreDataTable()
        MyBase.Tables.Add(Me.tablePaginaIndicatore)
        Me.tableEnumeratoreImmagine = New EnumeratoreImmagineDataTable()
        MyBase.Tables.Add(Me.tableEnumeratoreImmagine)
    End Sub

    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableCanale_CRUD = CType(MyBase.Tables("Canale_CRUD"),Canale_CRUDDataTable)
        If initTable AndAlso (Not (Me.tableCanale_CRUD) Is Nothing) Then Me.tableCanale_CRUD.InitVars
        Me.tableUtente_CRUD = CType(MyBase.Tables("Utente_CRUD"),Utente_CRUDDataTable)
        If initTable AndAlso (Not (Me.tableUtente_CRUD) Is Nothing) Then Me.tableUtente_CRUD.InitVars
        Me.tableDispositivo_CRUD = CType(MyBase.Tables("Dispositivo_CRUD"),Dispositivo_CRUDDataTable)
        If initTable AndAlso (Not (Me.tableDispositivo_CRUD) Is Nothing) Then Me.tableDispositivo_CRUD.InitVars
        Me.tableGrafico_CRUD = CType(MyBase.Tables("Grafico_CRUD"),Grafico_CRUDDataTable)
        If initTable AndAlso (Not (Me.tableGrafico_CRUD) Is Nothing) Then Me.tableGrafico_CRUD.InitVars
        Me.tableGraficoMisura_CRUD = CType(MyBase.Tables("GraficoMisura_CRUD"),GraficoMisura_CRUDDataTable)
        If initTable AndAlso (Not (Me.tableGraficoMisura_CRUD) Is Nothing) Then Me.tableGraficoMisura_CRUD.InitVars
        Me.tableMenuParametro = CType(MyBase.Tables("MenuParametro"),MenuParametroDataTable)
        If initTable AndAlso (Not (Me.tableMenuParametro) Is Nothing) Then Me.tableMenuParametro.InitVars
        Me.tableModello = CType(MyBase.Tables("Modello"),ModelloDataTable)
        If initTable AndAlso (Not (Me.tableModello) Is Nothing) Then Me.tableModello.InitVars
        Me.tableTabellaConfigurazione = CType(MyBase.Tables("TabellaConfigurazione"),TabellaConfigurazioneDataTable)
        If initTable AndAlso (Not (Me.tableTabellaConfigurazione) Is Nothing) Then Me.tableTabellaConfigurazione.InitVars
        Me.tableComando = CType(MyBase.Tables("Comando"),ComandoDataTable)
        If initTable AndAlso (Not (Me.tableComando) Is Nothing) Then Me.tableComando.InitVars
        Me.tableDizionario2 = CType(MyBase.Tables("Dizionario2"),Dizionario2DataTable)
        If initTable AndAlso (Not (Me.tableDizionario2) Is Nothing) Then Me.tableDizionario2.InitVars
        Me.tableElenco = CType(MyBase.Tables("Elenco"),ElencoDataTable)
        If initTable AndAlso (Not (Me.tableElenco) Is Nothing) Then Me.tableElenco.InitVars
        Me.tableMenuMisura = CType(MyBase.Tables("MenuMisura"),MenuMisuraDataTable)
        If initTable AndAlso (Not (Me.tableMenuMisura) Is Nothing) Then Me.tableMenuMisura.InitVars
        Me.tableMenuParametroCkb = CType(MyBase.Tables("MenuParametroCkb"),MenuParametroCkbDataTable)
        If initTable AndAlso (Not (Me.tableMenuParametroCkb) Is Nothing) Then Me.tableMenuParametroCkb.InitVars
        Me.tableMenuParametroSottomenu = CType(MyBase.Tables("MenuParametroSottomenu"),MenuParametroSottomenuDataTable)
        If initTable AndAlso (Not (Me.tableMenuParametroSottomenu) Is Nothing) Then Me.tableMenuParametroSottomenu.InitVars
        Me.tableMisura = CType(MyBase.Tables("Misura"),MisuraDataTable)
        If initTable AndAlso (Not (Me.tableMisura) Is Nothing) Then Me.tableMisura.InitVars
        Me.tableMisuraEnumeratore = CType(MyBase.Tables("MisuraEnumeratore"),MisuraEnumeratoreDataTable)
        If initTable AndAlso (Not (Me.tableMisuraEnumeratore) Is Nothing) Then Me.tableMisuraEnumeratore.InitVars
        Me.tableModelloMisuraOffline = CType(MyBase.Tables("ModelloMisuraOffline"),ModelloMisuraOfflineDataTable)
        If initTable AndAlso (Not (Me.tableModelloMisuraOffline) Is Nothing) Then Me.tableModelloMisuraOffline.InitVars
        Me.tableParametro = CType(MyBase.Tables("Parametro"),ParametroDataTable)
        If initTable AndAlso (Not (Me.tableParametro) Is Nothing) Then Me.tableParametro.InitVars
        Me.tableParametroEnumeratore = CType(MyBase.Tables("ParametroEnumeratore"),ParametroEnumeratoreDataTable)
        If initTable AndAlso (Not (Me.tableParametroEnumeratore) Is Nothing) Then Me.tableParametroEnumeratore.InitVars
        Me.tableImpostazioni = CType(MyBase.Tables("Impostazioni"),ImpostazioniDataTable)
        If initTable AndAlso (Not (Me.tableImpostazioni) Is Nothing) Then Me.tableImpostazioni.InitVars
        Me.tableDispositivoFileProgetti = CType(MyBase.Tables("DispositivoFileProgetti"),DispositivoFileProgettiDataTable)
        If initTable AndAlso (Not (Me.tableDispositivoFileProgetti) Is Nothing) Then Me.tableDispositivoFileProgetti.InitVars
        Me.tablePaginaIndicatore = CType(MyBase.Tables("PaginaIndicatore"),PaginaIndicatoreDataTable)
        If initTable AndAlso (Not (Me.tablePaginaIndicatore) Is Nothing) Then Me.tablePaginaIndicatore.InitVars
        Me.tableEnumeratoreImmagine = CType(MyBase.Tables("EnumeratoreImmagine"),EnumeratoreImmagineDataTable)
        If initTable AndAlso (Not (Me.tableEnumeratoreImmagine) Is Nothing) Then Me.tableEnumeratoreImmagine.InitVars
    End Sub

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub

    Public Delegate Sub Canale_CRUDRowChangeEventHandler(ByVal sender As Object, ByVal e As Canale_CRUDRowChangeEvent)

    Public Class Canale_CRUDRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As Canale_CRUDRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As Canale_CRUDRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub Utente_CRUDRowChangeEventHandler(ByVal sender As Object, ByVal e As Utente_CRUDRowChangeEvent)

    Public Class Utente_CRUDRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As Utente_CRUDRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As Utente_CRUDRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub Dispositivo_CRUDRowChangeEventHandler(ByVal sender As Object, ByVal e As Dispositivo_CRUDRowChangeEvent)

    Public Class Dispositivo_CRUDRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As Dispositivo_CRUDRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As Dispositivo_CRUDRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub Grafico_CRUDRowChangeEventHandler(ByVal sender As Object, ByVal e As Grafico_CRUDRowChangeEvent)

    Public Class Grafico_CRUDRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As Grafico_CRUDRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As Grafico_CRUDRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub GraficoMisura_CRUDRowChangeEventHandler(ByVal sender As Object, ByVal e As GraficoMisura_CRUDRowChangeEvent)

    Public Class GraficoMisura_CRUDRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As GraficoMisura_CRUDRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As GraficoMisura_CRUDRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub MenuParametroRowChangeEventHandler(ByVal sender As Object, ByVal e As MenuParametroRowChangeEvent)

    Public Class MenuParametroRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As MenuParametroRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As MenuParametroRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub ModelloRowChangeEventHandler(ByVal sender As Object, ByVal e As ModelloRowChangeEvent)

    Public Class ModelloRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As ModelloRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As ModelloRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub TabellaConfigurazioneRowChangeEventHandler(ByVal sender As Object, ByVal e As TabellaConfigurazioneRowChangeEvent)

    Public Class TabellaConfigurazioneRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As TabellaConfigurazioneRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As TabellaConfigurazioneRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub ComandoRowChangeEventHandler(ByVal sender As Object, ByVal e As ComandoRowChangeEvent)

    Public Class ComandoRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As ComandoRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As ComandoRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub Dizionario2RowChangeEventHandler(ByVal sender As Object, ByVal e As Dizionario2RowChangeEvent)

    Public Class Dizionario2RowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As Dizionario2Row, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As Dizionario2Row
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub ElencoRowChangeEventHandler(ByVal sender As Object, ByVal e As ElencoRowChangeEvent)

    Public Class ElencoRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As ElencoRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As ElencoRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub MenuMisuraRowChangeEventHandler(ByVal sender As Object, ByVal e As MenuMisuraRowChangeEvent)

    Public Class MenuMisuraRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As MenuMisuraRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As MenuMisuraRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub MenuParametroCkbRowChangeEventHandler(ByVal sender As Object, ByVal e As MenuParametroCkbRowChangeEvent)

    Public Class MenuParametroCkbRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As MenuParametroCkbRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As MenuParametroCkbRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub MenuParametroSottomenuRowChangeEventHandler(ByVal sender As Object, ByVal e As MenuParametroSottomenuRowChangeEvent)

    Public Class MenuParametroSottomenuRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As MenuParametroSottomenuRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As MenuParametroSottomenuRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub MisuraRowChangeEventHandler(ByVal sender As Object, ByVal e As MisuraRowChangeEvent)

    Public Class MisuraRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As MisuraRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As MisuraRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub MisuraEnumeratoreRowChangeEventHandler(ByVal sender As Object, ByVal e As MisuraEnumeratoreRowChangeEvent)

    Public Class MisuraEnumeratoreRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As MisuraEnumeratoreRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As MisuraEnumeratoreRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub ModelloMisuraOfflineRowChangeEventHandler(ByVal sender As Object, ByVal e As ModelloMisuraOfflineRowChangeEvent)

    Public Class ModelloMisuraOfflineRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As ModelloMisuraOfflineRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As ModelloMisuraOfflineRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub ParametroRowChangeEventHandler(ByVal sender As Object, ByVal e As ParametroRowChangeEvent)

    Public Class ParametroRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As ParametroRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As ParametroRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub ParametroEnumeratoreRowChangeEventHandler(ByVal sender As Object, ByVal e As ParametroEnumeratoreRowChangeEvent)

    Public Class ParametroEnumeratoreRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As ParametroEnumeratoreRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As ParametroEnumeratoreRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub ImpostazioniRowChangeEventHandler(ByVal sender As Object, ByVal e As ImpostazioniRowChangeEvent)

    Public Class ImpostazioniRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As ImpostazioniRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As ImpostazioniRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub DispositivoFileProgettiRowChangeEventHandler(ByVal sender As Object, ByVal e As DispositivoFileProgettiRowChangeEvent)

    Public Class DispositivoFileProgettiRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As DispositivoFileProgettiRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As DispositivoFileProgettiRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub PaginaIndicatoreRowChangeEventHandler(ByVal sender As Object, ByVal e As PaginaIndicatoreRowChangeEvent)

    Public Class PaginaIndicatoreRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As PaginaIndicatoreRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As PaginaIndicatoreRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

    Public Delegate Sub EnumeratoreImmagineRowChangeEventHandler(ByVal sender As Object, ByVal e As EnumeratoreImmagineRowChangeEvent)

    Public Class EnumeratoreImmagineRowChangeEvent
        Inherits Global.System.EventArgs

        Public Sub New(ByVal row As EnumeratoreImmagineRow, ByVal action As Global.System.Data.DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row As EnumeratoreImmagineRow
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
    End Class

End Class
