Option Strict Off
Option Explicit On

<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSetDriver"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DataSetDriver
    Inherits Global.System.Data.DataSet
    
    Private tableDRVEXPR_Modello As DRVEXPR_ModelloDataTable
    
    Private tableDRVEXPR_Comando As DRVEXPR_ComandoDataTable
    
    Private tableDRVEXPR_Dizionario2 As DRVEXPR_Dizionario2DataTable
    
    Private tableDRVEXPR_Elenco As DRVEXPR_ElencoDataTable
    
    Private tableDRVEXPR_MenuMisura As DRVEXPR_MenuMisuraDataTable
    
    Private tableDRVEXPR_MenuParametro As DRVEXPR_MenuParametroDataTable
    
    Private tableDRVEXPR_MenuParametroCkb As DRVEXPR_MenuParametroCkbDataTable
    
    Private tableDRVEXPR_MenuParametroSottomenu As DRVEXPR_MenuParametroSottomenuDataTable
    
    Private tableDRVEXPR_Misura As DRVEXPR_MisuraDataTable
    
    Private tableDRVEXPR_MisuraEnumeratore As DRVEXPR_MisuraEnumeratoreDataTable
    
    Private tableDRVEXPR_ModelloMisuraOffline As DRVEXPR_ModelloMisuraOfflineDataTable
    
    Private tableDRVEXPR_Parametro As DRVEXPR_ParametroDataTable
    
    Private tableDRVEXPR_ParametroEnumeratore As DRVEXPR_ParametroEnumeratoreDataTable
    
    Private tableDRVEXPR_TabellaConfigurazione As DRVEXPR_TabellaConfigurazioneDataTable
    
    Private tableDRVEXPR_PaginaIndicatore As DRVEXPR_PaginaIndicatoreDataTable
    
    Private tableDRVEXPR_EnumeratoreImmagine As DRVEXPR_EnumeratoreImmagineDataTable
    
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
            If (Not (ds.Tables("DRVEXPR_Modello")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_ModelloDataTable(ds.Tables("DRVEXPR_Modello")))
            End If
            If (Not (ds.Tables("DRVEXPR_Comando")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_ComandoDataTable(ds.Tables("DRVEXPR_Comando")))
            End If
            If (Not (ds.Tables("DRVEXPR_Dizionario2")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_Dizionario2DataTable(ds.Tables("DRVEXPR_Dizionario2")))
            End If
            If (Not (ds.Tables("DRVEXPR_Elenco")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_ElencoDataTable(ds.Tables("DRVEXPR_Elenco")))
            End If
            If (Not (ds.Tables("DRVEXPR_MenuMisura")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_MenuMisuraDataTable(ds.Tables("DRVEXPR_MenuMisura")))
            End If
            If (Not (ds.Tables("DRVEXPR_MenuParametro")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_MenuParametroDataTable(ds.Tables("DRVEXPR_MenuParametro")))
            End If
            If (Not (ds.Tables("DRVEXPR_MenuParametroCkb")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_MenuParametroCkbDataTable(ds.Tables("DRVEXPR_MenuParametroCkb")))
            End If
            If (Not (ds.Tables("DRVEXPR_MenuParametroSottomenu")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_MenuParametroSottomenuDataTable(ds.Tables("DRVEXPR_MenuParametroSottomenu")))
            End If
            If (Not (ds.Tables("DRVEXPR_Misura")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_MisuraDataTable(ds.Tables("DRVEXPR_Misura")))
            End If
            If (Not (ds.Tables("DRVEXPR_MisuraEnumeratore")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_MisuraEnumeratoreDataTable(ds.Tables("DRVEXPR_MisuraEnumeratore")))
            End If
            If (Not (ds.Tables("DRVEXPR_ModelloMisuraOffline")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_ModelloMisuraOfflineDataTable(ds.Tables("DRVEXPR_ModelloMisuraOffline")))
            End If
            If (Not (ds.Tables("DRVEXPR_Parametro")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_ParametroDataTable(ds.Tables("DRVEXPR_Parametro")))
            End If
            If (Not (ds.Tables("DRVEXPR_ParametroEnumeratore")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_ParametroEnumeratoreDataTable(ds.Tables("DRVEXPR_ParametroEnumeratore")))
            End If
            If (Not (ds.Tables("DRVEXPR_TabellaConfigurazione")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_TabellaConfigurazioneDataTable(ds.Tables("DRVEXPR_TabellaConfigurazione")))
            End If
            If (Not (ds.Tables("DRVEXPR_PaginaIndicatore")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_PaginaIndicatoreDataTable(ds.Tables("DRVEXPR_PaginaIndicatore")))
            End If
            If (Not (ds.Tables("DRVEXPR_EnumeratoreImmagine")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_EnumeratoreImmagineDataTable(ds.Tables("DRVEXPR_EnumeratoreImmagine")))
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
    Public ReadOnly Property DRVEXPR_Modello() As DRVEXPR_ModelloDataTable
        Get
            Return Me.tableDRVEXPR_Modello
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DRVEXPR_Comando() As DRVEXPR_ComandoDataTable
        Get
            Return Me.tableDRVEXPR_Comando
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DRVEXPR_Dizionario2() As DRVEXPR_Dizionario2DataTable
        Get
            Return Me.tableDRVEXPR_Dizionario2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DRVEXPR_Elenco() As DRVEXPR_ElencoDataTable
        Get
            Return Me.tableDRVEXPR_Elenco
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DRVEXPR_MenuMisura() As DRVEXPR_MenuMisuraDataTable
        Get
            Return Me.tableDRVEXPR_MenuMisura
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DRVEXPR_MenuParametro() As DRVEXPR_MenuParametroDataTable
        Get
            Return Me.tableDRVEXPR_MenuParametro
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DRVEXPR_MenuParametroCkb() As DRVEXPR_MenuParametroCkbDataTable
        Get
            Return Me.tableDRVEXPR_MenuParametroCkb
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DRVEXPR_MenuParametroSottomenu() As DRVEXPR_MenuParametroSottomenuDataTable
        Get
            Return Me.tableDRVEXPR_MenuParametroSottomenu
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DRVEXPR_Misura() As DRVEXPR_MisuraDataTable
        Get
            Return Me.tableDRVEXPR_Misura
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DRVEXPR_MisuraEnumeratore() As DRVEXPR_MisuraEnumeratoreDataTable
        Get
            Return Me.tableDRVEXPR_MisuraEnumeratore
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DRVEXPR_ModelloMisuraOffline() As DRVEXPR_ModelloMisuraOfflineDataTable
        Get
            Return Me.tableDRVEXPR_ModelloMisuraOffline
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DRVEXPR_Parametro() As DRVEXPR_ParametroDataTable
        Get
            Return Me.tableDRVEXPR_Parametro
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DRVEXPR_ParametroEnumeratore() As DRVEXPR_ParametroEnumeratoreDataTable
        Get
            Return Me.tableDRVEXPR_ParametroEnumeratore
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DRVEXPR_TabellaConfigurazione() As DRVEXPR_TabellaConfigurazioneDataTable
        Get
            Return Me.tableDRVEXPR_TabellaConfigurazione
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DRVEXPR_PaginaIndicatore() As DRVEXPR_PaginaIndicatoreDataTable
        Get
            Return Me.tableDRVEXPR_PaginaIndicatore
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DRVEXPR_EnumeratoreImmagine() As DRVEXPR_EnumeratoreImmagineDataTable
        Get
            Return Me.tableDRVEXPR_EnumeratoreImmagine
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
        Dim cln As DataSetDriver = CType(MyBase.Clone,DataSetDriver)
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
            If (Not (ds.Tables("DRVEXPR_Modello")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_ModelloDataTable(ds.Tables("DRVEXPR_Modello")))
            End If
            If (Not (ds.Tables("DRVEXPR_Comando")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_ComandoDataTable(ds.Tables("DRVEXPR_Comando")))
            End If
            If (Not (ds.Tables("DRVEXPR_Dizionario2")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_Dizionario2DataTable(ds.Tables("DRVEXPR_Dizionario2")))
            End If
            If (Not (ds.Tables("DRVEXPR_Elenco")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_ElencoDataTable(ds.Tables("DRVEXPR_Elenco")))
            End If
            If (Not (ds.Tables("DRVEXPR_MenuMisura")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_MenuMisuraDataTable(ds.Tables("DRVEXPR_MenuMisura")))
            End If
            If (Not (ds.Tables("DRVEXPR_MenuParametro")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_MenuParametroDataTable(ds.Tables("DRVEXPR_MenuParametro")))
            End If
            If (Not (ds.Tables("DRVEXPR_MenuParametroCkb")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_MenuParametroCkbDataTable(ds.Tables("DRVEXPR_MenuParametroCkb")))
            End If
            If (Not (ds.Tables("DRVEXPR_MenuParametroSottomenu")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_MenuParametroSottomenuDataTable(ds.Tables("DRVEXPR_MenuParametroSottomenu")))
            End If
            If (Not (ds.Tables("DRVEXPR_Misura")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_MisuraDataTable(ds.Tables("DRVEXPR_Misura")))
            End If
            If (Not (ds.Tables("DRVEXPR_MisuraEnumeratore")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_MisuraEnumeratoreDataTable(ds.Tables("DRVEXPR_MisuraEnumeratore")))
            End If
            If (Not (ds.Tables("DRVEXPR_ModelloMisuraOffline")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_ModelloMisuraOfflineDataTable(ds.Tables("DRVEXPR_ModelloMisuraOffline")))
            End If
            If (Not (ds.Tables("DRVEXPR_Parametro")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_ParametroDataTable(ds.Tables("DRVEXPR_Parametro")))
            End If
            If (Not (ds.Tables("DRVEXPR_ParametroEnumeratore")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_ParametroEnumeratoreDataTable(ds.Tables("DRVEXPR_ParametroEnumeratore")))
            End If
            If (Not (ds.Tables("DRVEXPR_TabellaConfigurazione")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_TabellaConfigurazioneDataTable(ds.Tables("DRVEXPR_TabellaConfigurazione")))
            End If
            If (Not (ds.Tables("DRVEXPR_PaginaIndicatore")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_PaginaIndicatoreDataTable(ds.Tables("DRVEXPR_PaginaIndicatore")))
            End If
            If (Not (ds.Tables("DRVEXPR_EnumeratoreImmagine")) Is Nothing) Then
                MyBase.Tables.Add(New DRVEXPR_EnumeratoreImmagineDataTable(ds.Tables("DRVEXPR_EnumeratoreImmagine")))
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
