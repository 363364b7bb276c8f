Option Strict Off
Option Explicit On

Namespace DataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Modello_TableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SQLite.SQLiteDataAdapter
        
        Private _connection As Global.System.Data.SQLite.SQLiteConnection
        
        Private _transaction As Global.System.Data.SQLite.SQLiteTransaction
        
        Private _commandCollection() As Global.System.Data.SQLite.SQLiteCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SQLite.SQLiteDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SQLite.SQLiteConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SQLite.SQLiteCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SQLite.SQLiteTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SQLite.SQLiteCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SQLite.SQLiteDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Modello"
            tableMapping.ColumnMappings.Add("IdModello", "IdModello")
            tableMapping.ColumnMappings.Add("CodiceModello", "CodiceModello")
            tableMapping.ColumnMappings.Add("RevisioneDa", "RevisioneDa")
            tableMapping.ColumnMappings.Add("RevisioneA", "RevisioneA")
            tableMapping.ColumnMappings.Add("IdFamiglia", "IdFamiglia")
            tableMapping.ColumnMappings.Add("PuntatoreEventi", "PuntatoreEventi")
            tableMapping.ColumnMappings.Add("ContatoriEventi", "ContatoriEventi")
            tableMapping.ColumnMappings.Add("ComandoReboot", "ComandoReboot")
            tableMapping.ColumnMappings.Add("ValoreReboot", "ValoreReboot")
            tableMapping.ColumnMappings.Add("DownloadEventi", "DownloadEventi")
            tableMapping.ColumnMappings.Add("IndirizzoModbusParametro", "IndirizzoModbusParametro")
            tableMapping.ColumnMappings.Add("Codice", "Codice")
            tableMapping.ColumnMappings.Add("FunzioneLettura", "FunzioneLettura")
            tableMapping.ColumnMappings.Add("EventiMax", "EventiMax")
            tableMapping.ColumnMappings.Add("EventiLength", "EventiLength")
            tableMapping.ColumnMappings.Add("IRPort", "IRPort")
            tableMapping.ColumnMappings.Add("IdComandoResetEventi", "IdComandoResetEventi")
            tableMapping.ColumnMappings.Add("IndirizzoAbilitazioneAreaMemoriaModem", "IndirizzoAbilitazioneAreaMemoriaModem")
            tableMapping.ColumnMappings.Add("ValoreAbilitazioneAreaMemoriaModem", "ValoreAbilitazioneAreaMemoriaModem")
            tableMapping.ColumnMappings.Add("IndirizzoSelezioneAreaMemoriaModem", "IndirizzoSelezioneAreaMemoriaModem")
            tableMapping.ColumnMappings.Add("ValoreSelezioneAreaMemoriaModem", "ValoreSelezioneAreaMemoriaModem")
            tableMapping.ColumnMappings.Add("it", "it")
            tableMapping.ColumnMappings.Add("en", "en")
            tableMapping.ColumnMappings.Add("fr", "fr")
            tableMapping.ColumnMappings.Add("pl", "pl")
            tableMapping.ColumnMappings.Add("es", "es")
            tableMapping.ColumnMappings.Add("ru", "ru")
            tableMapping.ColumnMappings.Add("vi", "vi")
            tableMapping.ColumnMappings.Add("FwUpdateParametri", "FwUpdateParametri")
            tableMapping.ColumnMappings.Add("IdTabellaConfigurazione", "IdTabellaConfigurazione")
            tableMapping.ColumnMappings.Add("IndirizzoMemoriaConfigurazione", "IndirizzoMemoriaConfigurazione")
            tableMapping.ColumnMappings.Add("PswEn", "PswEn")
            tableMapping.ColumnMappings.Add("PswUser", "PswUser")
            tableMapping.ColumnMappings.Add("PswAdv", "PswAdv")
            tableMapping.ColumnMappings.Add("CCPosPayload", "CCPosPayload")
            tableMapping.ColumnMappings.Add("FCPosPayload", "FCPosPayload")
            tableMapping.ColumnMappings.Add("CustomerCode", "CustomerCode")
            tableMapping.ColumnMappings.Add("CodiceFamiglia", "CodiceFamiglia")
            tableMapping.ColumnMappings.Add("NomeFamiglia", "NomeFamiglia")
            tableMapping.ColumnMappings.Add("IdModelloMisuraParAuth", "IdModelloMisuraParAuth")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [main].[sqlite_default_schema].[Modello] WHERE (([IdModello] = @Origin"& _ 
                "al_IdModello))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.System.Data.SQLite.SQLiteParameter = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [main].[sqlite_default_schema].[Modello] ([IdModello], [CodiceModello"& _ 
                "], [RevisioneDa], [RevisioneA], [IdFamiglia], [PuntatoreEventi], [ContatoriEvent"& _ 
                "i], [ComandoReboot], [ValoreReboot], [DownloadEventi], [IndirizzoModbusParametro]"& _ 
                ", [Codice], [FunzioneLettura], [EventiMax], [EventiLength], [IRPort], [IdComandoR"& _ 
                "esetEventi], [IndirizzoAbilitazioneAreaMemoriaModem], [ValoreAbilitazioneAreaMemo"& _ 
                "riaModem], [IndirizzoSelezioneAreaMemoriaModem], [ValoreSelezioneAreaMemoriaModem"& _ 
                "], [it], [en], [fr], [pl], [es], [ru], [vi], [FwUpdateParametri], [IdTabellaConfi"& _ 
                "gurazione], [IndirizzoMemoriaConfigurazione], [PswEn], [PswUser], [PswAdv], [CCPo"& _ 
                "sPayload], [FCPosPayload], [CustomerCode], [CodiceFamiglia], [NomeFamiglia], [IdM"& _ 
                "odelloMisuraParAuth]) VALUES (@IdModello, @CodiceModello, @RevisioneDa, @Revision"& _ 
                "eA, @IdFamiglia, @PuntatoreEventi, @ContatoriEventi, @ComandoReboot, @ValoreReboo"& _ 
                "t, @DownloadEventi, @IndirizzoModbusParametro, @Codice, @FunzioneLettura, @Eventi"& _ 
                "Max, @EventiLength, @IRPort, @IdComandoResetEventi, @IndirizzoAbilitazioneAreaMem"& _ 
                "oriaModem, @ValoreAbilitazioneAreaMemoriaModem, @IndirizzoSelezioneAreaMemoriaMod"& _ 
                "em, @ValoreSelezioneAreaMemoriaModem, @it, @en, @fr, @pl, @es, @ru, @vi, @FwUpda"& _ 
                "teParametri, @IdTabellaConfigurazione, @IndirizzoMemoriaConfigurazione, @PswEn, @"& _ 
                "PswUser, @PswAdv, @CCPosPayload, @FCPosPayload, @CustomerCode, @CodiceFamiglia, @"& _ 
                "NomeFamiglia, @IdModelloMisuraParAuth)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceModello"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "CodiceModello"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RevisioneDa"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "RevisioneDa"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RevisioneA"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "RevisioneA"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdFamiglia"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@PuntatoreEventi"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "PuntatoreEventi"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ContatoriEventi"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ContatoriEventi"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ComandoReboot"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ComandoReboot"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ValoreReboot"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "ValoreReboot"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@DownloadEventi"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "DownloadEventi"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoModbusParametro"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IndirizzoModbusParametro"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Codice"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "Codice"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@FunzioneLettura"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "FunzioneLettura"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@EventiMax"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "EventiMax"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@EventiLength"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "EventiLength"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IRPort"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "IRPort"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdComandoResetEventi"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdComandoResetEventi"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoAbilitazioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IndirizzoAbilitazioneAreaMemoriaModem"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ValoreAbilitazioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "ValoreAbilitazioneAreaMemoriaModem"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoSelezioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IndirizzoSelezioneAreaMemoriaModem"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ValoreSelezioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "ValoreSelezioneAreaMemoriaModem"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@it"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "it"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@en"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "en"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@fr"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "fr"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@pl"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "pl"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@es"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "es"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ru"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ru"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@vi"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "vi"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@FwUpdateParametri"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "FwUpdateParametri"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdTabellaConfigurazione"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdTabellaConfigurazione"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoMemoriaConfigurazione"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IndirizzoMemoriaConfigurazione"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@PswEn"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "PswEn"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@PswUser"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "PswUser"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@PswAdv"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "PswAdv"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CCPosPayload"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "CCPosPayload"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@FCPosPayload"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "FCPosPayload"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CustomerCode"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "CustomerCode"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "CodiceFamiglia"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@NomeFamiglia"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "NomeFamiglia"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModelloMisuraParAuth"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IdModelloMisuraParAuth"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [main].[sqlite_default_schema].[Modello] SET [IdModello] = @IdModello, [Co"& _ 
                "diceModello] = @CodiceModello, [RevisioneDa] = @RevisioneDa, [RevisioneA] = @Rev"& _ 
                "isioneA, [IdFamiglia] = @IdFamiglia, [PuntatoreEventi] = @PuntatoreEventi, [Conta"& _ 
                "toriEventi] = @ContatoriEventi, [ComandoReboot] = @ComandoReboot, [ValoreReboot] "& _ 
                "= @ValoreReboot, [DownloadEventi] = @DownloadEventi, [IndirizzoModbusParametro] ="& _ 
                " @IndirizzoModbusParametro, [Codice] = @Codice, [FunzioneLettura] = @FunzioneLett"& _ 
                "ura, [EventiMax] = @EventiMax, [EventiLength] = @EventiLength, [IRPort] = @IRPort"& _ 
                ", [IdComandoResetEventi] = @IdComandoResetEventi, [IndirizzoAbilitazioneAreaMemor"& _ 
                "iaModem] = @IndirizzoAbilitazioneAreaMemoriaModem, [ValoreAbilitazioneAreaMemoria"& _ 
                "Modem] = @ValoreAbilitazioneAreaMemoriaModem, [IndirizzoSelezioneAreaMemoriaModem"& _ 
                "] = @IndirizzoSelezioneAreaMemoriaModem, [ValoreSelezioneAreaMemoriaModem] = @Val"& _ 
                "oreSelezioneAreaMemoriaModem, [it] = @it, [en] = @en, [fr] = @fr, [pl] = @pl, [es"& _ 
                "] = @es, [ru] = @ru, [vi] = @vi, [FwUpdateParametri] = @FwUpdateParametri, [IdTabe"& _ 
                "llaConfigurazione] = @IdTabellaConfigurazione, [IndirizzoMemoriaConfigurazione] ="& _ 
                " @IndirizzoMemoriaConfigurazione, [PswEn] = @PswEn, [PswUser] = @PswUser, [PswAdv"& _ 
                "] = @PswAdv, [CCPosPayload] = @CCPosPayload, [FCPosPayload] = @FCPosPayload, [Cus"& _ 
                "tomerCode] = @CustomerCode, [CodiceFamiglia] = @CodiceFamiglia, [NomeFamiglia] = "& _ 
                "@NomeFamiglia, [IdModelloMisuraParAuth] = @IdModelloMisuraParAuth WHERE (([IdMod"& _ 
                "ello] = @Original_IdModello))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceModello"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "CodiceModello"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RevisioneDa"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "RevisioneDa"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RevisioneA"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "RevisioneA"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdFamiglia"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@PuntatoreEventi"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "PuntatoreEventi"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ContatoriEventi"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ContatoriEventi"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ComandoReboot"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ComandoReboot"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ValoreReboot"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "ValoreReboot"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@DownloadEventi"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "DownloadEventi"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoModbusParametro"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IndirizzoModbusParametro"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Codice"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "Codice"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@FunzioneLettura"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "FunzioneLettura"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@EventiMax"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "EventiMax"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@EventiLength"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "EventiLength"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IRPort"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "IRPort"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdComandoResetEventi"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdComandoResetEventi"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoAbilitazioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IndirizzoAbilitazioneAreaMemoriaModem"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ValoreAbilitazioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "ValoreAbilitazioneAreaMemoriaModem"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoSelezioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IndirizzoSelezioneAreaMemoriaModem"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ValoreSelezioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "ValoreSelezioneAreaMemoriaModem"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@it"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "it"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@en"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "en"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@fr"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "fr"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@pl"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "pl"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@es"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "es"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ru"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ru"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@vi"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "vi"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@FwUpdateParametri"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "FwUpdateParametri"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdTabellaConfigurazione"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdTabellaConfigurazione"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoMemoriaConfigurazione"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IndirizzoMemoriaConfigurazione"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@PswEn"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "PswEn"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@PswUser"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "PswUser"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@PswAdv"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "PswAdv"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CCPosPayload"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "CCPosPayload"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@FCPosPayload"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "FCPosPayload"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CustomerCode"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "CustomerCode"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "CodiceFamiglia"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@NomeFamiglia"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "NomeFamiglia"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModelloMisuraParAuth"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IdModelloMisuraParAuth"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SQLite.SQLiteConnection()
            Me._connection.ConnectionString = Global.QuavaTo.MySettings.Default.QuavaToConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SQLite.SQLiteCommand(7) {}
            Me._commandCollection(0) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT        IdModello, CodiceModello, RevisioneDa, RevisioneA, IdFamiglia, P"& _ 
                "untatoreEventi, ContatoriEventi, ComandoReboot, ValoreReboot, DownloadEventi, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "IndirizzoModbusParametro, Codice, FunzioneLettura, EventiMax, EventiLength, IRPo"& _ 
                "rt, IdComandoResetEventi, IndirizzoAbilitazioneAreaMemoriaModem, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "ValoreAbilitazioneAreaMemoriaModem, IndirizzoSelezioneAreaMemoriaModem, ValoreSel"& _ 
                "ezioneAreaMemoriaModem, it, en, fr, pl, es, ru, vi, FwUpdateParametri, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "IdTabellaConfigurazione, IndirizzoMemoriaConfigurazione, PswEn, PswUser, PswAdv, "& _ 
                "CCPosPayload, FCPosPayload, CustomerCode, CodiceFamiglia, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "NomeFamiglia, IdModelloMisuraParAuth"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Modello"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "DELETE FROM Modello"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT CCPosPayload, Codice, CodiceFamiglia, CodiceModello, ComandoReboot, "& _ 
                "ContatoriEventi, CustomerCode, DownloadEventi, EventiLength, EventiMax, FCPosPayload, "& _ 
                "FunzioneLettura, FwUpdateParametri, IRPort, IdComandoResetEventi, IdFamiglia, IdModello, "& _ 
                "IdModelloMisuraParAuth, IdTabellaConfigurazione, IndirizzoAbilitazioneAreaMemoriaModem, "& _ 
                "IndirizzoMemoriaConfigurazione, IndirizzoModbusParametro, IndirizzoSelezioneAreaMemoriaModem, "& _ 
                "NomeFamiglia, PswAdv, PswEn, PswUser, PuntatoreEventi, RevisioneA, RevisioneDa, "& _ 
                "ValoreAbilitazioneAreaMemoriaModem, ValoreReboot, ValoreSelezioneAreaMemoriaModem, "& _ 
                "en, es, fr, it, pl, ru, vi FROM Modello WHERE (CodiceModello = @CodiceModello) "& _ 
                "AND (RevisioneDa <= @Revisione) AND (RevisioneA >= @Revisione) ORDER BY CustomerCode DESC, "& _ 
                "CodiceFamiglia DESC"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.System.Data.SQLite.SQLiteParameter = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceModello"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "CodiceModello"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Revisione"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "RevisioneDa"
            Me._commandCollection(2).Parameters.Add(param)
            Me._commandCollection(3) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "SELECT CCPosPayload, Codice, CodiceFamiglia, CodiceModello, ComandoReboot, "& _ 
                "ContatoriEventi, CustomerCode, DownloadEventi, EventiLength, EventiMax, FCPosPayload, "& _ 
                "FunzioneLettura, FwUpdateParametri, IRPort, IdComandoResetEventi, IdFamiglia, IdModello, "& _ 
                "IdModelloMisuraParAuth, IdTabellaConfigurazione, IndirizzoAbilitazioneAreaMemoriaModem, "& _ 
                "IndirizzoMemoriaConfigurazione, IndirizzoModbusParametro, IndirizzoSelezioneAreaMemoriaModem, "& _ 
                "NomeFamiglia, PswAdv, PswEn, PswUser, PuntatoreEventi, RevisioneA, RevisioneDa, "& _ 
                "ValoreAbilitazioneAreaMemoriaModem, ValoreReboot, ValoreSelezioneAreaMemoriaModem, "& _ 
                "en, es, fr, it, pl, ru, vi FROM Modello WHERE (Codice IS NOT NULL) AND (Codice <> '') "& _ 
                "AND (Codice = @CodiceModello) AND (RevisioneDa <= @Revisione) AND (RevisioneA >= @Revisione) "& _ 
                "ORDER BY CustomerCode DESC, CodiceFamiglia DESC"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceModello"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "Codice"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Revisione"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "RevisioneDa"
            Me._commandCollection(3).Parameters.Add(param)
            Me._commandCollection(4) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "SELECT CCPosPayload, Codice, CodiceFamiglia, CodiceModello, ComandoReboot, "& _ 
                "ContatoriEventi, CustomerCode, DownloadEventi, EventiLength, EventiMax, FCPosPayload, "& _ 
                "FunzioneLettura, FwUpdateParametri, IRPort, IdComandoResetEventi, IdFamiglia, IdModello, "& _ 
                "IdModelloMisuraParAuth, IdTabellaConfigurazione, IndirizzoAbilitazioneAreaMemoriaModem, "& _ 
                "IndirizzoMemoriaConfigurazione, IndirizzoModbusParametro, IndirizzoSelezioneAreaMemoriaModem, "& _ 
                "NomeFamiglia, PswAdv, PswEn, PswUser, PuntatoreEventi, RevisioneA, RevisioneDa, "& _ 
                "ValoreAbilitazioneAreaMemoriaModem, ValoreReboot, ValoreSelezioneAreaMemoriaModem, "& _ 
                "en, es, fr, it, pl, ru, vi FROM Modello WHERE (Codice IS NOT NULL) AND (Codice <> '') "& _ 
                "AND (CodiceFamiglia = @CodiceFamiglia) AND (Codice = @CodiceModello) "& _ 
                "AND (RevisioneDa <= @Revisione) AND (RevisioneA >= @Revisione)"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "CodiceFamiglia"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceModello"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "Codice"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Revisione"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "RevisioneDa"
            Me._commandCollection(4).Parameters.Add(param)
            Me._commandCollection(5) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(5).Connection = Me.Connection
            Me._commandCollection(5).CommandText = "SELECT CCPosPayload, Codice, CodiceFamiglia, CodiceModello, ComandoReboot, "& _ 
                "ContatoriEventi, CustomerCode, DownloadEventi, EventiLength, EventiMax, FCPosPayload, "& _ 
                "FunzioneLettura, FwUpdateParametri, IRPort, IdComandoResetEventi, IdFamiglia, IdModello, "& _ 
                "IdModelloMisuraParAuth, IdTabellaConfigurazione, IndirizzoAbilitazioneAreaMemoriaModem, "& _ 
                "IndirizzoMemoriaConfigurazione, IndirizzoModbusParametro, IndirizzoSelezioneAreaMemoriaModem, "& _ 
                "NomeFamiglia, PswAdv, PswEn, PswUser, PuntatoreEventi, RevisioneA, RevisioneDa, "& _ 
                "ValoreAbilitazioneAreaMemoriaModem, ValoreReboot, ValoreSelezioneAreaMemoriaModem, "& _ 
                "en, es, fr, it, pl, ru, vi FROM Modello WHERE (IdModello = @IdModello)"
            Me._commandCollection(5).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdModello"
            Me._commandCollection(5).Parameters.Add(param)
            Me._commandCollection(6) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(6).Connection = Me.Connection
            Me._commandCollection(6).CommandText = "INSERT INTO Modello"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "(IdModello, CodiceModello, RevisioneDa, RevisioneA, IdFamiglia, PuntatoreEventi, ContatoriEventi, ComandoReboot, ValoreReboot, DownloadEventi, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "IndirizzoModbusParametro, Codice, FunzioneLettura, EventiMax, EventiLength, IRPort, IdComandoResetEventi, IndirizzoAbilitazioneAreaMemoriaModem, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "ValoreAbilitazioneAreaMemoriaModem, IndirizzoSelezioneAreaMemoriaModem, ValoreSelezioneAreaMemoriaModem, it, en, fr, pl, es, ru, vi, FwUpdateParametri, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "IdTabellaConfigurazione, IndirizzoMemoriaConfigurazione, PswEn, PswUser, PswAdv, CCPosPayload, FCPosPayload, CustomerCode, CodiceFamiglia, NomeFamiglia, IdModelloMisuraParAuth)"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "VALUES        (@IdModello, @CodiceModello, @RevisioneDa, @RevisioneA, @IdFamiglia, @PuntatoreEventi, @ContatoriEventi, @ComandoReboot, @ValoreReboot, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "@DownloadEventi, @IndirizzoModbusParametro, @Codice, @FunzioneLettura, @EventiMax, @EventiLength, @IRPort, @IdComandoResetEventi, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "@IndirizzoAbilitazioneAreaMemoriaModem, @ValoreAbilitazioneAreaMemoriaModem, @IndirizzoSelezioneAreaMemoriaModem, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "@ValoreSelezioneAreaMemoriaModem, @it, @en, @fr, @pl, @es, @ru, @vi, @FwUpdateParametri, @IdTabellaConfigurazione, @IndirizzoMemoriaConfigurazione, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "@PswEn, @PswUser, @PswAdv, @CCPosPayload, @FCPosPayload, @CustomerCode, @CodiceFamiglia, @NomeFamiglia, @IdModelloMisuraParAuth)"
            Me._commandCollection(6).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdModello"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceModello"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "CodiceModello"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RevisioneDa"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "RevisioneDa"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RevisioneA"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "RevisioneA"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdFamiglia"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@PuntatoreEventi"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "PuntatoreEventi"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ContatoriEventi"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "ContatoriEventi"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ComandoReboot"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "ComandoReboot"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ValoreReboot"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "ValoreReboot"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@DownloadEventi"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.Size = 2
            param.SourceColumn = "DownloadEventi"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoModbusParametro"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "IndirizzoModbusParametro"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Codice"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "Codice"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@FunzioneLettura"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.Size = 2
            param.SourceColumn = "FunzioneLettura"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@EventiMax"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "EventiMax"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@EventiLength"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "EventiLength"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IRPort"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.Size = 2
            param.SourceColumn = "IRPort"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdComandoResetEventi"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdComandoResetEventi"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoAbilitazioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "IndirizzoAbilitazioneAreaMemoriaModem"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ValoreAbilitazioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "ValoreAbilitazioneAreaMemoriaModem"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoSelezioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "IndirizzoSelezioneAreaMemoriaModem"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ValoreSelezioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "ValoreSelezioneAreaMemoriaModem"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@it"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 256
            param.SourceColumn = "it"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@en"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 256
            param.SourceColumn = "en"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@fr"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 256
            param.SourceColumn = "fr"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@pl"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 256
            param.SourceColumn = "pl"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@es"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 256
            param.SourceColumn = "es"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ru"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 256
            param.SourceColumn = "ru"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@vi"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 256
            param.SourceColumn = "vi"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@FwUpdateParametri"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "FwUpdateParametri"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdTabellaConfigurazione"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdTabellaConfigurazione"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoMemoriaConfigurazione"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "IndirizzoMemoriaConfigurazione"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@PswEn"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "PswEn"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@PswUser"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "PswUser"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@PswAdv"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "PswAdv"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CCPosPayload"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "CCPosPayload"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@FCPosPayload"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "FCPosPayload"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CustomerCode"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "CustomerCode"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "CodiceFamiglia"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@NomeFamiglia"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "NomeFamiglia"
            Me._commandCollection(6).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModelloMisuraParAuth"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 50
            param.SourceColumn = "IdModelloMisuraParAuth"
            Me._commandCollection(6).Parameters.Add(param)
            Me._commandCollection(7) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(7).Connection = Me.Connection
            Me._commandCollection(7).CommandText = "UPDATE       Modello"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "SET                IdModello = @IdModello, CodiceModello = @CodiceModello, RevisioneDa = @RevisioneDa, RevisioneA = @RevisioneA, IdFamiglia = @IdFamiglia, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "NomeFamiglia = @NomeFamiglia, IdModelloMisuraParAuth = @IdModelloMisuraParAuth, PuntatoreEventi = @PuntatoreEventi, ContatoriEventi = @ContatoriEventi, ComandoReboot = @ComandoReboot, ValoreReboot = @ValoreReboot, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "DownloadEventi = @DownloadEventi, IndirizzoModbusParametro = @IndirizzoModbusParametro, Codice = @Codice, FunzioneLettura = @FunzioneLettura, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "EventiMax = @EventiMax, EventiLength = @EventiLength, IRPort = @IRPort, IdComandoResetEventi = @IdComandoResetEventi, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "IndirizzoAbilitazioneAreaMemoriaModem = @IndirizzoAbilitazioneAreaMemoriaModem, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "ValoreAbilitazioneAreaMemoriaModem = @ValoreAbilitazioneAreaMemoriaModem, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "IndirizzoSelezioneAreaMemoriaModem = @IndirizzoSelezioneAreaMemoriaModem, ValoreSelezioneAreaMemoriaModem = @ValoreSelezioneAreaMemoriaModem, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "it = @it, en = @en, fr = @fr, pl = @pl, es = @es, ru = @ru, vi = @vi, FwUpdateParametri = @FwUpdateParametri, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                         "& _ 
                "IdTabellaConfigurazione = @IdTabellaConfigurazione, IndirizzoMemoriaConfigurazione = @IndirizzoMemoriaConfigurazione"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)& _ 
                "WHERE        (IdModello = @IdModello)"
            Me._commandCollection(7).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdModello"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceModello"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "CodiceModello"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RevisioneDa"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "RevisioneDa"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@RevisioneA"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "RevisioneA"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdFamiglia"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@NomeFamiglia"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "NomeFamiglia"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModelloMisuraParAuth"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 50
            param.SourceColumn = "IdModelloMisuraParAuth"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@PuntatoreEventi"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "PuntatoreEventi"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ContatoriEventi"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "ContatoriEventi"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ComandoReboot"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "ComandoReboot"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ValoreReboot"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "ValoreReboot"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@DownloadEventi"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.Size = 2
            param.SourceColumn = "DownloadEventi"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoModbusParametro"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "IndirizzoModbusParametro"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Codice"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "Codice"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@FunzioneLettura"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.Size = 2
            param.SourceColumn = "FunzioneLettura"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@EventiMax"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "EventiMax"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@EventiLength"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "EventiLength"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IRPort"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.Size = 2
            param.SourceColumn = "IRPort"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdComandoResetEventi"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdComandoResetEventi"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoAbilitazioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "IndirizzoAbilitazioneAreaMemoriaModem"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ValoreAbilitazioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "ValoreAbilitazioneAreaMemoriaModem"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoSelezioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "IndirizzoSelezioneAreaMemoriaModem"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ValoreSelezioneAreaMemoriaModem"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "ValoreSelezioneAreaMemoriaModem"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@it"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 256
            param.SourceColumn = "it"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@en"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 256
            param.SourceColumn = "en"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@fr"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 256
            param.SourceColumn = "fr"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@pl"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 256
            param.SourceColumn = "pl"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@es"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 256
            param.SourceColumn = "es"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ru"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 256
            param.SourceColumn = "ru"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@vi"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 256
            param.SourceColumn = "vi"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@FwUpdateParametri"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "FwUpdateParametri"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdTabellaConfigurazione"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdTabellaConfigurazione"
            Me._commandCollection(7).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoMemoriaConfigurazione"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "IndirizzoMemoriaConfigurazione"
            Me._commandCollection(7).Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DataSet.ModelloDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As DataSet.ModelloDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DataSet.ModelloDataTable = New DataSet.ModelloDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByCodiceModelloRevisione(ByVal dataTable As DataSet.ModelloDataTable, ByVal CodiceModello As String, ByVal Revisione As Long) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (CodiceModello Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CodiceModello")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(CodiceModello,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Revisione,Long)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByCodiceModelloRevisione(ByVal CodiceModello As String, ByVal Revisione As Long) As DataSet.ModelloDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            If (CodiceModello Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CodiceModello")
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(CodiceModello,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Revisione,Long)
            Dim dataTable As DataSet.ModelloDataTable = New DataSet.ModelloDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByCodiceRevisione(ByVal dataTable As DataSet.ModelloDataTable, ByVal CodiceModello As String, ByVal Revisione As Long) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (CodiceModello Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(CodiceModello,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Revisione,Long)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByCodiceRevisione(ByVal CodiceModello As String, ByVal Revisione As Long) As DataSet.ModelloDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(3)
            If (CodiceModello Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(CodiceModello,String)
            End If
            Me.Adapter.SelectCommand.Parameters(1).Value = CType(Revisione,Long)
            Dim dataTable As DataSet.ModelloDataTable = New DataSet.ModelloDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByFamigliaCodiceRevisione(ByVal dataTable As DataSet.ModelloDataTable, ByVal CodiceFamiglia As Global.System.Nullable(Of Long), ByVal CodiceModello As String, ByVal Revisione As Long) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            If (CodiceFamiglia.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(CodiceFamiglia.Value,Long)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (CodiceModello Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(CodiceModello,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(Revisione,Long)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByFamigliaCodiceRevisione(ByVal CodiceFamiglia As Global.System.Nullable(Of Long), ByVal CodiceModello As String, ByVal Revisione As Long) As DataSet.ModelloDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(4)
            If (CodiceFamiglia.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(0).Value = CType(CodiceFamiglia.Value,Long)
            Else
                Me.Adapter.SelectCommand.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (CodiceModello Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(CodiceModello,String)
            End If
            Me.Adapter.SelectCommand.Parameters(2).Value = CType(Revisione,Long)
            Dim dataTable As DataSet.ModelloDataTable = New DataSet.ModelloDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByIdModello(ByVal dataTable As DataSet.ModelloDataTable, ByVal IdModello As Long) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(IdModello,Long)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], false)>  _
        Public Overloads Overridable Function GetDataByIdModello(ByVal IdModello As Long) As DataSet.ModelloDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(5)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(IdModello,Long)
            Dim dataTable As DataSet.ModelloDataTable = New DataSet.ModelloDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As DataSet.ModelloDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "Modello")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteAll() As Integer
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(1)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, false)>  _
        Public Overloads Overridable Function Insert1(ByVal IdModello As Long, ByVal CodiceModello As String, ByVal RevisioneDa As Long, ByVal RevisioneA As Long, ByVal IdFamiglia As Long, ByVal PuntatoreEventi As String, ByVal ContatoriEventi As String, ByVal ComandoReboot As String, ByVal ValoreReboot As Global.System.Nullable(Of Long), ByVal DownloadEventi As Short, ByVal IndirizzoModbusParametro As String, ByVal Codice As String, ByVal FunzioneLettura As Global.System.Nullable(Of Short), ByVal EventiMax As String, ByVal EventiLength As String, ByVal IRPort As Global.System.Nullable(Of Short), ByVal IdComandoResetEventi As Global.System.Nullable(Of Long), ByVal IndirizzoAbilitazioneAreaMemoriaModem As String, ByVal ValoreAbilitazioneAreaMemoriaModem As Global.System.Nullable(Of Long), ByVal IndirizzoSelezioneAreaMemoriaModem As String, ByVal ValoreSelezioneAreaMemoriaModem As Global.System.Nullable(Of Long), ByVal it As String, ByVal en As String, ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String, ByVal FwUpdateParametri As String, ByVal IdTabellaConfigurazione As Global.System.Nullable(Of Long), ByVal IndirizzoMemoriaConfigurazione As String, ByVal PswEn As String, ByVal PswUser As String, ByVal PswAdv As String, ByVal CCPosPayload As Global.System.Nullable(Of Long), ByVal FCPosPayload As Global.System.Nullable(Of Long), ByVal CustomerCode As Global.System.Nullable(Of Long), ByVal CodiceFamiglia As Global.System.Nullable(Of Long), ByVal NomeFamiglia As String, ByVal IdModelloMisuraParAuth As String) As Integer
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(6)
            command.Parameters(0).Value = CType(IdModello,Long)
            If (CodiceModello Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CodiceModello")
            Else
                command.Parameters(1).Value = CType(CodiceModello,String)
            End If
            command.Parameters(2).Value = CType(RevisioneDa,Long)
            command.Parameters(3).Value = CType(RevisioneA,Long)
            command.Parameters(4).Value = CType(IdFamiglia,Long)
            If (PuntatoreEventi Is Nothing) Then
                command.Parameters(5).Value = Global.System.DBNull.Value
            Else
                command.Parameters(5).Value = CType(PuntatoreEventi,String)
            End If
            If (ContatoriEventi Is Nothing) Then
                command.Parameters(6).Value = Global.System.DBNull.Value
            Else
                command.Parameters(6).Value = CType(ContatoriEventi,String)
            End If
            If (ComandoReboot Is Nothing) Then
                command.Parameters(7).Value = Global.System.DBNull.Value
            Else
                command.Parameters(7).Value = CType(ComandoReboot,String)
            End If
            If (ValoreReboot.HasValue = true) Then
                command.Parameters(8).Value = CType(ValoreReboot.Value,Long)
            Else
                command.Parameters(8).Value = Global.System.DBNull.Value
            End If
            command.Parameters(9).Value = CType(DownloadEventi,Short)
            If (IndirizzoModbusParametro Is Nothing) Then
                command.Parameters(10).Value = Global.System.DBNull.Value
            Else
                command.Parameters(10).Value = CType(IndirizzoModbusParametro,String)
            End If
            If (Codice Is Nothing) Then
                command.Parameters(11).Value = Global.System.DBNull.Value
            Else
                command.Parameters(11).Value = CType(Codice,String)
            End If
            If (FunzioneLettura.HasValue = true) Then
                command.Parameters(12).Value = CType(FunzioneLettura.Value,Short)
            Else
                command.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (EventiMax Is Nothing) Then
                command.Parameters(13).Value = Global.System.DBNull.Value
            Else
                command.Parameters(13).Value = CType(EventiMax,String)
            End If
            If (EventiLength Is Nothing) Then
                command.Parameters(14).Value = Global.System.DBNull.Value
            Else
                command.Parameters(14).Value = CType(EventiLength,String)
            End If
            If (IRPort.HasValue = true) Then
                command.Parameters(15).Value = CType(IRPort.Value,Short)
            Else
                command.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (IdComandoResetEventi.HasValue = true) Then
                command.Parameters(16).Value = CType(IdComandoResetEventi.Value,Long)
            Else
                command.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (IndirizzoAbilitazioneAreaMemoriaModem Is Nothing) Then
                command.Parameters(17).Value = Global.System.DBNull.Value
            Else
                command.Parameters(17).Value = CType(IndirizzoAbilitazioneAreaMemoriaModem,String)
            End If
            If (ValoreAbilitazioneAreaMemoriaModem.HasValue = true) Then
                command.Parameters(18).Value = CType(ValoreAbilitazioneAreaMemoriaModem.Value,Long)
            Else
                command.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (IndirizzoSelezioneAreaMemoriaModem Is Nothing) Then
                command.Parameters(19).Value = Global.System.DBNull.Value
            Else
                command.Parameters(19).Value = CType(IndirizzoSelezioneAreaMemoriaModem,String)
            End If
            If (ValoreSelezioneAreaMemoriaModem.HasValue = true) Then
                command.Parameters(20).Value = CType(ValoreSelezioneAreaMemoriaModem.Value,Long)
            Else
                command.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (it Is Nothing) Then
                Throw New Global.System.ArgumentNullException("it")
            Else
                command.Parameters(21).Value = CType(it,String)
            End If
            If (en Is Nothing) Then
                Throw New Global.System.ArgumentNullException("en")
            Else
                command.Parameters(22).Value = CType(en,String)
            End If
            If (fr Is Nothing) Then
                command.Parameters(23).Value = Global.System.DBNull.Value
            Else
                command.Parameters(23).Value = CType(fr,String)
            End If
            If (pl Is Nothing) Then
                command.Parameters(24).Value = Global.System.DBNull.Value
            Else
                command.Parameters(24).Value = CType(pl,String)
            End If
            If (es Is Nothing) Then
                command.Parameters(25).Value = Global.System.DBNull.Value
            Else
                command.Parameters(25).Value = CType(es,String)
            End If
            If (ru Is Nothing) Then
                command.Parameters(26).Value = Global.System.DBNull.Value
            Else
                command.Parameters(26).Value = CType(ru,String)
            End If
            If (vi Is Nothing) Then
                command.Parameters(27).Value = Global.System.DBNull.Value
            Else
                command.Parameters(27).Value = CType(vi,String)
            End If
            If (FwUpdateParametri Is Nothing) Then
                command.Parameters(28).Value = Global.System.DBNull.Value
            Else
                command.Parameters(28).Value = CType(FwUpdateParametri,String)
            End If
            If (IdTabellaConfigurazione.HasValue = true) Then
                command.Parameters(29).Value = CType(IdTabellaConfigurazione.Value,Long)
            Else
                command.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (IndirizzoMemoriaConfigurazione Is Nothing) Then
                command.Parameters(30).Value = Global.System.DBNull.Value
            Else
                command.Parameters(30).Value = CType(IndirizzoMemoriaConfigurazione,String)
            End If
            If (PswEn Is Nothing) Then
                command.Parameters(31).Value = Global.System.DBNull.Value
            Else
                command.Parameters(31).Value = CType(PswEn,String)
            End If
            If (PswUser Is Nothing) Then
                command.Parameters(32).Value = Global.System.DBNull.Value
            Else
                command.Parameters(32).Value = CType(PswUser,String)
            End If
            If (PswAdv Is Nothing) Then
                command.Parameters(33).Value = Global.System.DBNull.Value
            Else
                command.Parameters(33).Value = CType(PswAdv,String)
            End If
            If (CCPosPayload.HasValue = true) Then
                command.Parameters(34).Value = CType(CCPosPayload.Value,Long)
            Else
                command.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (FCPosPayload.HasValue = true) Then
                command.Parameters(35).Value = CType(FCPosPayload.Value,Long)
            Else
                command.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (CustomerCode.HasValue = true) Then
                command.Parameters(36).Value = CType(CustomerCode.Value,Long)
            Else
                command.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (CodiceFamiglia.HasValue = true) Then
                command.Parameters(37).Value = CType(CodiceFamiglia.Value,Long)
            Else
                command.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (NomeFamiglia Is Nothing) Then
                Throw New Global.System.ArgumentNullException("NomeFamiglia")
            Else
                command.Parameters(38).Value = CType(NomeFamiglia,String)
            End If
            If (IdModelloMisuraParAuth Is Nothing) Then
                command.Parameters(39).Value = Global.System.DBNull.Value
            Else
                command.Parameters(39).Value = CType(IdModelloMisuraParAuth,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, false)>  _
        Public Overloads Overridable Function Update1(ByVal IdModello As Long, ByVal CodiceModello As String, ByVal RevisioneDa As Long, ByVal RevisioneA As Long, ByVal IdFamiglia As Long, ByVal NomeFamiglia As String, ByVal IdModelloMisuraParAuth As String, ByVal PuntatoreEventi As String, ByVal ContatoriEventi As String, ByVal ComandoReboot As String, ByVal ValoreReboot As Global.System.Nullable(Of Long), ByVal DownloadEventi As Short, ByVal IndirizzoModbusParametro As String, ByVal Codice As String, ByVal FunzioneLettura As Global.System.Nullable(Of Short), ByVal EventiMax As String, ByVal EventiLength As String, ByVal IRPort As Global.System.Nullable(Of Short), ByVal IdComandoResetEventi As Global.System.Nullable(Of Long), ByVal IndirizzoAbilitazioneAreaMemoriaModem As String, ByVal ValoreAbilitazioneAreaMemoriaModem As Global.System.Nullable(Of Long), ByVal IndirizzoSelezioneAreaMemoriaModem As String, ByVal ValoreSelezioneAreaMemoriaModem As Global.System.Nullable(Of Long), ByVal it As String, ByVal en As String, ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String, ByVal FwUpdateParametri As String, ByVal IdTabellaConfigurazione As Global.System.Nullable(Of Long), ByVal IndirizzoMemoriaConfigurazione As String) As Integer
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(7)
            command.Parameters(0).Value = CType(IdModello,Long)
            If (CodiceModello Is Nothing) Then
                Throw New Global.System.ArgumentNullException("CodiceModello")
            Else
                command.Parameters(1).Value = CType(CodiceModello,String)
            End If
            command.Parameters(2).Value = CType(RevisioneDa,Long)
            command.Parameters(3).Value = CType(RevisioneA,Long)
            command.Parameters(4).Value = CType(IdFamiglia,Long)
            If (NomeFamiglia Is Nothing) Then
                Throw New Global.System.ArgumentNullException("NomeFamiglia")
            Else
                command.Parameters(5).Value = CType(NomeFamiglia,String)
            End If
            If (IdModelloMisuraParAuth Is Nothing) Then
                command.Parameters(6).Value = Global.System.DBNull.Value
            Else
                command.Parameters(6).Value = CType(IdModelloMisuraParAuth,String)
            End If
            If (PuntatoreEventi Is Nothing) Then
                command.Parameters(7).Value = Global.System.DBNull.Value
            Else
                command.Parameters(7).Value = CType(PuntatoreEventi,String)
            End If
            If (ContatoriEventi Is Nothing) Then
                command.Parameters(8).Value = Global.System.DBNull.Value
            Else
                command.Parameters(8).Value = CType(ContatoriEventi,String)
            End If
            If (ComandoReboot Is Nothing) Then
                command.Parameters(9).Value = Global.System.DBNull.Value
            Else
                command.Parameters(9).Value = CType(ComandoReboot,String)
            End If
            If (ValoreReboot.HasValue = true) Then
                command.Parameters(10).Value = CType(ValoreReboot.Value,Long)
            Else
                command.Parameters(10).Value = Global.System.DBNull.Value
            End If
            command.Parameters(11).Value = CType(DownloadEventi,Short)
            If (IndirizzoModbusParametro Is Nothing) Then
                command.Parameters(12).Value = Global.System.DBNull.Value
            Else
                command.Parameters(12).Value = CType(IndirizzoModbusParametro,String)
            End If
            If (Codice Is Nothing) Then
                command.Parameters(13).Value = Global.System.DBNull.Value
            Else
                command.Parameters(13).Value = CType(Codice,String)
            End If
            If (FunzioneLettura.HasValue = true) Then
                command.Parameters(14).Value = CType(FunzioneLettura.Value,Short)
            Else
                command.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (EventiMax Is Nothing) Then
                command.Parameters(15).Value = Global.System.DBNull.Value
            Else
                command.Parameters(15).Value = CType(EventiMax,String)
            End If
            If (EventiLength Is Nothing) Then
                command.Parameters(16).Value = Global.System.DBNull.Value
            Else
                command.Parameters(16).Value = CType(EventiLength,String)
            End If
            If (IRPort.HasValue = true) Then
                command.Parameters(17).Value = CType(IRPort.Value,Short)
            Else
                command.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (IdComandoResetEventi.HasValue = true) Then
                command.Parameters(18).Value = CType(IdComandoResetEventi.Value,Long)
            Else
                command.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (IndirizzoAbilitazioneAreaMemoriaModem Is Nothing) Then
                command.Parameters(19).Value = Global.System.DBNull.Value
            Else
                command.Parameters(19).Value = CType(IndirizzoAbilitazioneAreaMemoriaModem,String)
            End If
            If (ValoreAbilitazioneAreaMemoriaModem.HasValue = true) Then
                command.Parameters(20).Value = CType(ValoreAbilitazioneAreaMemoriaModem.Value,Long)
            Else
                command.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (IndirizzoSelezioneAreaMemoriaModem Is Nothing) Then
                command.Parameters(21).Value = Global.System.DBNull.Value
            Else
                command.Parameters(21).Value = CType(IndirizzoSelezioneAreaMemoriaModem,String)
            End If
            If (ValoreSelezioneAreaMemoriaModem.HasValue = true) Then
                command.Parameters(22).Value = CType(ValoreSelezioneAreaMemoriaModem.Value,Long)
            Else
                command.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (it Is Nothing) Then
                Throw New Global.System.ArgumentNullException("it")
            Else
                command.Parameters(23).Value = CType(it,String)
            End If
            If (en Is Nothing) Then
                Throw New Global.System.ArgumentNullException("en")
            Else
                command.Parameters(24).Value = CType(en,String)
            End If
            If (fr Is Nothing) Then
                command.Parameters(25).Value = Global.System.DBNull.Value
            Else
                command.Parameters(25).Value = CType(fr,String)
            End If
            If (pl Is Nothing) Then
                command.Parameters(26).Value = Global.System.DBNull.Value
            Else
                command.Parameters(26).Value = CType(pl,String)
            End If
            If (es Is Nothing) Then
                command.Parameters(27).Value = Global.System.DBNull.Value
            Else
                command.Parameters(27).Value = CType(es,String)
            End If
            If (ru Is Nothing) Then
                command.Parameters(28).Value = Global.System.DBNull.Value
            Else
                command.Parameters(28).Value = CType(ru,String)
            End If
            If (vi Is Nothing) Then
                command.Parameters(29).Value = Global.System.DBNull.Value
            Else
                command.Parameters(29).Value = CType(vi,String)
            End If
            If (FwUpdateParametri Is Nothing) Then
                command.Parameters(30).Value = Global.System.DBNull.Value
            Else
                command.Parameters(30).Value = CType(FwUpdateParametri,String)
            End If
            If (IdTabellaConfigurazione.HasValue = true) Then
                command.Parameters(31).Value = CType(IdTabellaConfigurazione.Value,Long)
            Else
                command.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (IndirizzoMemoriaConfigurazione Is Nothing) Then
                command.Parameters(32).Value = Global.System.DBNull.Value
            Else
                command.Parameters(32).Value = CType(IndirizzoMemoriaConfigurazione,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
    End Class
    
End Namespace
