' Moves rows of the ModelloMisuraOffline table between a SQLite database and the typed
' ModelloMisuraOfflineDataTable, either in bulk through a SQLiteDataAdapter or through single
' commands run directly. The adapter, the connection and a four-slot array of extra commands are
' each built on first access, and they all share one SQLiteConnection whose string comes from the
' application settings. Fill and GetData run the SELECT in slot 0, and the row-based Update
' overloads let the adapter choose insert, update or delete from each row's state. The scalar
' Insert, Update and Delete bind their arguments to the adapter's own commands, while DeleteAll,
' Insert1 and Update1 run slots 1 to 3. Every direct command opens the connection only if it is
' not already open and closes it afterwards only if it was closed before, so a caller who opens
' the connection first keeps it open across several calls.
Namespace DataSetTableAdapters
    
    ''' <summary>
    ''' The DataObject and DataObjectMethod attributes let design-time data tools find this
    ''' component and its default Fill, Select, Insert, Update and Delete methods. Methods marked
    ''' with false are listed as extra operations, not as defaults.
    ''' </summary>
    <System.ComponentModel.DataObjectAttribute(true),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     System.ComponentModel.ToolboxItem(true)>  _
    Public Class ModelloMisuraOffline_TableAdapter
        Inherits System.ComponentModel.Component
        
        ''' <summary>
        ''' Built by InitAdapter the first time Adapter is read, with its table mapping and its
        ''' insert, delete and update commands. Its SelectCommand is never set here; Fill and
        ''' GetData assign slot 0 of the command array before each load.
        ''' </summary>
        Private WithEvents _adapter As System.Data.SQLite.SQLiteDataAdapter
        
        ''' <summary>
        ''' Stays Nothing until the Connection getter creates it or the setter assigns one. Every
        ''' command in this class points at this one object, so opening it once covers them all.
        ''' </summary>
        Private _connection As System.Data.SQLite.SQLiteConnection
        
        ''' <summary>
        ''' Only stored and copied onto the commands. Nothing in this class creates, commits or
        ''' rolls back a transaction.
        ''' </summary>
        Private _transaction As System.Data.SQLite.SQLiteTransaction
        
        ''' <summary>
        ''' Four commands in fixed slots: 0 selects all rows, 1 deletes all rows, 2 inserts one row
        ''' and 3 updates by the IdModello and IdMisura pair. DeleteAll, Insert1 and Update1 depend
        ''' on these slot numbers.
        ''' </summary>
        Private _commandCollection() As System.Data.SQLite.SQLiteCommand
        
        ''' <summary>
        ''' When true, Fill empties the target table before loading, so the table holds only what
        ''' the SELECT returned.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' Defaults to clearing, so calling Fill again replaces the table's contents instead of
            ' adding the same rows a second time.
            Me.ClearBeforeFill = true
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As System.Data.SQLite.SQLiteDataAdapter
            Get
                ' The adapter is built lazily. Any member that reads Adapter, including the
                ' Connection and Transaction setters, therefore also builds it.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As System.Data.SQLite.SQLiteConnection
            Get
                ' Created lazily from the settings string but not opened. Opening happens per call
                ' in the execute methods, or by the caller.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' The field is assigned first. If reading Adapter or CommandCollection below
                ' triggers their lazy construction, they read Connection and so already pick up
                ' the new value.
                Me._connection = value
                ' Only the insert, delete and update commands are repointed here. The select
                ' command is slot 0 of the array, which the loop below covers.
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
                ' Reading CommandCollection builds the array if needed. A new connection therefore
                ' reaches all four slots even if none had been used yet.
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),System.Data.SQLite.SQLiteCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Transaction() As System.Data.SQLite.SQLiteTransaction
            Get
                Return Me._transaction
            End Get
            Set
                ' The transaction goes to every array slot, including slot 0, which Fill uses as
                ' its SelectCommand. Loads and direct commands therefore run inside the same
                ' transaction as adapter writes.
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                ' The Adapter getter builds the adapter on demand, so it is never Nothing here.
                ' Each command is checked separately before its transaction is set.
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As System.Data.SQLite.SQLiteCommand()
            Get
                ' Built lazily, so the four commands and their parameters are created only when
                ' one of them or the Connection or Transaction setter is first used.
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        ''' <summary>
        ''' Read by Fill on every call. Changing it affects only later Fill calls, never GetData,
        ''' which always loads into a fresh table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            ' The mapping sends the adapter's default result set name "Table" to the
            ' ModelloMisuraOffline data table. Each column maps to the same name, so a column
            ' renamed in the database needs a matching change here.
            Me._adapter = New System.Data.SQLite.SQLiteDataAdapter
            Dim tableMapping As System.Data.Common.DataTableMapping = New System.Data.Common.DataTableMapping
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "ModelloMisuraOffline"
            tableMapping.ColumnMappings.Add("IdModello", "IdModello")
            tableMapping.ColumnMappings.Add("IdMisura", "IdMisura")
            tableMapping.ColumnMappings.Add("IndiceMisura", "IndiceMisura")
            tableMapping.ColumnMappings.Add("Tipo", "Tipo")
            Me._adapter.TableMappings.Add(tableMapping)
            ' A row is found only by all four of its original column values. If any of them
            ' changed in the database since loading, or the row is gone, no row matches; during a
            ' bulk adapter Update a zero count like that raises a concurrency exception.
            Me._adapter.DeleteCommand = New System.Data.SQLite.SQLiteCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [main].[sqlite_default_schema].[ModelloMisuraOffline] WHERE (([IdMode"& _ 
                "llo] = @Original_IdModello) AND ([IdMisura] = @Original_IdMisura) AND ([IndiceMi"& _ 
                "sura] = @Original_IndiceMisura) AND ([Tipo] = @Original_Tipo))"
            Me._adapter.DeleteCommand.CommandType = System.Data.CommandType.Text
            ' SourceVersion Original binds the value the row had when it was loaded or last
            ' accepted, not the edited value. This is what lets the WHERE clause find the row as
            ' it is still stored.
            Dim param As System.Data.SQLite.SQLiteParameter = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_IdModello"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_IdMisura"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdMisura"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_IndiceMisura"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IndiceMisura"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_Tipo"
            param.DbType = System.Data.DbType.Int16
            param.DbType = System.Data.DbType.Int16
            param.SourceColumn = "Tipo"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            ' Insert parameters keep the default Current version, so a new row is written with the
            ' values it holds now.
            Me._adapter.InsertCommand = New System.Data.SQLite.SQLiteCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [main].[sqlite_default_schema].[ModelloMisuraOffline] ([IdModello], ["& _ 
                "IdMisura], [IndiceMisura], [Tipo]) VALUES (@IdModello, @IdMisura, @IndiceMisura,"& _ 
                " @Tipo)"
            Me._adapter.InsertCommand.CommandType = System.Data.CommandType.Text
            ' Parameters are added in the order of the VALUES list. The scalar Insert method fills
            ' them by index 0 to 3 and relies on this order.
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@IdModello"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@IdMisura"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdMisura"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@IndiceMisura"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IndiceMisura"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Tipo"
            param.DbType = System.Data.DbType.Int16
            param.DbType = System.Data.DbType.Int16
            param.SourceColumn = "Tipo"
            Me._adapter.InsertCommand.Parameters.Add(param)
            ' SET takes current values and WHERE takes original ones. For example, a row loaded as
            ' IdModello 1, IdMisura 2, IndiceMisura 0, Tipo 1, whose IndiceMisura is then edited
            ' to 3, becomes SET 1, 2, 3, 1 WHERE 1, 2, 0, 1.
            Me._adapter.UpdateCommand = New System.Data.SQLite.SQLiteCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [main].[sqlite_default_schema].[ModelloMisuraOffline] SET [IdModello] = @Id"& _ 
                "Modello, [IdMisura] = @IdMisura, [IndiceMisura] = @IndiceMisura, [Tipo] = @Tipo "& _ 
                "WHERE (([IdModello] = @Original_IdModello) AND ([IdMisura] = @Original_IdMisura"& _ 
                ") AND ([IndiceMisura] = @Original_IndiceMisura) AND ([Tipo] = @Original_Tipo))"
            Me._adapter.UpdateCommand.CommandType = System.Data.CommandType.Text
            ' The four new-value parameters come first at indexes 0 to 3, then the four
            ' original-value ones at 4 to 7. The eight-argument Update fills them by these
            ' positions.
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@IdModello"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@IdMisura"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdMisura"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@IndiceMisura"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IndiceMisura"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Tipo"
            param.DbType = System.Data.DbType.Int16
            param.DbType = System.Data.DbType.Int16
            param.SourceColumn = "Tipo"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_IdModello"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_IdMisura"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdMisura"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_IndiceMisura"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IndiceMisura"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Original_Tipo"
            param.DbType = System.Data.DbType.Int16
            param.DbType = System.Data.DbType.Int16
            param.SourceColumn = "Tipo"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            ' Only the connection string is set. The connection opens later, when a command method
            ' finds it closed or the caller opens it.
            Me._connection = New System.Data.SQLite.SQLiteConnection()
            Me._connection.ConnectionString = Global.QuavaTo.MySettings.Default.QuavaToConnectionString
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' In VB the bound 3 is the highest index, so this array has four slots, 0 to 3.
            Me._commandCollection = New System.Data.SQLite.SQLiteCommand(3) {}
            Me._commandCollection(0) = New System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(0).Connection = Me.Connection
            ' Selects the four mapped columns from the unqualified table name. The CR and LF
            ' characters inside the text only separate lines of the SQL.
            Me._commandCollection(0).CommandText = "SELECT        IdModello, IdMisura, IndiceMisura, Tipo"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM "& _ 
                "           ModelloMisuraOffline"
            Me._commandCollection(0).CommandType = System.Data.CommandType.Text
            Me._commandCollection(1) = New System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(1).Connection = Me.Connection
            ' No WHERE clause, so every row in the table is removed.
            Me._commandCollection(1).CommandText = "DELETE FROM [main].[sqlite_default_schema].[ModelloMisuraOffline]"
            Me._commandCollection(1).CommandType = System.Data.CommandType.Text
            Me._commandCollection(2) = New System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(2).Connection = Me.Connection
            ' Same statement as the adapter's InsertCommand but a separate command object. Insert1
            ' can therefore run without touching the adapter's parameters.
            Me._commandCollection(2).CommandText = "INSERT INTO [main].[sqlite_default_schema].[ModelloMisuraOffline] ([IdModello], ["& _ 
                "IdMisura], [IndiceMisura], [Tipo]) VALUES (@IdModello, @IdMisura, @IndiceMisura,"& _ 
                " @Tipo)"
            Me._commandCollection(2).CommandType = System.Data.CommandType.Text
            Dim param As System.Data.SQLite.SQLiteParameter = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@IdModello"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            ' Size is set to the byte width of the type: 8 for the Int64 columns and 2 for the
            ' Int16 Tipo.
            param.Size = 8
            param.SourceColumn = "IdModello"
            Me._commandCollection(2).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@IdMisura"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdMisura"
            Me._commandCollection(2).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@IndiceMisura"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IndiceMisura"
            Me._commandCollection(2).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Tipo"
            param.DbType = System.Data.DbType.Int16
            param.DbType = System.Data.DbType.Int16
            param.Size = 2
            param.SourceColumn = "Tipo"
            Me._commandCollection(2).Parameters.Add(param)
            Me._commandCollection(3) = New System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(3).Connection = Me.Connection
            ' Matches on the IdModello and IdMisura pair only and rewrites IndiceMisura and Tipo,
            ' so every row sharing that pair is changed. Parameter order follows the SQL text, and
            ' Update1 sets them by index 0 to 3.
            Me._commandCollection(3).CommandText = "UPDATE [main].[sqlite_default_schema].[ModelloMisuraOffline] SET [IndiceMisura] = "& _ 
                "@IndiceMisura, [Tipo] = @Tipo WHERE [IdModello] = @IdModello AND [IdMisura] = @Id"& _ 
                "Misura"
            Me._commandCollection(3).CommandType = System.Data.CommandType.Text
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@IndiceMisura"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IndiceMisura"
            Me._commandCollection(3).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@Tipo"
            param.DbType = System.Data.DbType.Int16
            param.DbType = System.Data.DbType.Int16
            param.Size = 2
            param.SourceColumn = "Tipo"
            Me._commandCollection(3).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@IdModello"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdModello"
            ' Update1 assigns each Value directly, so the Original source version has an effect
            ' only if this command is ever handed to an adapter.
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._commandCollection(3).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter
            param.ParameterName = "@IdMisura"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdMisura"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._commandCollection(3).Parameters.Add(param)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DataSet.ModelloMisuraOfflineDataTable) As Integer
            ' SelectCommand is reassigned on each call, so the adapter always loads from slot 0.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' Returns the number of rows the adapter added or refreshed. With ClearBeforeFill off,
            ' those rows are merged into, or added to, whatever the table already held.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As DataSet.ModelloMisuraOfflineDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' Always loads into a new table, so ClearBeforeFill plays no part, and the caller gets
            ' a table that no other code holds.
            Dim dataTable As DataSet.ModelloMisuraOfflineDataTable = New DataSet.ModelloMisuraOfflineDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As DataSet.ModelloMisuraOfflineDataTable) As Integer
            ' The adapter walks the rows by RowState: Added rows run InsertCommand, Modified rows
            ' run UpdateCommand and Deleted rows run DeleteCommand. Unchanged rows are skipped,
            ' and the return value counts rows written.
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As DataSet) As Integer
            ' The name "ModelloMisuraOffline" selects the table through the mapping set in
            ' InitAdapter, so the data set must contain a table with that name.
            Return Me.Adapter.Update(dataSet, "ModelloMisuraOffline")
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            ' A single row is wrapped in a one-element array so it goes through the same row-array
            ' path as the next overload.
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            ' Only the given rows are sent, each by its own RowState, which allows saving part of
            ' a table.
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_IdModello As Long, ByVal Original_IdMisura As Long, ByVal Original_IndiceMisura As Long, ByVal Original_Tipo As Short) As Integer
            ' Binds by position to the DeleteCommand parameters built in InitAdapter, so the
            ' argument order must follow that parameter order. Reading Adapter also builds the
            ' adapter if this is the first call.
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_IdModello,Long)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_IdMisura,Long)
            Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_IndiceMisura,Long)
            Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_Tipo,Short)
            ' The earlier state is captured before any Open, so the Finally block can restore it.
            ' The bitwise test treats any state that includes Open as already open.
            Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                ' Returns the number of rows deleted, which is 0 when no row matches all four
                ' values. Unlike the bulk adapter Update, this path raises no concurrency error.
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                ' Closes only a connection this call opened. A connection the caller opened, for
                ' example around a transaction, stays open even if the command throws.
                If (previousConnectionState = System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal IdModello As Long, ByVal IdMisura As Long, ByVal IndiceMisura As Long, ByVal Tipo As Short) As Integer
            ' Fills the adapter's insert parameters 0 to 3. If the database rejects the row, the
            ' exception leaves ExecuteNonQuery after the Finally block has closed any connection
            ' this call opened.
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(IdModello,Long)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(IdMisura,Long)
            Me.Adapter.InsertCommand.Parameters(2).Value = CType(IndiceMisura,Long)
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(Tipo,Short)
            Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal IdModello As Long, ByVal IdMisura As Long, ByVal IndiceMisura As Long, ByVal Tipo As Short, ByVal Original_IdModello As Long, ByVal Original_IdMisura As Long, ByVal Original_IndiceMisura As Long, ByVal Original_Tipo As Short) As Integer
            ' Indexes 0 to 3 carry the new values and 4 to 7 carry the values that locate the row,
            ' matching the parameter order built in InitAdapter.
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(IdModello,Long)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(IdMisura,Long)
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(IndiceMisura,Long)
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Tipo,Short)
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Original_IdModello,Long)
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Original_IdMisura,Long)
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(Original_IndiceMisura,Long)
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Original_Tipo,Short)
            Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                ' Returns rows affected, 0 when no row still holds all four original values.
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal IndiceMisura As Long, ByVal Tipo As Short, ByVal Original_IdModello As Long, ByVal Original_IdMisura As Long, ByVal Original_IndiceMisura As Long, ByVal Original_Tipo As Short) As Integer
            ' Passes Original_IdModello and Original_IdMisura as both new and original values, so
            ' the key pair stays the same and only IndiceMisura and Tipo can change. For example,
            ' (7, 1, 10, 20, 3, 0) runs SET 10, 20, 7, 1 WHERE 10, 20, 3, 0.
            Return Me.Update(Original_IdModello, Original_IdMisura, IndiceMisura, Tipo, Original_IdModello, Original_IdMisura, Original_IndiceMisura, Original_Tipo)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteAll() As Integer
            ' Slot 1 has no parameters, so nothing is bound before running it.
            Dim command As System.Data.SQLite.SQLiteCommand = Me.CommandCollection(1)
            Dim previousConnectionState As System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            ' Declared outside the Try so the value can be returned after the Finally block has
            ' restored the connection state.
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, false)>  _
        Public Overloads Overridable Function Insert1(ByVal IdModello As Long, ByVal IdMisura As Long, ByVal IndiceMisura As Long, ByVal Tipo As Short) As Integer
            ' Uses slot 2 rather than the adapter's InsertCommand, so only the command array is
            ' built on first use, not the adapter.
            Dim command As System.Data.SQLite.SQLiteCommand = Me.CommandCollection(2)
            command.Parameters(0).Value = CType(IdModello,Long)
            command.Parameters(1).Value = CType(IdMisura,Long)
            command.Parameters(2).Value = CType(IndiceMisura,Long)
            command.Parameters(3).Value = CType(Tipo,Short)
            Dim previousConnectionState As System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Update, false)>  _
        Public Overloads Overridable Function Update1(ByVal IndiceMisura As Long, ByVal Tipo As Short, ByVal IdModello As Long, ByVal IdMisura As Long) As Integer
            ' Arguments go into slot 3 by position: IndiceMisura and Tipo are the new values, and
            ' IdModello and IdMisura pick the rows. For example, (5, 2, 10, 20) sets IndiceMisura
            ' 5 and Tipo 2 on every row with IdModello 10 and IdMisura 20, and returns how many
            ' rows that was.
            Dim command As System.Data.SQLite.SQLiteCommand = Me.CommandCollection(3)
            command.Parameters(0).Value = CType(IndiceMisura,Long)
            command.Parameters(1).Value = CType(Tipo,Short)
            command.Parameters(2).Value = CType(IdModello,Long)
            command.Parameters(3).Value = CType(IdMisura,Long)
            Dim previousConnectionState As System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
    End Class
    
End Namespace
