Namespace DataSetTableAdapters
    
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.ToolboxItem(true),  _
     System.ComponentModel.DataObjectAttribute(true),  _
     System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class MisuraEnumeratore_TableAdapter
        Inherits System.ComponentModel.Component
        
        Private WithEvents _adapter As System.Data.SQLite.SQLiteDataAdapter
        
        Private _connection As System.Data.SQLite.SQLiteConnection
        
        Private _transaction As System.Data.SQLite.SQLiteTransaction
        
        Private _commandCollection() As System.Data.SQLite.SQLiteCommand
        
        Private _clearBeforeFill As Boolean
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As System.Data.SQLite.SQLiteDataAdapter
            Get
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As System.Data.SQLite.SQLiteCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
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
            Me._adapter = New System.Data.SQLite.SQLiteDataAdapter()
            Dim tableMapping As System.Data.Common.DataTableMapping = New System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "MisuraEnumeratore"
            tableMapping.ColumnMappings.Add("IdMisuraEnumeratore", "IdMisuraEnumeratore")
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
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New System.Data.SQLite.SQLiteCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [main].[sqlite_default_schema].[MisuraEnumeratore] WHERE (([IdMisuraE"& _ 
                "numeratore] = @Original_IdMisuraEnumeratore) AND ([Valore] = @Original_Valore) A"& _ 
                "ND ([IdDizionario] = @Original_IdDizionario) AND ([Classe] = @Original_Classe) A"& _ 
                "ND ([it] = @Original_it) AND ([en] = @Original_en) AND ((@IsNull_fr = 1 AND [fr]"& _ 
                " IS NULL) OR ([fr] = @Original_fr)) AND ((@IsNull_pl = 1 AND [pl] IS NULL) OR (["& _ 
                "pl] = @Original_pl)) AND ((@IsNull_es = 1 AND [es] IS NULL) OR ([es] = @Original"& _ 
                "_es)) AND ((@IsNull_ru = 1 AND [ru] IS NULL) OR ([ru] = @Original_ru)) AND ((@Is"& _ 
                "Null_vi = 1 AND [vi] IS NULL) OR ([vi] = @Original_vi)))"
            Me._adapter.DeleteCommand.CommandType = System.Data.CommandType.Text
            Dim param As System.Data.SQLite.SQLiteParameter = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdMisuraEnumeratore"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraEnumeratore"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Valore"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "Valore"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdDizionario"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "IdDizionario"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Classe"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "Classe"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_it"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "it"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_en"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "en"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_fr"
            param.DbType = System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "fr"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_fr"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "fr"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_pl"
            param.DbType = System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "pl"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_pl"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "pl"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_es"
            param.DbType = System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "es"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_es"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "es"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_ru"
            param.DbType = System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "ru"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ru"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "ru"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_vi"
            param.DbType = System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "vi"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_vi"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "vi"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New System.Data.SQLite.SQLiteCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [main].[sqlite_default_schema].[MisuraEnumeratore] ([IdMisuraEnumerat"& _ 
                "ore], [Valore], [IdDizionario], [Classe], [it], [en], [fr], [pl], [es], [ru], [v"& _ 
                "i]) VALUES (@IdMisuraEnumeratore, @Valore, @IdDizionario, @Classe, @it, @en, @fr"& _ 
                ", @pl, @es, @ru, @vi)"
            Me._adapter.InsertCommand.CommandType = System.Data.CommandType.Text
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMisuraEnumeratore"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraEnumeratore"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Valore"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "Valore"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdDizionario"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "IdDizionario"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Classe"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "Classe"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@it"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "it"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@en"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "en"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@fr"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "fr"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@pl"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "pl"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@es"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "es"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ru"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "ru"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@vi"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "vi"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New System.Data.SQLite.SQLiteCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [main].[sqlite_default_schema].[MisuraEnumeratore] SET [IdMisuraEnumeratore"& _ 
                "] = @IdMisuraEnumeratore, [Valore] = @Valore, [IdDizionario] = @IdDizionario, [C"& _ 
                "lasse] = @Classe, [it] = @it, [en] = @en, [fr] = @fr, [pl] = @pl, [es] = @es, [r"& _ 
                "u] = @ru, [vi] = @vi WHERE (([IdMisuraEnumeratore] = @Original_IdMisuraEnumerator"& _ 
                "e) AND ([Valore] = @Original_Valore) AND ([IdDizionario] = @Original_IdDizionario"& _ 
                ") AND ([Classe] = @Original_Classe) AND ([it] = @Original_it) AND ([en] = @Origin"& _ 
                "al_en) AND ((@IsNull_fr = 1 AND [fr] IS NULL) OR ([fr] = @Original_fr)) AND ((@Is"& _ 
                "Null_pl = 1 AND [pl] IS NULL) OR ([pl] = @Original_pl)) AND ((@IsNull_es = 1 AND "& _ 
                "[es] IS NULL) OR ([es] = @Original_es)) AND ((@IsNull_ru = 1 AND [ru] IS NULL) O"& _ 
                "R ([ru] = @Original_ru)) AND ((@IsNull_vi = 1 AND [vi] IS NULL) OR ([vi] = @Origi"& _ 
                "nal_vi)))"
            Me._adapter.UpdateCommand.CommandType = System.Data.CommandType.Text
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMisuraEnumeratore"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraEnumeratore"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Valore"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "Valore"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdDizionario"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "IdDizionario"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Classe"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "Classe"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@it"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "it"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@en"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "en"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@fr"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "fr"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@pl"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "pl"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@es"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "es"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ru"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "ru"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@vi"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "vi"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdMisuraEnumeratore"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraEnumeratore"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Valore"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.SourceColumn = "Valore"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdDizionario"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "IdDizionario"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Classe"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "Classe"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_it"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "it"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_en"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "en"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_fr"
            param.DbType = System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "fr"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_fr"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "fr"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_pl"
            param.DbType = System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "pl"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_pl"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "pl"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_es"
            param.DbType = System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "es"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_es"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "es"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_ru"
            param.DbType = System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "ru"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ru"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "ru"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_vi"
            param.DbType = System.Data.DbType.Int32
            param.DbType = System.Data.DbType.Int32
            param.SourceColumn = "vi"
            param.SourceVersion = System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = true
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_vi"
            param.DbType = System.Data.DbType.[String]
            param.SourceColumn = "vi"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New System.Data.SQLite.SQLiteConnection()
            Me._connection.ConnectionString = Global.QuavaTo.MySettings.Default.QuavaToConnectionString
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New System.Data.SQLite.SQLiteCommand(3) {}
            Me._commandCollection(0) = New System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT        IdMisuraEnumeratore, Valore, IdDizionario, Classe, it, en, fr,"& _ 
                " pl, es, ru, vi"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM   "& _ 
                "         MisuraEnumeratore"
            Me._commandCollection(0).CommandType = System.Data.CommandType.Text
            Me._commandCollection(1) = New System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(1).Connection = Me.Connection
            Me._commandCollection(1).CommandText = "DELETE FROM [main].[sqlite_default_schema].[MisuraEnumeratore]"
            Me._commandCollection(1).CommandType = System.Data.CommandType.Text
            Me._commandCollection(2) = New System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(2).Connection = Me.Connection
            Me._commandCollection(2).CommandText = "INSERT INTO [main].[sqlite_default_schema].[MisuraEnumeratore] ([IdMisuraEnumerat"& _ 
                "ore], [Valore], [IdDizionario], [Classe], [it], [en], [fr], [pl], [es], [ru], [v"& _ 
                "i]) VALUES (@IdMisuraEnumeratore, @Valore, @IdDizionario, @Classe, @it, @en, @fr"& _ 
                ", @pl, @es, @ru, @vi)"
            Me._commandCollection(2).CommandType = System.Data.CommandType.Text
            Dim param As System.Data.SQLite.SQLiteParameter = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMisuraEnumeratore"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdMisuraEnumeratore"
            Me._commandCollection(2).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Valore"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "Valore"
            Me._commandCollection(2).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdDizionario"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "IdDizionario"
            Me._commandCollection(2).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Classe"
            param.DbType = System.Data.DbType.[String]
            param.Size = 50
            param.SourceColumn = "Classe"
            Me._commandCollection(2).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@it"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "it"
            Me._commandCollection(2).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@en"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "en"
            Me._commandCollection(2).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@fr"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "fr"
            Me._commandCollection(2).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@pl"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "pl"
            Me._commandCollection(2).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@es"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "es"
            Me._commandCollection(2).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ru"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "ru"
            Me._commandCollection(2).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@vi"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "vi"
            Me._commandCollection(2).Parameters.Add(param)
            Me._commandCollection(3) = New System.Data.SQLite.SQLiteCommand()
            Me._commandCollection(3).Connection = Me.Connection
            Me._commandCollection(3).CommandText = "UPDATE [main].[sqlite_default_schema].[MisuraEnumeratore] SET [IdDizionario] = @Id"& _ 
                "Dizionario, [Classe] = @Classe, [it] = @it, [en] = @en, [fr] = @fr, [pl] = @pl, "& _ 
                "[es] = @es, [ru] = @ru, [vi] = @vi WHERE [IdMisuraEnumeratore] = @IdMisuraEnumer"& _ 
                "atore AND [Valore] = @Valore"
            Me._commandCollection(3).CommandType = System.Data.CommandType.Text
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdDizionario"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "IdDizionario"
            Me._commandCollection(3).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Classe"
            param.DbType = System.Data.DbType.[String]
            param.Size = 50
            param.SourceColumn = "Classe"
            Me._commandCollection(3).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@it"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "it"
            Me._commandCollection(3).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@en"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "en"
            Me._commandCollection(3).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@fr"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "fr"
            Me._commandCollection(3).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@pl"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "pl"
            Me._commandCollection(3).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@es"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "es"
            Me._commandCollection(3).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ru"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "ru"
            Me._commandCollection(3).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@vi"
            param.DbType = System.Data.DbType.[String]
            param.Size = 256
            param.SourceColumn = "vi"
            Me._commandCollection(3).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMisuraEnumeratore"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "IdMisuraEnumeratore"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._commandCollection(3).Parameters.Add(param)
            param = New System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Valore"
            param.DbType = System.Data.DbType.Int64
            param.DbType = System.Data.DbType.Int64
            param.Size = 8
            param.SourceColumn = "Valore"
            param.SourceVersion = System.Data.DataRowVersion.Original
            Me._commandCollection(3).Parameters.Add(param)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DataSet.MisuraEnumeratoreDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As DataSet.MisuraEnumeratoreDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DataSet.MisuraEnumeratoreDataTable = New DataSet.MisuraEnumeratoreDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As DataSet.MisuraEnumeratoreDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As DataSet) As Integer
            Return Me.Adapter.Update(dataSet, "MisuraEnumeratore")
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New System.Data.DataRow() {dataRow})
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_IdMisuraEnumeratore As Long, ByVal Original_Valore As Long, ByVal Original_IdDizionario As String, ByVal Original_Classe As String, ByVal Original_it As String, ByVal Original_en As String, ByVal Original_fr As String, ByVal Original_pl As String, ByVal Original_es As String, ByVal Original_ru As String, ByVal Original_vi As String) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_IdMisuraEnumeratore,Long)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Valore,Long)
            If (Original_IdDizionario Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_IdDizionario")
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(Original_IdDizionario,String)
            End If
            If (Original_Classe Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Classe")
            Else
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_Classe,String)
            End If
            If (Original_it Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_it")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_it,String)
            End If
            If (Original_en Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_en")
            Else
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_en,String)
            End If
            If (Original_fr Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_fr,String)
            End If
            If (Original_pl Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_pl,String)
            End If
            If (Original_es Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_es,String)
            End If
            If (Original_ru Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_ru,String)
            End If
            If (Original_vi Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_vi,String)
            End If
            Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal IdMisuraEnumeratore As Long, ByVal Valore As Long, ByVal IdDizionario As String, ByVal Classe As String, ByVal it As String, ByVal en As String, ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(IdMisuraEnumeratore,Long)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(Valore,Long)
            If (IdDizionario Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IdDizionario")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(IdDizionario,String)
            End If
            If (Classe Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Classe")
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Classe,String)
            End If
            If (it Is Nothing) Then
                Throw New Global.System.ArgumentNullException("it")
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(it,String)
            End If
            If (en Is Nothing) Then
                Throw New Global.System.ArgumentNullException("en")
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(en,String)
            End If
            If (fr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(fr,String)
            End If
            If (pl Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(pl,String)
            End If
            If (es Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(es,String)
            End If
            If (ru Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(ru,String)
            End If
            If (vi Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(vi,String)
            End If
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
        Public Overloads Overridable Function Update(ByVal IdMisuraEnumeratore As Long, ByVal Valore As Long, ByVal IdDizionario As String, ByVal Classe As String, ByVal it As String, ByVal en As String, ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String, ByVal Original_IdMisuraEnumeratore As Long, ByVal Original_Valore As Long, ByVal Original_IdDizionario As String, ByVal Original_Classe As String, ByVal Original_it As String, ByVal Original_en As String, ByVal Original_fr As String, ByVal Original_pl As String, ByVal Original_es As String, ByVal Original_ru As String, ByVal Original_vi As String) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(IdMisuraEnumeratore,Long)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Valore,Long)
            If (IdDizionario Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IdDizionario")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(IdDizionario,String)
            End If
            If (Classe Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Classe")
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Classe,String)
            End If
            If (it Is Nothing) Then
                Throw New Global.System.ArgumentNullException("it")
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(it,String)
            End If
            If (en Is Nothing) Then
                Throw New Global.System.ArgumentNullException("en")
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(en,String)
            End If
            If (fr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(fr,String)
            End If
            If (pl Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(pl,String)
            End If
            If (es Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(es,String)
            End If
            If (ru Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(ru,String)
            End If
            If (vi Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(vi,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Original_IdMisuraEnumeratore,Long)
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(Original_Valore,Long)
            If (Original_IdDizionario Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_IdDizionario")
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Original_IdDizionario,String)
            End If
            If (Original_Classe Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Classe")
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Original_Classe,String)
            End If
            If (Original_it Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_it")
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Original_it,String)
            End If
            If (Original_en Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_en")
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Original_en,String)
            End If
            If (Original_fr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Original_fr,String)
            End If
            If (Original_pl Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Original_pl,String)
            End If
            If (Original_es Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Original_es,String)
            End If
            If (Original_ru Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Original_ru,String)
            End If
            If (Original_vi Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Original_vi,String)
            End If
            Dim previousConnectionState As System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And System.Data.ConnectionState.Open)  _
                        <> System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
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
        Public Overloads Overridable Function Update(ByVal IdDizionario As String, ByVal Classe As String, ByVal it As String, ByVal en As String, ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String, ByVal Original_IdMisuraEnumeratore As Long, ByVal Original_Valore As Long, ByVal Original_IdDizionario As String, ByVal Original_Classe As String, ByVal Original_it As String, ByVal Original_en As String, ByVal Original_fr As String, ByVal Original_pl As String, ByVal Original_es As String, ByVal Original_ru As String, ByVal Original_vi As String) As Integer
            Return Me.Update(Original_IdMisuraEnumeratore, Original_Valore, IdDizionario, Classe, it, en, fr, pl, es, ru, vi, Original_IdMisuraEnumeratore, Original_Valore, Original_IdDizionario, Original_Classe, Original_it, Original_en, Original_fr, Original_pl, Original_es, Original_ru, Original_vi)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Delete, false)>  _
        Public Overloads Overridable Function DeleteAll() As Integer
            Dim command As System.Data.SQLite.SQLiteCommand = Me.CommandCollection(1)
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
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Insert, false)>  _
        Public Overloads Overridable Function Insert1(ByVal IdMisuraEnumeratore As Long, ByVal Valore As Long, ByVal IdDizionario As String, ByVal Classe As String, ByVal it As String, ByVal en As String, ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String) As Integer
            Dim command As System.Data.SQLite.SQLiteCommand = Me.CommandCollection(2)
            command.Parameters(0).Value = CType(IdMisuraEnumeratore,Long)
            command.Parameters(1).Value = CType(Valore,Long)
            If (IdDizionario Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IdDizionario")
            Else
                command.Parameters(2).Value = CType(IdDizionario,String)
            End If
            If (Classe Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Classe")
            Else
                command.Parameters(3).Value = CType(Classe,String)
            End If
            If (it Is Nothing) Then
                Throw New Global.System.ArgumentNullException("it")
            Else
                command.Parameters(4).Value = CType(it,String)
            End If
            If (en Is Nothing) Then
                Throw New Global.System.ArgumentNullException("en")
            Else
                command.Parameters(5).Value = CType(en,String)
            End If
            If (fr Is Nothing) Then
                command.Parameters(6).Value = Global.System.DBNull.Value
            Else
                command.Parameters(6).Value = CType(fr,String)
            End If
            If (pl Is Nothing) Then
                command.Parameters(7).Value = Global.System.DBNull.Value
            Else
                command.Parameters(7).Value = CType(pl,String)
            End If
            If (es Is Nothing) Then
                command.Parameters(8).Value = Global.System.DBNull.Value
            Else
                command.Parameters(8).Value = CType(es,String)
            End If
            If (ru Is Nothing) Then
                command.Parameters(9).Value = Global.System.DBNull.Value
            Else
                command.Parameters(9).Value = CType(ru,String)
            End If
            If (vi Is Nothing) Then
                command.Parameters(10).Value = Global.System.DBNull.Value
            Else
                command.Parameters(10).Value = CType(vi,String)
            End If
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
        Public Overloads Overridable Function Update1(ByVal IdDizionario As String, ByVal Classe As String, ByVal it As String, ByVal en As String, ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String, ByVal IdMisuraEnumeratore As Long, ByVal Valore As Long) As Integer
            Dim command As System.Data.SQLite.SQLiteCommand = Me.CommandCollection(3)
            If (IdDizionario Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IdDizionario")
            Else
                command.Parameters(0).Value = CType(IdDizionario,String)
            End If
            If (Classe Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Classe")
            Else
                command.Parameters(1).Value = CType(Classe,String)
            End If
            If (it Is Nothing) Then
                Throw New Global.System.ArgumentNullException("it")
            Else
                command.Parameters(2).Value = CType(it,String)
            End If
            If (en Is Nothing) Then
                Throw New Global.System.ArgumentNullException("en")
            Else
                command.Parameters(3).Value = CType(en,String)
            End If
            If (fr Is Nothing) Then
                command.Parameters(4).Value = Global.System.DBNull.Value
            Else
                command.Parameters(4).Value = CType(fr,String)
            End If
            If (pl Is Nothing) Then
                command.Parameters(5).Value = Global.System.DBNull.Value
            Else
                command.Parameters(5).Value = CType(pl,String)
            End If
            If (es Is Nothing) Then
                command.Parameters(6).Value = Global.System.DBNull.Value
            Else
                command.Parameters(6).Value = CType(es,String)
            End If
            If (ru Is Nothing) Then
                command.Parameters(7).Value = Global.System.DBNull.Value
            Else
                command.Parameters(7).Value = CType(ru,String)
            End If
            If (vi Is Nothing) Then
                command.Parameters(8).Value = Global.System.DBNull.Value
            Else
                command.Parameters(8).Value = CType(vi,String)
            End If
            command.Parameters(9).Value = CType(IdMisuraEnumeratore,Long)
            command.Parameters(10).Value = CType(Valore,Long)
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
