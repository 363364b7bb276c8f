Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DataSet
    Inherits Global.System.Data.DataSet
    
    Private tableCanale_CRUD As Canale_CRUDDataTable
    
    Private tableUtente_CRUD As Utente_CRUDDataTable
    
    Private tableDispositivo_CRUD As Dispositivo_CRUDDataTable
    
    Private tableGrafico_CRUD As Grafico_CRUDDataTable
    
    Private tableGraficoMisura_CRUD As GraficoMisura_CRUDDataTable
    
    Private tableMenuParametro As MenuParametroDataTable
    
    Private tableModello As ModelloDataTable
    
    Private tableTabellaConfigurazione As TabellaConfigurazioneDataTable
    
    Private tableComando As ComandoDataTable
    
    Private tableDizionario2 As Dizionario2DataTable
    
    Private tableElenco As ElencoDataTable
    
    Private tableMenuMisura As MenuMisuraDataTable
    
    Private tableMenuParametroCkb As MenuParametroCkbDataTable
    
    Private tableMenuParametroSottomenu As MenuParametroSottomenuDataTable
    
    Private tableMisura As MisuraDataTable
    
    Private tableMisuraEnumeratore As MisuraEnumeratoreDataTable
    
    Private tableModelloMisuraOffline As ModelloMisuraOfflineDataTable
    
    Private tableParametro As ParametroDataTable
    
    Private tableParametroEnumeratore As ParametroEnumeratoreDataTable
    
    Private tableImpostazioni As ImpostazioniDataTable
    
    Private tableDispositivoFileProgetti As DispositivoFileProgettiDataTable
    
    Private tablePaginaIndicatore As PaginaIndicatoreDataTable
    
    Private tableEnumeratoreImmagine As EnumeratoreImmagineDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Canale_CRUD")) Is Nothing) Then
                MyBase.Tables.Add(New Canale_CRUDDataTable(ds.Tables("Canale_CRUD")))
            End If
            If (Not (ds.Tables("Utente_CRUD")) Is Nothing) Then
                MyBase.Tables.Add(New Utente_CRUDDataTable(ds.Tables("Utente_CRUD")))
            End If
            If (Not (ds.Tables("Dispositivo_CRUD")) Is Nothing) Then
                MyBase.Tables.Add(New Dispositivo_CRUDDataTable(ds.Tables("Dispositivo_CRUD")))
            End If
            If (Not (ds.Tables("Grafico_CRUD")) Is Nothing) Then
                MyBase.Tables.Add(New Grafico_CRUDDataTable(ds.Tables("Grafico_CRUD")))
            End If
            If (Not (ds.Tables("GraficoMisura_CRUD")) Is Nothing) Then
                MyBase.Tables.Add(New GraficoMisura_CRUDDataTable(ds.Tables("GraficoMisura_CRUD")))
            End If
            If (Not (ds.Tables("MenuParametro")) Is Nothing) Then
                MyBase.Tables.Add(New MenuParametroDataTable(ds.Tables("MenuParametro")))
            End If
            If (Not (ds.Tables("Modello")) Is Nothing) Then
                MyBase.Tables.Add(New ModelloDataTable(ds.Tables("Modello")))
            End If
            If (Not (ds.Tables("TabellaConfigurazione")) Is Nothing) Then
                MyBase.Tables.Add(New TabellaConfigurazioneDataTable(ds.Tables("TabellaConfigurazione")))
            End If
            If (Not (ds.Tables("Comando")) Is Nothing) Then
                MyBase.Tables.Add(New ComandoDataTable(ds.Tables("Comando")))
            End If
            If (Not (ds.Tables("Dizionario2")) Is Nothing) Then
                MyBase.Tables.Add(New Dizionario2DataTable(ds.Tables("Dizionario2")))
            End If
            If (Not (ds.Tables("Elenco")) Is Nothing) Then
                MyBase.Tables.Add(New ElencoDataTable(ds.Tables("Elenco")))
            End If
            If (Not (ds.Tables("MenuMisura")) Is Nothing) Then
                MyBase.Tables.Add(New MenuMisuraDataTable(ds.Tables("MenuMisura")))
            End If
            If (Not (ds.Tables("MenuParametroCkb")) Is Nothing) Then
                MyBase.Tables.Add(New MenuParametroCkbDataTable(ds.Tables("MenuParametroCkb")))
            End If
            If (Not (ds.Tables("MenuParametroSottomenu")) Is Nothing) Then
                MyBase.Tables.Add(New MenuParametroSottomenuDataTable(ds.Tables("MenuParametroSottomenu")))
            End If
            If (Not (ds.Tables("Misura")) Is Nothing) Then
                MyBase.Tables.Add(New MisuraDataTable(ds.Tables("Misura")))
            End If
            If (Not (ds.Tables("MisuraEnumeratore")) Is Nothing) Then
                MyBase.Tables.Add(New MisuraEnumeratoreDataTable(ds.Tables("MisuraEnumeratore")))
            End If
            If (Not (ds.Tables("ModelloMisuraOffline")) Is Nothing) Then
                MyBase.Tables.Add(New ModelloMisuraOfflineDataTable(ds.Tables("ModelloMisuraOffline")))
            End If
            If (Not (ds.Tables("Parametro")) Is Nothing) Then
                MyBase.Tables.Add(New ParametroDataTable(ds.Tables("Parametro")))
            End If
            If (Not (ds.Tables("ParametroEnumeratore")) Is Nothing) Then
                MyBase.Tables.Add(New ParametroEnumeratoreDataTable(ds.Tables("ParametroEnumeratore")))
            End If
            If (Not (ds.Tables("Impostazioni")) Is Nothing) Then
                MyBase.Tables.Add(New ImpostazioniDataTable(ds.Tables("Impostazioni")))
            End If
            If (Not (ds.Tables("DispositivoFileProgetti")) Is Nothing) Then
                MyBase.Tables.Add(New DispositivoFileProgettiDataTable(ds.Tables("DispositivoFileProgetti")))
            End If
            If (Not (ds.Tables("PaginaIndicatore")) Is Nothing) Then
                MyBase.Tables.Add(New PaginaIndicatoreDataTable(ds.Tables("PaginaIndicatore")))
            End If
            If (Not (ds.Tables("EnumeratoreImmagine")) Is Nothing) Then
                MyBase.Tables.Add(New EnumeratoreImmagineDataTable(ds.Tables("EnumeratoreImmagine")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Canale_CRUD() As Canale_CRUDDataTable
        Get
            Return Me.tableCanale_CRUD
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Utente_CRUD() As Utente_CRUDDataTable
        Get
            Return Me.tableUtente_CRUD
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property Dispositivo_CRUD() As Dispositivo_CRUDDataTable
        Get
            Return Me.tableDispositivo_CRUD
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Grafico_CRUD() As Grafico_CRUDDataTable
        Get
            Return Me.tableGrafico_CRUD
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property GraficoMisura_CRUD() As GraficoMisura_CRUDDataTable
        Get
            Return Me.tableGraficoMisura_CRUD
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MenuParametro() As MenuParametroDataTable
        Get
            Return Me.tableMenuParametro
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property Modello() As ModelloDataTable
        Get
            Return Me.tableModello
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TabellaConfigurazione() As TabellaConfigurazioneDataTable
        Get
            Return Me.tableTabellaConfigurazione
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Comando() As ComandoDataTable
        Get
            Return Me.tableComando
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property Dizionario2() As Dizionario2DataTable
        Get
            Return Me.tableDizionario2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Elenco() As ElencoDataTable
        Get
            Return Me.tableElenco
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MenuMisura() As MenuMisuraDataTable
        Get
            Return Me.tableMenuMisura
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MenuParametroCkb() As MenuParametroCkbDataTable
        Get
            Return Me.tableMenuParametroCkb
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property MenuParametroSottomenu() As MenuParametroSottomenuDataTable
        Get
            Return Me.tableMenuParametroSottomenu
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Misura() As MisuraDataTable
        Get
            Return Me.tableMisura
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property MisuraEnumeratore() As MisuraEnumeratoreDataTable
        Get
            Return Me.tableMisuraEnumeratore
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ModelloMisuraOffline() As ModelloMisuraOfflineDataTable
        Get
            Return Me.tableModelloMisuraOffline
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property Parametro() As ParametroDataTable
        Get
            Return Me.tableParametro
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ParametroEnumeratore() As ParametroEnumeratoreDataTable
        Get
            Return Me.tableParametroEnumeratore
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property Impostazioni() As ImpostazioniDataTable
        Get
            Return Me.tableImpostazioni
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property DispositivoFileProgetti() As DispositivoFileProgettiDataTable
        Get
            Return Me.tableDispositivoFileProgetti
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property PaginaIndicatore() As PaginaIndicatoreDataTable
        Get
            Return Me.tablePaginaIndicatore
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content),  _
     Global.System.ComponentModel.Browsable(false)>  _
    Public ReadOnly Property EnumeratoreImmagine() As EnumeratoreImmagineDataTable
        Get
            Return Me.tableEnumeratoreImmagine
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSet = CType(MyBase.Clone,DataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Canale_CRUD")) Is Nothing) Then
                MyBase.Tables.Add(New Canale_CRUDDataTable(ds.Tables("Canale_CRUD")))
            End If
            If (Not (ds.Tables("Utente_CRUD")) Is Nothing) Then
                MyBase.Tables.Add(New Utente_CRUDDataTable(ds.Tables("Utente_CRUD")))
            End If
            If (Not (ds.Tables("Dispositivo_CRUD")) Is Nothing) Then
                MyBase.Tables.Add(New Dispositivo_CRUDDataTable(ds.Tables("Dispositivo_CRUD")))
            End If
            If (Not (ds.Tables("Grafico_CRUD")) Is Nothing) Then
                MyBase.Tables.Add(New Grafico_CRUDDataTable(ds.Tables("Grafico_CRUD")))
            End If
            If (Not (ds.Tables("GraficoMisura_CRUD")) Is Nothing) Then
                MyBase.Tables.Add(New GraficoMisura_CRUDDataTable(ds.Tables("GraficoMisura_CRUD")))
            End If
            If (Not (ds.Tables("MenuParametro")) Is Nothing) Then
                MyBase.Tables.Add(New MenuParametroDataTable(ds.Tables("MenuParametro")))
            End If
            If (Not (ds.Tables("Modello")) Is Nothing) Then
                MyBase.Tables.Add(New ModelloDataTable(ds.Tables("Modello")))
            End If
            If (Not (ds.Tables("TabellaConfigurazione")) Is Nothing) Then
                MyBase.Tables.Add(New TabellaConfigurazioneDataTable(ds.Tables("TabellaConfigurazione")))
            End If
            If (Not (ds.Tables("Comando")) Is Nothing) Then
                MyBase.Tables.Add(New ComandoDataTable(ds.Tables("Comando")))
            End If
            If (Not (ds.Tables("Dizionario2")) Is Nothing) Then
                MyBase.Tables.Add(New Dizionario2DataTable(ds.Tables("Dizionario2")))
            End If
            If (Not (ds.Tables("Elenco")) Is Nothing) Then
                MyBase.Tables.Add(New ElencoDataTable(ds.Tables("Elenco")))
            End If
            If (Not (ds.Tables("MenuMisura")) Is Nothing) Then
                MyBase.Tables.Add(New MenuMisuraDataTable(ds.Tables("MenuMisura")))
            End If
            If (Not (ds.Tables("MenuParametroCkb")) Is Nothing) Then
                MyBase.Tables.Add(New MenuParametroCkbDataTable(ds.Tables("MenuParametroCkb")))
            End If
            If (Not (ds.Tables("MenuParametroSottomenu")) Is Nothing) Then
                MyBase.Tables.Add(New MenuParametroSottomenuDataTable(ds.Tables("MenuParametroSottomenu")))
            End If
            If (Not (ds.Tables("Misura")) Is Nothing) Then
                MyBase.Tables.Add(New MisuraDataTable(ds.Tables("Misura")))
            End If
            If (Not (ds.Tables("MisuraEnumeratore")) Is Nothing) Then
                MyBase.Tables.Add(New MisuraEnumeratoreDataTable(ds.Tables("MisuraEnumeratore")))
            End If
            If (Not (ds.Tables("ModelloMisuraOffline")) Is Nothing) Then
                MyBase.Tables.Add(New ModelloMisuraOfflineDataTable(ds.Tables("ModelloMisuraOffline")))
            End If
            If (Not (ds.Tables("Parametro")) Is Nothing) Then
                MyBase.Tables.Add(New ParametroDataTable(ds.Tables("Parametro")))
            End If
            If (Not (ds.Tables("ParametroEnumeratore")) Is Nothing) Then
                MyBase.Tables.Add(New ParametroEnumeratoreDataTable(ds.Tables("ParametroEnumeratore")))
            End If
            If (Not (ds.Tables("Impostazioni")) Is Nothing) Then
                MyBase.Tables.Add(New ImpostazioniDataTable(ds.Tables("Impostazioni")))
            End If
            If (Not (ds.Tables("DispositivoFileProgetti")) Is Nothing) Then
                MyBase.Tables.Add(New DispositivoFileProgettiDataTable(ds.Tables("DispositivoFileProgetti")))
            End If
            If (Not (ds.Tables("PaginaIndicatore")) Is Nothing) Then
                MyBase.Tables.Add(New PaginaIndicatoreDataTable(ds.Tables("PaginaIndicatore")))
            End If
            If (Not (ds.Tables("EnumeratoreImmagine")) Is Nothing) Then
                MyBase.Tables.Add(New EnumeratoreImmagineDataTable(ds.Tables("EnumeratoreImmagine")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
End Class
