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
    Public Class Canale_CRUD_TableAdapter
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
            tableMapping.DataSetTable = "Canale_CRUD"
            tableMapping.ColumnMappings.Add("IdCanale", "IdCanale")
            tableMapping.ColumnMappings.Add("Stato", "Stato")
            tableMapping.ColumnMappings.Add("Descrizione", "Descrizione")
            tableMapping.ColumnMappings.Add("Porta", "Porta")
            tableMapping.ColumnMappings.Add("Velocita", "Velocita")
            tableMapping.ColumnMappings.Add("Formato", "Formato")
            tableMapping.ColumnMappings.Add("Parita", "Parita")
            tableMapping.ColumnMappings.Add("StopBit", "StopBit")
            tableMapping.ColumnMappings.Add("ProtocolloModbus", "ProtocolloModbus")
            tableMapping.ColumnMappings.Add("NumeroTelefono", "NumeroTelefono")
            tableMapping.ColumnMappings.Add("UltimoIndirizzoIpIn", "UltimoIndirizzoIpIn")
            tableMapping.ColumnMappings.Add("KeepAlive", "KeepAlive")
            tableMapping.ColumnMappings.Add("StatoDescrizione", "StatoDescrizione")
            tableMapping.ColumnMappings.Add("IndirizzoIP", "IndirizzoIP")
            tableMapping.ColumnMappings.Add("Seriale", "Seriale")
            tableMapping.ColumnMappings.Add("VelocitaDescrizione", "VelocitaDescrizione")
            tableMapping.ColumnMappings.Add("FormatoDescrizione", "FormatoDescrizione")
            tableMapping.ColumnMappings.Add("ParitaDescrizione", "ParitaDescrizione")
            tableMapping.ColumnMappings.Add("StopBitDescrizione", "StopBitDescrizione")
            tableMapping.ColumnMappings.Add("ProtocolloModbusDescrizione", "ProtocolloModbusDescrizione")
            tableMapping.ColumnMappings.Add("KeepAliveDescrizione", "KeepAliveDescrizione")
            tableMapping.ColumnMappings.Add("StringaInitModem", "StringaInitModem")
            Me._adapter.TableMappings.Add(tableMapping)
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
            Me._commandCollection = New Global.System.Data.SQLite.SQLiteCommand(4) {}
            Me._commandCollection(0) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT	C.IdCanale AS IdCanale,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.Stato AS Stato,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		E1.D AS StatoDescrizio"& _ 
                "ne,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.Descrizione AS Descrizione,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(C.Ind"& _ 
                "irizzoIP,'') AS IndirizzoIP,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.Porta AS Porta,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(C.Seriale,'') AS "& _ 
                "Seriale,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.Velocita AS Velocita,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(E2.D,'') AS "& _ 
                "VelocitaDescrizione,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.Formato AS Formato,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(E3.D,'') AS For"& _ 
                "matoDescrizione,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.Parita AS Parita,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(E4.D,'') AS Parit"& _ 
                "aDescrizione,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.StopBit AS StopBit,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(E5.D,'') AS StopBitD"& _ 
                "escrizione,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.ProtocolloModbus AS ProtocolloModbus,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(E6.D"& _ 
                ",'') AS ProtocolloModbusDescrizione,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                     C.StringaInitModem AS StringaInitModem,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.NumeroTelefono AS NumeroTelefono,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.UltimoIndirizzoIpIn AS UltimoIndirizzoIpIn,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.KeepAlive AS "& _ 
                "KeepAlive,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(E7.D,'') AS KeepAliveDescrizione"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM Canale"& _ 
                " AS C	INNER JOIN (SELECT IDElenco,en AS D FROM Elenco WHERE Classe='Stato') AS E1 ON C.Stato=E1.IDElenco "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"					LEFT JOIN (SELECT IDElen"& _ 
                "co,en AS D FROM Elenco WHERE Classe='VelocitaSeriale') AS E2 ON C.Velocita=E2.IDElenco "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"					LEFT JOIN (SELECT IDElenco,en AS D FROM Ele"& _ 
                "nco WHERE Classe='DataSeriale') AS E3 ON C.Formato=E3.IDElenco "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"					LEFT JOIN (SELECT IDElenco,en AS D FROM Elenco WHERE Classe="& _ 
                "'Parita') AS E4 ON C.Parita=E4.IDElenco "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"					LEFT JOIN (SELECT IDElenco,en AS D FROM Elenco WHERE Classe='StopSer"& _ 
                "iale') AS E5 ON C.StopBit=E5.IDElenco "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"					INNER JOIN (SELECT IDElenco,en AS D FROM Elenco WHERE Classe='Modbus"& _ 
                "Protocol') AS E6 ON C.ProtocolloModbus=E6.IDElenco "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"					INNER JOIN (SELECT IDElenco,en AS D FROM Elenco WHERE Classe='Boolea"& _ 
                "n') AS E7 ON C.KeepAlive=E7.IDElenco"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE C.Stato=1"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY C.IdCanale "& _ 
                " DESC"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "DELETE FROM [main].[sqlite_default_schema].[Canale] WHERE [IdCanale] = @Orig"& _ 
                "inal_IdCanale"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.System.Data.SQLite.SQLiteParameter = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdCanale"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdCanale"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._commandCollection(1).Parameters.Add(param)
            Me._commandCollection(2) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "SELECT	C.IdCanale AS IdCanale,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.Stato AS Stato,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		E1.D AS StatoDescrizio"& _ 
                "ne,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.Descrizione AS Descrizione,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(C.Ind"& _ 
                "irizzoIP,'') AS IndirizzoIP,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.Porta AS Porta,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(C.Seriale,'') AS "& _ 
                "Seriale,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.Velocita AS Velocita,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(E2.D,'') AS "& _ 
                "VelocitaDescrizione,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.Formato AS Formato,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(E3.D,'') AS For"& _ 
                "matoDescrizione,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.Parita AS Parita,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(E4.D,'') AS Parit"& _ 
                "aDescrizione,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.StopBit AS StopBit,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(E5.D,'') AS StopBitD"& _ 
                "escrizione,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.ProtocolloModbus AS ProtocolloModbus,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(E6.D"& _ 
                ",'') AS ProtocolloModbusDescrizione,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                                     C.StringaInitModem AS StringaInitModem,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.NumeroTelefono AS NumeroTelefono,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.UltimoIndirizzoIpIn AS UltimoIndirizzoIpIn,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		C.KeepAlive AS "& _ 
                "KeepAlive,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"		IFNULL(E7.D,'') AS KeepAliveDescrizione"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM Canale"& _ 
                " AS C	INNER JOIN (SELECT IDElenco,en AS D FROM Elenco WHERE Classe='Stato') AS E1 ON C.Stato=E1.IDElenco "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"					LEFT JOIN (SELECT IDElen"& _ 
                "co,en AS D FROM Elenco WHERE Classe='VelocitaSeriale') AS E2 ON C.Velocita=E2.IDElenco "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"					LEFT JOIN (SELECT IDElenco,en AS D FROM Ele"& _ 
                "nco WHERE Classe='DataSeriale') AS E3 ON C.Formato=E3.IDElenco "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"					LEFT JOIN (SELECT IDElenco,en AS D FROM Elenco WHERE Classe="& _ 
                "'Parita') AS E4 ON C.Parita=E4.IDElenco "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"					LEFT JOIN (SELECT IDElenco,en AS D FROM Elenco WHERE Classe='StopSer"& _ 
                "iale') AS E5 ON C.StopBit=E5.IDElenco "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"					INNER JOIN (SELECT IDElenco,en AS D FROM Elenco WHERE Classe='Modbus"& _ 
                "Protocol') AS E6 ON C.ProtocolloModbus=E6.IDElenco "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"					INNER JOIN (SELECT IDElenco,en AS D FROM Elenco WHERE Classe='Boolea"& _ 
                "n') AS E7 ON C.KeepAlive=E7.IDElenco"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"WHERE C.IdCanale = @IdCanale"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"ORDER BY C.Descri"& _ 
                "zione"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdCanale"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdCanale"
            Me._commandCollection(2).Parameters.Add(param)
            Me._commandCollection(3) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "INSERT INTO [main].[sqlite_default_schema].[Canale] ([Stato], [Descrizione], ["& _ 
                "IndirizzoIP], [Porta], [Seriale], [Velocita], [Formato], [Parita], [StopBit], ["& _ 
                "ProtocolloModbus], [NumeroTelefono], [UltimoIndirizzoIpIn], [KeepAlive], [Strin"& _ 
                "gaInitModem]) VALUES (@Stato, @Descrizione, @IndirizzoIP, @Porta, @Seriale, @Vel"& _ 
                "ocita, @Formato, @Parita, @StopBit, @ProtocolloModbus, @NumeroTelefono, @UltimoI"& _ 
                "ndirizzoIpIn, @KeepAlive, @StringaInitModem)"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Stato"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "Stato"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Descrizione"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "Descrizione"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoIP"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "IndirizzoIP"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Porta"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "Porta"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Seriale"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "Seriale"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Velocita"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "Velocita"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Formato"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "Formato"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Parita"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "Parita"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@StopBit"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "StopBit"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ProtocolloModbus"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "ProtocolloModbus"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@NumeroTelefono"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "NumeroTelefono"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@UltimoIndirizzoIpIn"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "UltimoIndirizzoIpIn"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@KeepAlive"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "KeepAlive"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@StringaInitModem"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "StringaInitModem"
            Me._commandCollection(3).Parameters.Add(param)
            Me._commandCollection(4) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(4).Connection = Me.Connection
            Me._commandCollection(4).CommandText = "UPDATE [main].[sqlite_default_schema].[Canale] SET [Stato] = @Stato, [Descrizio"& _ 
                "ne] = @Descrizione, [IndirizzoIP] = @IndirizzoIP, [Porta] = @Porta, [Seriale] = "& _ 
                "@Seriale, [Velocita] = @Velocita, [Formato] = @Formato, [Parita] = @Parita, [Sto"& _ 
                "pBit] = @StopBit, [ProtocolloModbus] = @ProtocolloModbus, [NumeroTelefono] = @Nu"& _ 
                "meroTelefono, [UltimoIndirizzoIpIn] = @UltimoIndirizzoIpIn, [KeepAlive] = @KeepA"& _ 
                "live, [StringaInitModem] = @StringaInitModem WHERE [IdCanale] = @IdCanale"
            Me._commandCollection(4).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Stato"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "Stato"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Descrizione"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "Descrizione"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoIP"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "IndirizzoIP"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Porta"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "Porta"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Seriale"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "Seriale"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Velocita"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "Velocita"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Formato"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "Formato"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Parita"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "Parita"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@StopBit"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "StopBit"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ProtocolloModbus"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "ProtocolloModbus"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@NumeroTelefono"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "NumeroTelefono"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@UltimoIndirizzoIpIn"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "UltimoIndirizzoIpIn"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@KeepAlive"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "KeepAlive"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@StringaInitModem"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "StringaInitModem"
            Me._commandCollection(4).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdCanale"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdCanale"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._commandCollection(4).Parameters.Add(param)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DataSet.Canale_CRUDDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As DataSet.Canale_CRUDDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DataSet.Canale_CRUDDataTable = New DataSet.Canale_CRUDDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, false)>  _
        Public Overloads Overridable Function FillByIdCanale(ByVal dataTable As DataSet.Canale_CRUDDataTable, ByVal IdCanale As Long) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(IdCanale,Long)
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
        Public Overloads Overridable Function GetDataByIdCanale(ByVal IdCanale As Long) As DataSet.Canale_CRUDDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(2)
            Me.Adapter.SelectCommand.Parameters(0).Value = CType(IdCanale,Long)
            Dim dataTable As DataSet.Canale_CRUDDataTable = New DataSet.Canale_CRUDDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function Delete1(ByVal Original_IdCanale As Long) As Integer
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(1)
            command.Parameters(0).Value = CType(Original_IdCanale,Long)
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
        Public Overloads Overridable Function Insert1(ByVal Stato As Long, ByVal Descrizione As String, ByVal IndirizzoIP As String, ByVal Porta As Global.System.Nullable(Of Long), ByVal Seriale As String, ByVal Velocita As Global.System.Nullable(Of Long), ByVal Formato As Global.System.Nullable(Of Long), ByVal Parita As Global.System.Nullable(Of Long), ByVal StopBit As Global.System.Nullable(Of Long), ByVal ProtocolloModbus As Long, ByVal NumeroTelefono As String, ByVal UltimoIndirizzoIpIn As String, ByVal KeepAlive As Global.System.Nullable(Of Long), ByVal StringaInitModem As String) As Integer
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(3)
            command.Parameters(0).Value = CType(Stato,Long)
            If (Descrizione Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Descrizione")
            Else
                command.Parameters(1).Value = CType(Descrizione,String)
            End If
            If (IndirizzoIP Is Nothing) Then
                command.Parameters(2).Value = Global.System.DBNull.Value
            Else
                command.Parameters(2).Value = CType(IndirizzoIP,String)
            End If
            If (Porta.HasValue = true) Then
                command.Parameters(3).Value = CType(Porta.Value,Long)
            Else
                command.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Seriale Is Nothing) Then
                command.Parameters(4).Value = Global.System.DBNull.Value
            Else
                command.Parameters(4).Value = CType(Seriale,String)
            End If
            If (Velocita.HasValue = true) Then
                command.Parameters(5).Value = CType(Velocita.Value,Long)
            Else
                command.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Formato.HasValue = true) Then
                command.Parameters(6).Value = CType(Formato.Value,Long)
            Else
                command.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Parita.HasValue = true) Then
                command.Parameters(7).Value = CType(Parita.Value,Long)
            Else
                command.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (StopBit.HasValue = true) Then
                command.Parameters(8).Value = CType(StopBit.Value,Long)
            Else
                command.Parameters(8).Value = Global.System.DBNull.Value
            End If
            command.Parameters(9).Value = CType(ProtocolloModbus,Long)
            If (NumeroTelefono Is Nothing) Then
                command.Parameters(10).Value = Global.System.DBNull.Value
            Else
                command.Parameters(10).Value = CType(NumeroTelefono,String)
            End If
            If (UltimoIndirizzoIpIn Is Nothing) Then
                command.Parameters(11).Value = Global.System.DBNull.Value
            Else
                command.Parameters(11).Value = CType(UltimoIndirizzoIpIn,String)
            End If
            If (KeepAlive.HasValue = true) Then
                command.Parameters(12).Value = CType(KeepAlive.Value,Long)
            Else
                command.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (StringaInitModem Is Nothing) Then
                command.Parameters(13).Value = Global.System.DBNull.Value
            Else
                command.Parameters(13).Value = CType(StringaInitModem,String)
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
        Public Overloads Overridable Function Update1(ByVal Stato As Long, ByVal Descrizione As String, ByVal IndirizzoIP As String, ByVal Porta As Global.System.Nullable(Of Long), ByVal Seriale As String, ByVal Velocita As Global.System.Nullable(Of Long), ByVal Formato As Global.System.Nullable(Of Long), ByVal Parita As Global.System.Nullable(Of Long), ByVal StopBit As Global.System.Nullable(Of Long), ByVal ProtocolloModbus As Long, ByVal NumeroTelefono As String, ByVal UltimoIndirizzoIpIn As String, ByVal KeepAlive As Global.System.Nullable(Of Long), ByVal StringaInitModem As String, ByVal IdCanale As Long) As Integer
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(4)
            command.Parameters(0).Value = CType(Stato,Long)
            If (Descrizione Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Descrizione")
            Else
                command.Parameters(1).Value = CType(Descrizione,String)
            End If
            If (IndirizzoIP Is Nothing) Then
                command.Parameters(2).Value = Global.System.DBNull.Value
            Else
                command.Parameters(2).Value = CType(IndirizzoIP,String)
            End If
            If (Porta.HasValue = true) Then
                command.Parameters(3).Value = CType(Porta.Value,Long)
            Else
                command.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Seriale Is Nothing) Then
                command.Parameters(4).Value = Global.System.DBNull.Value
            Else
                command.Parameters(4).Value = CType(Seriale,String)
            End If
            If (Velocita.HasValue = true) Then
                command.Parameters(5).Value = CType(Velocita.Value,Long)
            Else
                command.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (Formato.HasValue = true) Then
                command.Parameters(6).Value = CType(Formato.Value,Long)
            Else
                command.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (Parita.HasValue = true) Then
                command.Parameters(7).Value = CType(Parita.Value,Long)
            Else
                command.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (StopBit.HasValue = true) Then
                command.Parameters(8).Value = CType(StopBit.Value,Long)
            Else
                command.Parameters(8).Value = Global.System.DBNull.Value
            End If
            command.Parameters(9).Value = CType(ProtocolloModbus,Long)
            If (NumeroTelefono Is Nothing) Then
                command.Parameters(10).Value = Global.System.DBNull.Value
            Else
                command.Parameters(10).Value = CType(NumeroTelefono,String)
            End If
            If (UltimoIndirizzoIpIn Is Nothing) Then
                command.Parameters(11).Value = Global.System.DBNull.Value
            Else
                command.Parameters(11).Value = CType(UltimoIndirizzoIpIn,String)
            End If
            If (KeepAlive.HasValue = true) Then
                command.Parameters(12).Value = CType(KeepAlive.Value,Long)
            Else
                command.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (StringaInitModem Is Nothing) Then
                command.Parameters(13).Value = Global.System.DBNull.Value
            Else
                command.Parameters(13).Value = CType(StringaInitModem,String)
            End If
            command.Parameters(14).Value = CType(IdCanale,Long)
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
