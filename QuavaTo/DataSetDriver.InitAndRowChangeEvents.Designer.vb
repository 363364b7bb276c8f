Option Strict Off
Option Explicit On

Partial Public Class DataSetDriver

    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableDRVEXPR_Modello = CType(MyBase.Tables("DRVEXPR_Modello"),DRVEXPR_ModelloDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_Modello) Is Nothing) Then
                Me.tableDRVEXPR_Modello.InitVars
            End If
        End If
        Me.tableDRVEXPR_Comando = CType(MyBase.Tables("DRVEXPR_Comando"),DRVEXPR_ComandoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_Comando) Is Nothing) Then
                Me.tableDRVEXPR_Comando.InitVars
            End If
        End If
        Me.tableDRVEXPR_Dizionario2 = CType(MyBase.Tables("DRVEXPR_Dizionario2"),DRVEXPR_Dizionario2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_Dizionario2) Is Nothing) Then
                Me.tableDRVEXPR_Dizionario2.InitVars
            End If
        End If
        Me.tableDRVEXPR_Elenco = CType(MyBase.Tables("DRVEXPR_Elenco"),DRVEXPR_ElencoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_Elenco) Is Nothing) Then
                Me.tableDRVEXPR_Elenco.InitVars
            End If
        End If
        Me.tableDRVEXPR_MenuMisura = CType(MyBase.Tables("DRVEXPR_MenuMisura"),DRVEXPR_MenuMisuraDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_MenuMisura) Is Nothing) Then
                Me.tableDRVEXPR_MenuMisura.InitVars
            End If
        End If
        Me.tableDRVEXPR_MenuParametro = CType(MyBase.Tables("DRVEXPR_MenuParametro"),DRVEXPR_MenuParametroDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_MenuParametro) Is Nothing) Then
                Me.tableDRVEXPR_MenuParametro.InitVars
            End If
        End If
        Me.tableDRVEXPR_MenuParametroCkb = CType(MyBase.Tables("DRVEXPR_MenuParametroCkb"),DRVEXPR_MenuParametroCkbDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_MenuParametroCkb) Is Nothing) Then
                Me.tableDRVEXPR_MenuParametroCkb.InitVars
            End If
        End If
        Me.tableDRVEXPR_MenuParametroSottomenu = CType(MyBase.Tables("DRVEXPR_MenuParametroSottomenu"),DRVEXPR_MenuParametroSottomenuDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_MenuParametroSottomenu) Is Nothing) Then
                Me.tableDRVEXPR_MenuParametroSottomenu.InitVars
            End If
        End If
        Me.tableDRVEXPR_Misura = CType(MyBase.Tables("DRVEXPR_Misura"),DRVEXPR_MisuraDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_Misura) Is Nothing) Then
                Me.tableDRVEXPR_Misura.InitVars
            End If
        End If
        Me.tableDRVEXPR_MisuraEnumeratore = CType(MyBase.Tables("DRVEXPR_MisuraEnumeratore"),DRVEXPR_MisuraEnumeratoreDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_MisuraEnumeratore) Is Nothing) Then
                Me.tableDRVEXPR_MisuraEnumeratore.InitVars
            End If
        End If
        Me.tableDRVEXPR_ModelloMisuraOffline = CType(MyBase.Tables("DRVEXPR_ModelloMisuraOffline"),DRVEXPR_ModelloMisuraOfflineDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_ModelloMisuraOffline) Is Nothing) Then
                Me.tableDRVEXPR_ModelloMisuraOffline.InitVars
            End If
        End If
        Me.tableDRVEXPR_Parametro = CType(MyBase.Tables("DRVEXPR_Parametro"),DRVEXPR_ParametroDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_Parametro) Is Nothing) Then
                Me.tableDRVEXPR_Parametro.InitVars
            End If
        End If
        Me.tableDRVEXPR_ParametroEnumeratore = CType(MyBase.Tables("DRVEXPR_ParametroEnumeratore"),DRVEXPR_ParametroEnumeratoreDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_ParametroEnumeratore) Is Nothing) Then
                Me.tableDRVEXPR_ParametroEnumeratore.InitVars
            End If
        End If
        Me.tableDRVEXPR_TabellaConfigurazione = CType(MyBase.Tables("DRVEXPR_TabellaConfigurazione"),DRVEXPR_TabellaConfigurazioneDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_TabellaConfigurazione) Is Nothing) Then
                Me.tableDRVEXPR_TabellaConfigurazione.InitVars
            End If
        End If
        Me.tableDRVEXPR_PaginaIndicatore = CType(MyBase.Tables("DRVEXPR_PaginaIndicatore"),DRVEXPR_PaginaIndicatoreDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_PaginaIndicatore) Is Nothing) Then
                Me.tableDRVEXPR_PaginaIndicatore.InitVars
            End If
        End If
        Me.tableDRVEXPR_EnumeratoreImmagine = CType(MyBase.Tables("DRVEXPR_EnumeratoreImmagine"),DRVEXPR_EnumeratoreImmagineDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDRVEXPR_EnumeratoreImmagine) Is Nothing) Then
                Me.tableDRVEXPR_EnumeratoreImmagine.InitVars
            End If
        End If
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "DataSetDriver"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSetDriver.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableDRVEXPR_Modello = New DRVEXPR_ModelloDataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_Modello)
        Me.tableDRVEXPR_Comando = New DRVEXPR_ComandoDataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_Comando)
        Me.tableDRVEXPR_Dizionario2 = New DRVEXPR_Dizionario2DataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_Dizionario2)
        Me.tableDRVEXPR_Elenco = New DRVEXPR_ElencoDataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_Elenco)
        Me.tableDRVEXPR_MenuMisura = New DRVEXPR_MenuMisuraDataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_MenuMisura)
        Me.tableDRVEXPR_MenuParametro = New DRVEXPR_MenuParametroDataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_MenuParametro)
        Me.tableDRVEXPR_MenuParametroCkb = New DRVEXPR_MenuParametroCkbDataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_MenuParametroCkb)
        Me.tableDRVEXPR_MenuParametroSottomenu = New DRVEXPR_MenuParametroSottomenuDataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_MenuParametroSottomenu)
        Me.tableDRVEXPR_Misura = New DRVEXPR_MisuraDataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_Misura)
        Me.tableDRVEXPR_MisuraEnumeratore = New DRVEXPR_MisuraEnumeratoreDataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_MisuraEnumeratore)
        Me.tableDRVEXPR_ModelloMisuraOffline = New DRVEXPR_ModelloMisuraOfflineDataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_ModelloMisuraOffline)
        Me.tableDRVEXPR_Parametro = New DRVEXPR_ParametroDataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_Parametro)
        Me.tableDRVEXPR_ParametroEnumeratore = New DRVEXPR_ParametroEnumeratoreDataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_ParametroEnumeratore)
        Me.tableDRVEXPR_TabellaConfigurazione = New DRVEXPR_TabellaConfigurazioneDataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_TabellaConfigurazione)
        Me.tableDRVEXPR_PaginaIndicatore = New DRVEXPR_PaginaIndicatoreDataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_PaginaIndicatore)
        Me.tableDRVEXPR_EnumeratoreImmagine = New DRVEXPR_EnumeratoreImmagineDataTable()
        MyBase.Tables.Add(Me.tableDRVEXPR_EnumeratoreImmagine)
    End Sub

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub

    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DataSetDriver = New DataSetDriver()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function

    Public Delegate Sub DRVEXPR_ModelloRowChangeEventHandler(ByVal sender As Object, ByVal e As DRVEXPR_ModelloRowChangeEvent)

    Public Delegate Sub DRVEXPR_ComandoRowChangeEventHandler(ByVal sender As Object, ByVal e As DRVEXPR_ComandoRowChangeEvent)

    Public Delegate Sub DRVEXPR_Dizionario2RowChangeEventHandler(ByVal sender As Object, ByVal e As DRVEXPR_Dizionario2RowChangeEvent)

    Public Delegate Sub DRVEXPR_ElencoRowChangeEventHandler(ByVal sender As Object, ByVal e As DRVEXPR_ElencoRowChangeEvent)

    Public Delegate Sub DRVEXPR_MenuMisuraRowChangeEventHandler(ByVal sender As Object, ByVal e As DRVEXPR_MenuMisuraRowChangeEvent)

    Public Delegate Sub DRVEXPR_MenuParametroRowChangeEventHandler(ByVal sender As Object, ByVal e As DRVEXPR_MenuParametroRowChangeEvent)

    Public Delegate Sub DRVEXPR_MenuParametroCkbRowChangeEventHandler(ByVal sender As Object, ByVal e As DRVEXPR_MenuParametroCkbRowChangeEvent)

    Public Delegate Sub DRVEXPR_MisuraRowChangeEventHandler(ByVal sender As Object, ByVal e As DRVEXPR_MisuraRowChangeEvent)

    Public Delegate Sub DRVEXPR_ParametroRowChangeEventHandler(ByVal sender As Object, ByVal e As DRVEXPR_ParametroRowChangeEvent)

    Public Delegate Sub DRVEXPR_ParametroEnumeratoreRowChangeEventHandler(ByVal sender As Object, ByVal e As DRVEXPR_ParametroEnumeratoreRowChangeEvent)

    Public Delegate Sub DRVEXPR_TabellaConfigurazioneRowChangeEventHandler(ByVal sender As Object, ByVal e As DRVEXPR_TabellaConfigurazioneRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class DRVEXPR_ModelloRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As DRVEXPR_ModelloRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As DRVEXPR_ModelloRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DRVEXPR_ModelloRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class DRVEXPR_ComandoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As DRVEXPR_ComandoRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As DRVEXPR_ComandoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DRVEXPR_ComandoRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class DRVEXPR_Dizionario2RowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As DRVEXPR_Dizionario2Row

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As DRVEXPR_Dizionario2Row, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DRVEXPR_Dizionario2Row
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class DRVEXPR_ElencoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As DRVEXPR_ElencoRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As DRVEXPR_ElencoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DRVEXPR_ElencoRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class DRVEXPR_MenuMisuraRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As DRVEXPR_MenuMisuraRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As DRVEXPR_MenuMisuraRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DRVEXPR_MenuMisuraRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class DRVEXPR_MenuParametroRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As DRVEXPR_MenuParametroRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As DRVEXPR_MenuParametroRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DRVEXPR_MenuParametroRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class DRVEXPR_MenuParametroCkbRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As DRVEXPR_MenuParametroCkbRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As DRVEXPR_MenuParametroCkbRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DRVEXPR_MenuParametroCkbRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class DRVEXPR_MisuraRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As DRVEXPR_MisuraRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As DRVEXPR_MisuraRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DRVEXPR_MisuraRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class DRVEXPR_ParametroRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As DRVEXPR_ParametroRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As DRVEXPR_ParametroRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DRVEXPR_ParametroRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class DRVEXPR_ParametroEnumeratoreRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As DRVEXPR_ParametroEnumeratoreRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As DRVEXPR_ParametroEnumeratoreRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DRVEXPR_ParametroEnumeratoreRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class DRVEXPR_TabellaConfigurazioneRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As DRVEXPR_TabellaConfigurazioneRow

        Private eventAction As Global.System.Data.DataRowAction

        Public Sub New(ByVal row As DRVEXPR_TabellaConfigurazioneRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DRVEXPR_TabellaConfigurazioneRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

End Class
