Imports System.Data.Common

Namespace DataSetTableAdapters

    ''' <summary>
    ''' Data access for the Comando table. It loads the table into DataSet.ComandoDataTable, writes
    ''' row changes back, and offers direct insert, update-by-key and delete-all calls. The adapter,
    ''' the connection and the commands are each built on first use, and all of them share one
    ''' connection.
    ''' </summary>
    <Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),
     Global.System.ComponentModel.ToolboxItem(True),
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),
     Global.System.ComponentModel.DataObjectAttribute(True)>
    Public Class Comando_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Built on first read of Adapter. Fill, GetData and the Update overloads all work through
        ''' this one instance.
        ''' </summary>
        Private WithEvents _adapter As System.Data.SQLite.SQLiteDataAdapter
        ''' <summary>
        ''' One connection is shared by every command here. A caller that opens it keeps it open
        ''' across Fill, Update, DeleteAll, Insert1 and Update1, because none of them closes a
        ''' connection they found open.
        ''' </summary>
        Private _connection As System.Data.SQLite.SQLiteConnection
        ''' <summary>
        ''' Kept so the Transaction getter can return it; the setter also copies it onto every
        ''' command. Nothing in this class commits, rolls back or disposes it, so that stays with
        ''' whoever began it on the shared connection. It starts as Nothing, and until one is
        ''' assigned each statement runs on its own in SQLite's autocommit mode.
        ''' </summary>
        Private _transaction As System.Data.SQLite.SQLiteTransaction
        ''' <summary>
        ''' Slots are fixed: 0 selects all rows, 1 deletes all rows, 2 inserts, 3 updates by key.
        ''' Fill, GetData, DeleteAll, Insert1 and Update1 pick their command by these indexes, so
        ''' reordering the slots breaks them.
        ''' </summary>
        Private _commandCollection() As System.Data.SQLite.SQLiteCommand
        ''' <summary>
        ''' Only Fill reads this flag. GetData always works on a new table, and the Update
        ''' overloads, DeleteAll, Insert1 and Update1 never look at it.
        ''' </summary>
        Private _clearBeforeFill As Boolean

        ''' <summary>
        ''' The constructor builds nothing beyond the flag. Adapter, connection and commands stay
        ''' Nothing until the first read of Adapter, Connection or CommandCollection, so creating an
        ''' instance opens no database and does not yet read the connection string from the
        ''' settings.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Sub New()
            MyBase.New()
            ' True by default, so Fill replaces the table's contents. Set it to False to let
            ' repeated Fill calls add to rows already loaded.
            Me.ClearBeforeFill = True
        End Sub

        ''' <summary>
        ''' Protected Friend, so code in the same assembly or a subclass can reach the adapter, for
        ''' example to handle its RowUpdated event or adjust the generated commands. The instance is
        ''' built once and never replaced, so such changes carry into every later Fill, GetData and
        ''' Update call on this object.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SQLite.SQLiteDataAdapter
            Get
                ' InitAdapter reads Connection, so the first use of Adapter may also create the
                ' connection from the settings string.
                If (Me._adapter Is Nothing) Then
                    ' Runs at most once per instance. Afterwards _adapter is set and this branch
                    ' is skipped. The adapter has no SelectCommand until Fill or GetData first
                    ' assigns one.
                    Me.InitAdapter()
                End If
                Return Me._adapter
            End Get
        End Property

        ''' <summary>
        ''' Friend, so only code in this assembly can swap the connection. To run several calls in
        ''' one transaction: read Connection, open it, begin a transaction on it, assign it to
        ''' Transaction, make the calls, then commit and close. Every call leaves an open connection
        ''' open, so all of them share that transaction.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Friend Property Connection() As Global.System.Data.SQLite.SQLiteConnection
            Get
                ' Created from the settings string on first read. InitAdapter and
                ' InitCommandCollection both read this property, so the first use of either may
                ' create the connection.
                If (Me._connection Is Nothing) Then
                    ' InitConnection writes the field directly and does not go through the setter,
                    ' so no command is repointed here. Commands built later take the connection
                    ' through this getter instead.
                    Me.InitConnection()
                End If
                Return Me._connection
            End Get
            Set(ByVal value As Global.System.Data.SQLite.SQLiteConnection)
                ' Stored before the reads below. Those reads may build the adapter or the command
                ' collection, and the builders then take this connection from the field instead of
                ' creating one from the settings string.
                Me._connection = value
                ' Every command keeps its own Connection reference, so each one is repointed here.
                ' A command left out would keep running on the previous connection.
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    ' InsertCommand, DeleteCommand and UpdateCommand are the statements the Update
                    ' overloads run. On a new instance, reading Me.Adapter here first builds them;
                    ' they already point at value because the field was just assigned, so these
                    ' assignments only repeat it.
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    ' DeleteCommand is repointed as well, so rows deleted through Update go to the
                    ' database behind value.
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' Fill and GetData use CommandCollection(0) as the select command, so this loop
                ' also moves the select command to the new connection.
                Dim i As Integer = 0
                ' After the first read the array is cached, so the loop always covers the four
                ' slots. Assigning Nothing clears the field and every command's connection. The
                ' getter would then build a fresh connection from the settings, but the commands
                ' hold Nothing until a connection is set again.
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i), Global.System.Data.SQLite.SQLiteCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property

        ''' <summary>
        ''' The getter returns only what was last assigned. It does not check that the transaction
        ''' is still active or that it was begun on Connection. Assigning Nothing removes the
        ''' transaction from every command, so later statements run on their own again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Friend Property Transaction() As Global.System.Data.SQLite.SQLiteTransaction
            Get
                Return Me._transaction
            End Get
            Set(ByVal value As Global.System.Data.SQLite.SQLiteTransaction)
                ' Reading CommandCollection and Adapter below builds them if needed, so every
                ' command, the select one included, carries this transaction. The commands run on
                ' the connection held in Connection, so the transaction should come from that
                ' connection.
                Me._transaction = value
                Dim i As Integer = 0
                ' Unlike the loop in the Connection setter, this loop does not test for Nothing.
                ' InitCommandCollection fills all four slots, so no entry is Nothing when it runs.
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                ' The Adapter getter builds the adapter when it is missing, so the test on Adapter
                ' always passes. The test that decides is the one on each write command.
                If ((Not (Me.Adapter) Is Nothing) _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing) _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing) _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property

        ''' <summary>
        ''' Protected, so a subclass can read and change the entries. Fill, GetData, DeleteAll,
        ''' Insert1 and Update1 fetch their entry on every call, so a replaced command takes effect
        ''' from the next call.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SQLite.SQLiteCommand()
            Get
                ' Built on first read. The Connection and Transaction setters also read this
                ' property, so setting either one builds all four commands.
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection()
                End If
                Return Me._commandCollection
            End Get
        End Property

        ''' <summary>
        ''' A plain flag with no checks; changing it affects only later Fill calls. With False, rows
        ''' whose primary key is already in the DataTable are refreshed in place instead of
        ''' duplicated, because DataAdapter.Fill merges on the key when the table defines one.
        ''' Without a key, each repeated fill appends another copy of every row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(ByVal value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property

        ''' <summary>
        ''' Called only from the Adapter getter, and only once. It reads Me.Connection for each of
        ''' the three write commands, so they all start on the connection current at that moment. A
        ''' connection assigned later reaches them through the Connection setter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Private Sub InitAdapter()
            ' Builds the table mapping and the insert, update and delete commands used by the
            ' Update overloads. The select command is not set here; Fill and GetData assign it.
            Me._adapter = New Global.System.Data.SQLite.SQLiteDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' A fill that names no table produces a source table called "Table", and this mapping
            ' routes it into the Comando DataTable. Every column keeps its own name on both sides.
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Comando"
            ' The 18 mappings cover exactly the 18 columns that the select in CommandCollection(0)
            ' lists and that the insert writes. A column added to Comando should be added here, to
            ' that select, and to each command below, so that Fill and Update keep handling the
            ' same set of columns.
            tableMapping.ColumnMappings.Add("IdModelloComando", "IdModelloComando")
            tableMapping.ColumnMappings.Add("IdFamiglia", "IdFamiglia")
            tableMapping.ColumnMappings.Add("CodiceModello", "CodiceModello")
            tableMapping.ColumnMappings.Add("IdModello", "IdModello")
            tableMapping.ColumnMappings.Add("IdComando", "IdComando")
            tableMapping.ColumnMappings.Add("IdIndirizzoComando", "IdIndirizzoComando")
            tableMapping.ColumnMappings.Add("IndirizzoModbus", "IndirizzoModbus")
            tableMapping.ColumnMappings.Add("Valore", "Valore")
            tableMapping.ColumnMappings.Add("IdDizionario", "IdDizionario")
            tableMapping.ColumnMappings.Add("Classe", "Classe")
            tableMapping.ColumnMappings.Add("it", "it")
            tableMapping.ColumnMappings.Add("en", "en")
            tableMapping.ColumnMappings.Add("fr", "fr")
            tableMapping.ColumnMappings.Add("pl", "pl")
            tableMapping.ColumnMappings.Add("es", "es")
            tableMapping.ColumnMappings.Add("ru", "ru")
            tableMapping.ColumnMappings.Add("vi", "vi")
            ' Psw is mapped like the other columns, so Fill loads it into the DataTable and the
            ' adapter's insert and update write it back from there.
            tableMapping.ColumnMappings.Add("Psw", "Psw")
            Me._adapter.TableMappings.Add(tableMapping)
            ' Delete and update use optimistic concurrency. The WHERE clause requires every column
            ' to still hold the row's Original value. If another writer changed or removed the
            ' row, no row matches, and DataAdapter.Update reports a concurrency error instead of
            ' touching the row.
            Me._adapter.DeleteCommand = New Global.System.Data.SQLite.SQLiteCommand()
            ' All three write commands receive the same connection object here. On a new instance
            ' this read is what creates the connection from the settings.
            Me._adapter.DeleteCommand.Connection = Me.Connection
            ' Nullable columns are matched two ways because NULL = NULL is not true in SQL. If the
            ' original fr was null, @IsNull_fr is 1 and [fr] IS NULL matches. If it was "abc",
            ' @IsNull_fr is 0 and only [fr] = 'abc' can match. Columns with no IsNull pair are
            ' compared by plain equality, so they must hold a value for the row to be found.
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [main].[sqlite_default_schema].[Comando] WHERE (([IdModelloComando] = " &
                    "@Original_IdModelloComando) AND ((@IsNull_IdFamiglia = 1 AND [IdFamiglia] IS NUL" &
                    "L) OR ([IdFamiglia] = @Original_IdFamiglia)) AND ((@IsNull_CodiceModello = 1 AND" &
                    " [CodiceModello] IS NULL) OR ([CodiceModello] = @Original_CodiceModello)) AND ((" &
                    "@IsNull_IdModello = 1 AND [IdModello] IS NULL) OR ([IdModello] = @Original_IdMo" &
                    "dello)) AND ([IdComando] = @Original_IdComando) AND ([IdIndirizzoComando] = @Ori" &
                    "ginal_IdIndirizzoComando) AND ([IndirizzoModbus] = @Original_IndirizzoModbus) AN" &
                    "D ([Valore] = @Original_Valore) AND ([IdDizionario] = @Original_IdDizionario) AN" &
                    "D ([Classe] = @Original_Classe) AND ([it] = @Original_it) AND ([en] = @Original_" &
                    "en) AND ((@IsNull_fr = 1 AND [fr] IS NULL) OR ([fr] = @Original_fr)) AND ((@IsNu" &
                    "ll_pl = 1 AND [pl] IS NULL) OR ([pl] = @Original_pl)) AND ((@IsNull_es = 1 AND " &
                    "[es] IS NULL) OR ([es] = @Original_es)) AND ((@IsNull_ru = 1 AND [ru] IS NULL) " &
                    "OR ([ru] = @Original_ru)) AND ((@IsNull_vi = 1 AND [vi] IS NULL) OR ([vi] = @Ori" &
                    "ginal_vi)) AND ((@IsNull_Psw = 1 AND [Psw] IS NULL) OR ([Psw] = @Original_Psw)))"
            ' With CommandType.Text the statement runs as written. Each @name in it is bound to
            ' the parameter with the same ParameterName in the collection built below.
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            ' One variable is reused for every parameter. Each New replaces it only after the
            ' previous object has been added, so every Parameters.Add call holds its own parameter
            ' object.
            Dim param As Global.System.Data.SQLite.SQLiteParameter
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdModelloComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            ' SourceColumn ties the parameter to a DataTable column. During Update, the adapter
            ' copies that column's value from the row being written into the parameter before it
            ' runs the statement.
            param.SourceColumn = "IdModelloComando"
            ' Original is the value as it was read from the database, before any edit in the
            ' DataTable. The WHERE clause must compare against that value to detect changes made
            ' by others.
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            ' These named parameters are bound by name, not by position. Their order still follows
            ' the order in which the names appear in the WHERE clause, which makes the list easy
            ' to check against the statement.
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            ' SourceColumnNullMapping turns this parameter into a flag: 1 when the Original
            ' IdFamiglia is null, 0 otherwise. Every IsNull_ parameter below works the same way
            ' and feeds the first branch of its pair in the WHERE clause.
            param.ParameterName = "@IsNull_IdFamiglia"
            ' Int32 is enough for a flag that is only ever 0 or 1. The WHERE clause compares it
            ' with the literal 1.
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "IdFamiglia"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdFamiglia"
            ' The Original_ value is still bound when the original was null. It then carries
            ' DBNull, and [IdFamiglia] = NULL yields NULL, not true, so only the IsNull branch of
            ' the pair can match.
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdFamiglia"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_CodiceModello"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "CodiceModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            ' CodiceModello uses the same pair as IdFamiglia, bound as text. An original "M1" sets
            ' @IsNull_CodiceModello to 0, so the row matches only while the stored value is still
            ' "M1". An original null sets it to 1 and matches only a stored NULL.
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_CodiceModello"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "CodiceModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            ' The same pattern holds for IdModello. An original 12 gives flag 0 and requires
            ' [IdModello] = 12; an original null gives flag 1 and requires [IdModello] IS NULL.
            param.ParameterName = "@IsNull_IdModello"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "IdModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            ' From here through Original_en, each column is compared by plain equality with no
            ' IsNull flag. These are the columns that Insert1 and Update1 treat as required:
            ' IdComando, IdIndirizzoComando and Valore as non-nullable Long arguments, and
            ' IndirizzoModbus, IdDizionario, Classe, it and en by throwing on Nothing.
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdComando"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdIndirizzoComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdIndirizzoComando"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IndirizzoModbus"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IndirizzoModbus"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Valore"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "Valore"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            ' IdDizionario is bound as String, unlike the Int64 Id columns. This matches the
            ' String argument that Insert1 and Update1 take for it.
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdDizionario"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IdDizionario"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Classe"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "Classe"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_it"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "it"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_en"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "en"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            ' fr, pl, es, ru and vi each get an IsNull pair. This matches Insert1 and Update1,
            ' which store these columns as NULL when Nothing is passed, so such rows can still be
            ' found.
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_fr"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "fr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_fr"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "fr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_pl"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "pl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_pl"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "pl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_es"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "es"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_es"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "es"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_ru"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "ru"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ru"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ru"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_vi"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "vi"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_vi"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "vi"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            ' Psw is nullable in the same way. Insert1 stores NULL when no Psw is given, and this
            ' pair lets such a row still be matched for delete or update.
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_Psw"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "Psw"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Psw"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "Psw"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            ' This Add completes the delete parameters: 18 Original_ values and 9 IsNull_ flags,
            ' 27 in all, one for every name in the WHERE clause.
            Me._adapter.DeleteCommand.Parameters.Add(param)
            ' The insert lists all 18 columns, IdModelloComando included, so the key value is
            ' taken from the row.
            Me._adapter.InsertCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            ' The column list and the VALUES list are in the same order. Each @name binds to the
            ' parameter of the same name added below, and that parameter's SourceColumn supplies
            ' the row's value.
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [main].[sqlite_default_schema].[Comando] ([IdModelloComando], [IdFamig" &
                    "lia], [CodiceModello], [IdModello], [IdComando], [IdIndirizzoComando], [Indirizz" &
                    "oModbus], [Valore], [IdDizionario], [Classe], [it], [en], [fr], [pl], [es], [ru]" &
                    ", [vi], [Psw]) VALUES (@IdModelloComando, @IdFamiglia, @CodiceModello, @IdModell" &
                    "o, @IdComando, @IdIndirizzoComando, @IndirizzoModbus, @Valore, @IdDizionario, @C" &
                    "lasse, @it, @en, @fr, @pl, @es, @ru, @vi, @Psw)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            ' Insert and update value parameters use the Current row version by default, so they
            ' send the edited values.
            param = New Global.System.Data.SQLite.SQLiteParameter()
            ' Unlike the Original_ parameters, these set no SourceVersion. An Added row has only a
            ' Current version and no Original, so the Current version is the only one the insert
            ' can read.
            param.ParameterName = "@IdModelloComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdModelloComando"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            ' A null IdFamiglia in the row is sent as DBNull and stored as NULL. An INSERT only
            ' writes values, so no IsNull flag is needed here.
            param.ParameterName = "@IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdFamiglia"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceModello"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "CodiceModello"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdComando"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdIndirizzoComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdIndirizzoComando"
            Me._adapter.InsertCommand.Parameters.Add(param)
            ' This insert does not check for null: a DBNull in the row's IndirizzoModbus is passed
            ' to the database as NULL. Insert1, by contrast, throws when IndirizzoModbus is
            ' Nothing.
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoModbus"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IndirizzoModbus"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Valore"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "Valore"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdDizionario"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IdDizionario"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Classe"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "Classe"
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
            ' This Add completes the 18 insert parameters, one for each name in VALUES.
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Psw"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "Psw"
            Me._adapter.InsertCommand.Parameters.Add(param)
            ' Unlike Update1, this update sets every column, Psw and IdModelloComando included,
            ' and keeps the full check against Original values.
            Me._adapter.UpdateCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            ' Worked case: a row read with Valore 5 and edited to 7 sends @Valore 7 and
            ' @Original_Valore 5. If another writer has meanwhile stored 6, the WHERE clause
            ' matches nothing and the command affects 0 rows. The adapter then throws
            ' DBConcurrencyException for that row, and the row keeps its pending change.
            Me._adapter.UpdateCommand.CommandText = "UPDATE [main].[sqlite_default_schema].[Comando] SET [IdModelloComando] = @IdModel" &
                    "loComando, [IdFamiglia] = @IdFamiglia, [CodiceModello] = @CodiceModello, [IdMod" &
                    "ello] = @IdModello, [IdComando] = @IdComando, [IdIndirizzoComando] = @IdIndirizz" &
                    "oComando, [IndirizzoModbus] = @IndirizzoModbus, [Valore] = @Valore, [IdDizionari" &
                    "o] = @IdDizionario, [Classe] = @Classe, [it] = @it, [en] = @en, [fr] = @fr, [pl]" &
                    " = @pl, [es] = @es, [ru] = @ru, [vi] = @vi, [Psw] = @Psw WHERE (([IdModelloComand" &
                    "o] = @Original_IdModelloComando) AND ((@IsNull_IdFamiglia = 1 AND [IdFamiglia] I" &
                    "S NULL) OR ([IdFamiglia] = @Original_IdFamiglia)) AND ((@IsNull_CodiceModello = " &
                    "1 AND [CodiceModello] IS NULL) OR ([CodiceModello] = @Original_CodiceModello)) AN" &
                    "D ((@IsNull_IdModello = 1 AND [IdModello] IS NULL) OR ([IdModello] = @Original_I" &
                    "dModello)) AND ([IdComando] = @Original_IdComando) AND ([IdIndirizzoComando] = @O" &
                    "riginal_IdIndirizzoComando) AND ([IndirizzoModbus] = @Original_IndirizzoModbus) " &
                    "AND ([Valore] = @Original_Valore) AND ([IdDizionario] = @Original_IdDizionario) A" &
                    "ND ([Classe] = @Original_Classe) AND ([it] = @Original_it) AND ([en] = @Original" &
                    "_en) AND ((@IsNull_fr = 1 AND [fr] IS NULL) OR ([fr] = @Original_fr)) AND ((@IsN" &
                    "ull_pl = 1 AND [pl] IS NULL) OR ([pl] = @Original_pl)) AND ((@IsNull_es = 1 AND " &
                    "[es] IS NULL) OR ([es] = @Original_es)) AND ((@IsNull_ru = 1 AND [ru] IS NULL) O" &
                    "R ([ru] = @Original_ru)) AND ((@IsNull_vi = 1 AND [vi] IS NULL) OR ([vi] = @Orig" &
                    "inal_vi)) AND ((@IsNull_Psw = 1 AND [Psw] IS NULL) OR ([Psw] = @Original_Psw)))"
            ' Parameters are added in two groups: the 18 SET values first, then the same 27 WHERE
            ' parameters as the delete command, 45 in all.
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModelloComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdModelloComando"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdFamiglia"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceModello"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "CodiceModello"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdComando"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdIndirizzoComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdIndirizzoComando"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoModbus"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IndirizzoModbus"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Valore"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "Valore"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdDizionario"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IdDizionario"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Classe"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "Classe"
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
            ' Psw is written from the row here, unlike Update1, which never changes it. A Psw
            ' saved through Update is therefore whatever the DataTable holds at that moment.
            param.ParameterName = "@Psw"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "Psw"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            ' The Original_ and IsNull_ parameters feed the WHERE clause and read the Original row
            ' version. The SET parameters above read the Current version, so a row whose key was
            ' edited is still found by its old key.
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdModelloComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdModelloComando"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            ' The WHERE parameters repeat the delete command's list in the same order. Each
            ' command owns its own parameter objects, so changing one here leaves the delete
            ' command unchanged.
            param.ParameterName = "@IsNull_IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "IdFamiglia"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdFamiglia"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_CodiceModello"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "CodiceModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_CodiceModello"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "CodiceModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IdModello"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "IdModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            ' As in the delete command, the required columns are compared by plain equality. If
            ' another writer has edited any one of them, this update matches nothing.
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdComando"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdIndirizzoComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdIndirizzoComando"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IndirizzoModbus"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IndirizzoModbus"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Valore"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "Valore"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdDizionario"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "IdDizionario"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Classe"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "Classe"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_it"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "it"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_en"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "en"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            ' Worked case: original fr null, current fr "x". @IsNull_fr is 1, so [fr] IS NULL
            ' finds the row, while the SET parameter @fr writes "x".
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_fr"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "fr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_fr"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "fr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_pl"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "pl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_pl"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "pl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_es"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "es"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_es"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "es"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_ru"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "ru"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ru"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "ru"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_vi"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "vi"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_vi"
            param.DbType = Global.System.Data.DbType.String
            param.SourceColumn = "vi"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_Psw"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "Psw"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Psw"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "Psw"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            ' This Add completes the 45 update parameters.
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub

        ''' <summary>
        ''' Called only from the Connection getter when the field is Nothing. It reads
        ''' QuavaToConnectionString, a different settings entry from the
        ''' QuavaToDriverConnectionString that DriverDatabase uses.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Private Sub InitConnection()
            ' The connection string comes from the application settings. The connection is created
            ' here but not opened; each command opens it only when it needs it.
            Me._connection = New Global.System.Data.SQLite.SQLiteConnection()
            Me._connection.ConnectionString = Global.QuavaTo.MySettings.Default.QuavaToConnectionString
        End Sub

        ''' <summary>
        ''' Called only from the CommandCollection getter. Each command reads Me.Connection, so all
        ''' four share the connection current when the array is first built. Later changes reach
        ''' them through the Connection setter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>
        Private Sub InitCommandCollection()
            ' (3) is the upper bound, so this array has four slots, indexes 0 to 3.
            Me._commandCollection = New Global.System.Data.SQLite.SQLiteCommand(3) {}
            ' Slot 0 is never run directly. Fill and GetData hand it to the adapter as its
            ' SelectCommand.
            Me._commandCollection(0) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(0).Connection = Me.Connection
            ' The ChrW(13) & ChrW(10) pairs only break lines inside the statement text; SQLite
            ' reads them as whitespace.
            Me._commandCollection(0).CommandText = "SELECT        IdModelloComando, IdFamiglia, CodiceModello, IdModello, IdComando, " &
                    "IdIndirizzoComando, IndirizzoModbus, Valore, IdDizionario, Classe, it, en, fr, p" &
                    "l, es, ru, vi, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         Psw" &
                    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM            Comando"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(1) = New Global.System.Data.SQLite.SQLiteCommand()
            ' Slot 1 gets no parameters, because its statement has none.
            Me._commandCollection(1).Connection = Me.Connection
            ' Has no WHERE clause, so it removes every row of Comando. Only DeleteAll runs it.
            Me._commandCollection(1).CommandText = "DELETE FROM [main].[sqlite_default_schema].[Comando]"
            Me._commandCollection(1).CommandType = Global.System.Data.CommandType.Text
            Me._commandCollection(2) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(2).Connection = Me.Connection
            ' Insert1 fills these parameters by position (0 = IdModelloComando through 17 = Psw).
            ' The order of the Parameters.Add calls below must stay in step with those indexes, or
            ' values land in the wrong columns.
            Me._commandCollection(2).CommandText = "INSERT INTO Comando" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         (IdModelloComando, IdFamiglia, " &
                    "CodiceModello, IdModello, IdComando, IdIndirizzoComando, IndirizzoModbus, Valore," &
                    " IdDizionario, Classe, it, en, fr, pl, es, ru, vi, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            " &
                    "             Psw)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VALUES        (@IdModelloComando, @IdFamiglia" &
                    ", @CodiceModello, @IdModello, @IdComando, @IdIndirizzoComando, @IndirizzoModbus," &
                    " @Valore, @IdDizionario, @Classe, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                         @i" &
                    "t, @en, @fr, @pl, @es, @ru, @vi, @Psw)"
            Me._commandCollection(2).CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.System.Data.SQLite.SQLiteParameter
            param = New Global.System.Data.SQLite.SQLiteParameter()
            ' Insert1 sets each Value directly and runs the command itself, so SourceColumn plays
            ' no part on that path.
            param.ParameterName = "@IdModelloComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            ' Size 8 is the byte width of an Int64. String parameters use 2147483647, which is
            ' Int32.MaxValue, the largest size a parameter can declare.
            param.Size = 8
            param.SourceColumn = "IdModelloComando"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdFamiglia"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceModello"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "CodiceModello"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdModello"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdComando"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdIndirizzoComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdIndirizzoComando"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoModbus"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "IndirizzoModbus"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Valore"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "Valore"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdDizionario"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "IdDizionario"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Classe"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "Classe"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@it"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "it"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@en"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "en"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@fr"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "fr"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@pl"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "pl"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@es"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "es"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ru"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "ru"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@vi"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "vi"
            Me._commandCollection(2).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Psw"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "Psw"
            ' After this Add, command 2 has 18 parameters, indexes 0 to 17, which is exactly the
            ' range Insert1 writes.
            Me._commandCollection(2).Parameters.Add(param)
            ' Command 3 gets its own parameter objects. None is shared with command 2, even where
            ' the names match.
            Me._commandCollection(3) = New Global.System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(3).Connection = Me.Connection
            ' Update1 runs this statement. It finds the row by IdModelloComando alone, with no
            ' check of the other Original values. Its SET list leaves out Psw and the key, so a
            ' stored Psw is never changed through Update1.
            Me._commandCollection(3).CommandText = "UPDATE [main].[sqlite_default_schema].[Comando] SET [IdFamiglia] = @IdFamiglia, [" &
                    "CodiceModello] = @CodiceModello, [IdModello] = @IdModello, [IdComando] = @IdCom" &
                    "ando, [IdIndirizzoComando] = @IdIndirizzoComando, [IndirizzoModbus] = @Indirizzo" &
                    "Modbus, [Valore] = @Valore, [IdDizionario] = @IdDizionario, [Classe] = @Classe, " &
                    "[it] = @it, [en] = @en, [fr] = @fr, [pl] = @pl, [es] = @es, [ru] = @ru, [vi] = @" &
                    "vi WHERE [IdModelloComando] = @IdModelloComando"
            Me._commandCollection(3).CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdFamiglia"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceModello"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "CodiceModello"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdModello"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdComando"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdIndirizzoComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdIndirizzoComando"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoModbus"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "IndirizzoModbus"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Valore"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "Valore"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdDizionario"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "IdDizionario"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Classe"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "Classe"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@it"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "it"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@en"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "en"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@fr"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "fr"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@pl"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "pl"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@es"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "es"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ru"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "ru"
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@vi"
            param.DbType = Global.System.Data.DbType.String
            param.Size = 2147483647
            param.SourceColumn = "vi"
            ' vi takes index 15, the last SET value, so the key parameter added next lands at
            ' index 16.
            Me._commandCollection(3).Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            ' Added last so Update1 can set it as Parameters(16). It only selects the row in the
            ' WHERE clause and is never written as a new value.
            param.ParameterName = "@IdModelloComando"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdModelloComando"
            ' SourceVersion Original matters only when an adapter drives this command. Update1
            ' sets Value directly, so the row version is never consulted there.
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._commandCollection(3).Parameters.Add(param)
        End Sub

        ''' <summary>
        ''' Returns the row count from DataAdapter.Fill. The adapter opens a closed connection and
        ''' closes it again afterwards, and leaves an open connection open, which is the same rule
        ''' DeleteAll, Insert1 and Update1 apply by hand.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, True)>
        Public Overridable Function Fill(ByVal dataTable As DataSet.ComandoDataTable) As Integer
            ' The adapter is shared with the Update overloads, so the select command is assigned
            ' again on every call.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' Clear drops every row together with its pending changes, so edits in dataTable that
            ' have not been saved are lost while ClearBeforeFill is True.
            If (Me.ClearBeforeFill = True) Then
                ' Clear is called on the passed table without a Nothing check, so a Nothing
                ' argument fails here with a NullReferenceException before any query runs.
                dataTable.Clear()
            End If
            ' Returns the number of rows added or refreshed. Loaded rows are marked Unchanged, so
            ' a following Update writes nothing for them until they are edited.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function

        ''' <summary>
        ''' Each call queries the database again and returns an independent table, so edits made to
        ''' an earlier result do not show up here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], True)>
        Public Overridable Function GetData() As DataSet.ComandoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' A new table on every call, so ClearBeforeFill has no effect here. The row count from
            ' Fill is not returned.
            Dim dataTable As DataSet.ComandoDataTable = New DataSet.ComandoDataTable()
            Me.Adapter.Fill(dataTable)
            ' The caller owns the returned table; this object keeps no reference to it.
            Return dataTable
        End Function

        ''' <summary>
        ''' Rows are written in the table's order. The adapter accepts the changes of each row it
        ''' writes successfully, so a second Update straight after writes nothing. If a row fails,
        ''' for example on a concurrency check, the call throws, and the rows after it are not
        ''' attempted and keep their pending state.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>
        Public Overridable Function Update(ByVal dataTable As DataSet.ComandoDataTable) As Integer
            ' Each row is written according to its state: Added rows through InsertCommand,
            ' Modified through UpdateCommand, Deleted through DeleteCommand, and Unchanged rows
            ' are skipped. Returns the number of rows written. Without a Transaction each
            ' statement stands alone, so rows written before a failing row stay written.
            Return Me.Adapter.Update(dataTable)
        End Function

        ''' <summary>
        ''' Only the table named Comando is written. Other tables in the dataset keep their pending
        ''' changes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>
        Public Overridable Function Update(ByVal dataSet As DataSet) As Integer
            ' Writes the DataSet's table named "Comando" with the same row-state rules as the
            ' other overloads.
            Return Me.Adapter.Update(dataSet, "Comando")
        End Function

        ''' <summary>
        ''' A Deleted row has no Current version, so it goes through DeleteCommand using only its
        ''' Original values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>
        Public Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            ' Wraps the single row in a one-element array so the same row-state rules apply. An
            ' Unchanged row writes nothing and returns 0.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        ''' <summary>
        ''' The array is processed in its own order. Passing rows in a chosen order, for example
        ''' deleted rows first, lets the caller control the order of statements, which the table
        ''' overload does not.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>
        Public Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            ' An empty array writes nothing and returns 0.
            Return Me.Adapter.Update(dataRows)
        End Function

        ''' <summary>
        ''' Only the database table is cleared. A DataTable filled earlier still holds its rows, and
        ''' a later Update of its edited or deleted rows finds nothing to match, so the concurrency
        ''' check fails.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, False)>
        Public Overridable Function DeleteAll() As Integer
            ' Deletes every row in Comando and returns how many were removed, which is 0 on an
            ' empty table.
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(1)
            ' Remembered so that the connection is left in the state the caller had it.
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            ' ConnectionState is a set of flags, so the Open bit is tested with And. A connection
            ' that is already open, for example one carrying a transaction, is not opened a second
            ' time.
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                ' Open runs before the Try, so if it throws there is nothing to close and the
                ' Finally block is not reached.
                command.Connection.Open()
            End If
            Dim returnValue As Integer
            Try
                ' Returns the count of deleted rows. With a Transaction set, the delete becomes
                ' final only when that transaction commits.
                returnValue = command.ExecuteNonQuery()
            Finally
                ' Closed again only when it was Closed on entry. A connection the caller opened
                ' stays open, also when ExecuteNonQuery throws.
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close()
                End If
            End Try
            Return returnValue
        End Function

        ''' <summary>
        ''' Inserts one Comando row directly, without a DataTable. Returns the rows affected, 1 when
        ''' the insert succeeds. The Id values and Valore are stored exactly as given; no range
        ''' check is made here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, False)>
        Public Overridable Function Insert1(ByVal IdModelloComando As Long, ByVal IdFamiglia As Global.System.Nullable(Of Long), ByVal CodiceModello As String, ByVal IdModello As Global.System.Nullable(Of Long), ByVal IdComando As Long, ByVal IdIndirizzoComando As Long, ByVal IndirizzoModbus As String, ByVal Valore As Long, ByVal IdDizionario As String, ByVal Classe As String, ByVal it As String, ByVal en As String, ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String, ByVal Psw As Global.System.Nullable(Of Long)) As Integer
            ' The command object is shared between calls, but every one of its 18 parameters is
            ' assigned below on each call, so no value carries over from a previous insert.
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(2)
            ' These indexes follow the order in which InitCommandCollection added the parameters
            ' to command 2.
            command.Parameters(0).Value = CType(IdModelloComando, Long)
            ' An empty Nullable becomes DBNull and is stored as NULL. Passing 0 stores 0, a
            ' separate value from NULL.
            If (IdFamiglia.HasValue = True) Then
                command.Parameters(1).Value = CType(IdFamiglia.Value, Long)
            Else
                command.Parameters(1).Value = Global.System.DBNull.Value
            End If
            ' CodiceModello is optional and is stored as NULL when Nothing, unlike the required
            ' text columns below.
            If (CodiceModello Is Nothing) Then
                command.Parameters(2).Value = Global.System.DBNull.Value
            Else
                command.Parameters(2).Value = CType(CodiceModello, String)
            End If
            If (IdModello.HasValue = True) Then
                command.Parameters(3).Value = CType(IdModello.Value, Long)
            Else
                command.Parameters(3).Value = Global.System.DBNull.Value
            End If
            ' IdComando and IdIndirizzoComando are non-nullable Long, so these columns always
            ' receive a number.
            command.Parameters(4).Value = CType(IdComando, Long)
            command.Parameters(5).Value = CType(IdIndirizzoComando, Long)
            ' The required text arguments are checked in argument order. With both IndirizzoModbus
            ' and en set to Nothing, the exception names IndirizzoModbus.
            If (IndirizzoModbus Is Nothing) Then
                ' IndirizzoModbus, IdDizionario, Classe, it and en are required. Each one throws
                ' before the statement runs, so nothing is written. An empty string is not Nothing
                ' and is stored as empty text.
                Throw New Global.System.ArgumentNullException("IndirizzoModbus")
            Else
                command.Parameters(6).Value = CType(IndirizzoModbus, String)
            End If
            command.Parameters(7).Value = CType(Valore, Long)
            If (IdDizionario Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IdDizionario")
            Else
                command.Parameters(8).Value = CType(IdDizionario, String)
            End If
            If (Classe Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Classe")
            Else
                command.Parameters(9).Value = CType(Classe, String)
            End If
            If (it Is Nothing) Then
                Throw New Global.System.ArgumentNullException("it")
            Else
                command.Parameters(10).Value = CType(it, String)
            End If
            If (en Is Nothing) Then
                Throw New Global.System.ArgumentNullException("en")
            Else
                command.Parameters(11).Value = CType(en, String)
            End If
            ' Languages other than it and en are optional and are stored as NULL when Nothing.
            If (fr Is Nothing) Then
                command.Parameters(12).Value = Global.System.DBNull.Value
            Else
                command.Parameters(12).Value = CType(fr, String)
            End If
            If (pl Is Nothing) Then
                command.Parameters(13).Value = Global.System.DBNull.Value
            Else
                command.Parameters(13).Value = CType(pl, String)
            End If
            If (es Is Nothing) Then
                command.Parameters(14).Value = Global.System.DBNull.Value
            Else
                command.Parameters(14).Value = CType(es, String)
            End If
            If (ru Is Nothing) Then
                command.Parameters(15).Value = Global.System.DBNull.Value
            Else
                command.Parameters(15).Value = CType(ru, String)
            End If
            If (vi Is Nothing) Then
                command.Parameters(16).Value = Global.System.DBNull.Value
            Else
                command.Parameters(16).Value = CType(vi, String)
            End If
            ' A missing Psw is stored as NULL, not as 0.
            If (Psw.HasValue = True) Then
                command.Parameters(17).Value = CType(Psw.Value, Long)
            Else
                command.Parameters(17).Value = Global.System.DBNull.Value
            End If
            ' Same open and close rule as DeleteAll: the connection is opened only if needed and
            ' closed only if it was Closed on entry.
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open()
            End If
            Dim returnValue As Integer
            Try
                ' Returns 1 when the row is stored. A failure raised by the database throws here
                ' instead, and Finally still closes the connection if it was Closed on entry.
                returnValue = command.ExecuteNonQuery()
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close()
                End If
            End Try
            Return returnValue
        End Function

        ''' <summary>
        ''' Changes one row, found by IdModelloComando, which is passed last. Returns the number of
        ''' rows with that key, so 0 means nothing was found and nothing was written.
        ''' IdModelloComando itself cannot be changed here, and Psw keeps its stored value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, False)>
        Public Overridable Function Update1(ByVal IdFamiglia As Global.System.Nullable(Of Long), ByVal CodiceModello As String, ByVal IdModello As Global.System.Nullable(Of Long), ByVal IdComando As Long, ByVal IdIndirizzoComando As Long, ByVal IndirizzoModbus As String, ByVal Valore As Long, ByVal IdDizionario As String, ByVal Classe As String, ByVal it As String, ByVal en As String, ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String, ByVal IdModelloComando As Long) As Integer
            ' Indexes are shifted by one against Insert1 because the key is the last parameter
            ' here: IdFamiglia is 0 and IdModelloComando is 16. Keep this order in step with the
            ' Parameters.Add calls for command 3.
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(3)
            ' The argument order follows Insert1 without Psw, with the key moved to the end.
            ' IdComando and IdIndirizzoComando are both Long, so swapping them at a call site
            ' still compiles and writes each value into the other's column.
            If (IdFamiglia.HasValue = True) Then
                command.Parameters(0).Value = CType(IdFamiglia.Value, Long)
            Else
                command.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (CodiceModello Is Nothing) Then
                command.Parameters(1).Value = Global.System.DBNull.Value
            Else
                command.Parameters(1).Value = CType(CodiceModello, String)
            End If
            If (IdModello.HasValue = True) Then
                command.Parameters(2).Value = CType(IdModello.Value, Long)
            Else
                command.Parameters(2).Value = Global.System.DBNull.Value
            End If
            command.Parameters(3).Value = CType(IdComando, Long)
            command.Parameters(4).Value = CType(IdIndirizzoComando, Long)
            ' Same required columns as Insert1. The throw comes before ExecuteNonQuery, so the
            ' stored row stays as it was.
            If (IndirizzoModbus Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IndirizzoModbus")
            Else
                command.Parameters(5).Value = CType(IndirizzoModbus, String)
            End If
            command.Parameters(6).Value = CType(Valore, Long)
            If (IdDizionario Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IdDizionario")
            Else
                command.Parameters(7).Value = CType(IdDizionario, String)
            End If
            If (Classe Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Classe")
            Else
                command.Parameters(8).Value = CType(Classe, String)
            End If
            If (it Is Nothing) Then
                Throw New Global.System.ArgumentNullException("it")
            Else
                command.Parameters(9).Value = CType(it, String)
            End If
            If (en Is Nothing) Then
                Throw New Global.System.ArgumentNullException("en")
            Else
                command.Parameters(10).Value = CType(en, String)
            End If
            If (fr Is Nothing) Then
                command.Parameters(11).Value = Global.System.DBNull.Value
            Else
                command.Parameters(11).Value = CType(fr, String)
            End If
            If (pl Is Nothing) Then
                command.Parameters(12).Value = Global.System.DBNull.Value
            Else
                command.Parameters(12).Value = CType(pl, String)
            End If
            If (es Is Nothing) Then
                command.Parameters(13).Value = Global.System.DBNull.Value
            Else
                command.Parameters(13).Value = CType(es, String)
            End If
            If (ru Is Nothing) Then
                command.Parameters(14).Value = Global.System.DBNull.Value
            Else
                command.Parameters(14).Value = CType(ru, String)
            End If
            If (vi Is Nothing) Then
                command.Parameters(15).Value = Global.System.DBNull.Value
            Else
                command.Parameters(15).Value = CType(vi, String)
            End If
            ' Used only to find the row; see the WHERE clause of command 3.
            command.Parameters(16).Value = CType(IdModelloComando, Long)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open) _
                        <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open()
            End If
            Dim returnValue As Integer
            Try
                ' Gives the number of rows the WHERE clause matched. If several stored rows share
                ' the same IdModelloComando, all of them receive the same values and the count is
                ' above 1.
                returnValue = command.ExecuteNonQuery()
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close()
                End If
            End Try
            Return returnValue
        End Function
    End Class
End Namespace
