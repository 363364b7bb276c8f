Namespace DataSetTableAdapters
    
    Partial Public Class Misura_TableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SQLite.SQLiteDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Misura"
            tableMapping.ColumnMappings.Add("IdModelloMisura", "IdModelloMisura")
            tableMapping.ColumnMappings.Add("IdFamiglia", "IdFamiglia")
            tableMapping.ColumnMappings.Add("CodiceModello", "CodiceModello")
            tableMapping.ColumnMappings.Add("IdModello", "IdModello")
            tableMapping.ColumnMappings.Add("IdMenuMisura", "IdMenuMisura")
            tableMapping.ColumnMappings.Add("IndicatoreDefault", "IndicatoreDefault")
            tableMapping.ColumnMappings.Add("IdMisura", "IdMisura")
            tableMapping.ColumnMappings.Add("UM", "UM")
            tableMapping.ColumnMappings.Add("Log", "Log")
            tableMapping.ColumnMappings.Add("Tipo", "Tipo")
            tableMapping.ColumnMappings.Add("Indicatori", "Indicatori")
            tableMapping.ColumnMappings.Add("Scalabile", "Scalabile")
            tableMapping.ColumnMappings.Add("TipoArmonica", "TipoArmonica")
            tableMapping.ColumnMappings.Add("IndiceArmonica", "IndiceArmonica")
            tableMapping.ColumnMappings.Add("FaseArmonica", "FaseArmonica")
            tableMapping.ColumnMappings.Add("IdIndirizzo", "IdIndirizzo")
            tableMapping.ColumnMappings.Add("IdMisuraMin", "IdMisuraMin")
            tableMapping.ColumnMappings.Add("IdMisuraMax", "IdMisuraMax")
            tableMapping.ColumnMappings.Add("IdMisuraAvg", "IdMisuraAvg")
            tableMapping.ColumnMappings.Add("IndirizzoModbus", "IndirizzoModbus")
            tableMapping.ColumnMappings.Add("Lunghezza", "Lunghezza")
            tableMapping.ColumnMappings.Add("Formato", "Formato")
            tableMapping.ColumnMappings.Add("Accesso", "Accesso")
            tableMapping.ColumnMappings.Add("Scala", "Scala")
            tableMapping.ColumnMappings.Add("IdMisuraEnumeratore", "IdMisuraEnumeratore")
            tableMapping.ColumnMappings.Add("Precisione", "Precisione")
            tableMapping.ColumnMappings.Add("Mask", "Mask")
            tableMapping.ColumnMappings.Add("IdDizionario", "IdDizionario")
            tableMapping.ColumnMappings.Add("Classe", "Classe")
            tableMapping.ColumnMappings.Add("it", "it")
            tableMapping.ColumnMappings.Add("en", "en")
            tableMapping.ColumnMappings.Add("fr", "fr")
            tableMapping.ColumnMappings.Add("pl", "pl")
            tableMapping.ColumnMappings.Add("es", "es")
            tableMapping.ColumnMappings.Add("ru", "ru")
            tableMapping.ColumnMappings.Add("vi", "vi")
            tableMapping.ColumnMappings.Add("IDDizionarioBreve", "IDDizionarioBreve")
            tableMapping.ColumnMappings.Add("ClasseBreve", "ClasseBreve")
            tableMapping.ColumnMappings.Add("itBreve", "itBreve")
            tableMapping.ColumnMappings.Add("enBreve", "enBreve")
            tableMapping.ColumnMappings.Add("frBreve", "frBreve")
            tableMapping.ColumnMappings.Add("plBreve", "plBreve")
            tableMapping.ColumnMappings.Add("esBreve", "esBreve")
            tableMapping.ColumnMappings.Add("ruBreve", "ruBreve")
            tableMapping.ColumnMappings.Add("viBreve", "viBreve")
            tableMapping.ColumnMappings.Add("FSIndicatore", "FSIndicatore")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [main].[sqlite_default_schema].[Misura] WHERE (([IdModelloMisura] = @" & _
                "Original_IdModelloMisura) AND ((@IsNull_IdFamiglia = 1 AND [IdFamiglia] IS NULL)" & _
                " OR ([IdFamiglia] = @Original_IdFamiglia)) AND ((@IsNull_CodiceModello = 1 AND [" & _
                "CodiceModello] IS NULL) OR ([CodiceModello] = @Original_CodiceModello)) AND ((@I" & _
                "sNull_IdModello = 1 AND [IdModello] IS NULL) OR ([IdModello] = @Original_IdModel" & _
                "lo)) AND ((@IsNull_IdMenuMisura = 1 AND [IdMenuMisura] IS NULL) OR ([IdMenuMisur" & _
                "a] = @Original_IdMenuMisura)) AND ((@IsNull_IndicatoreDefault = 1 AND [Indicator" & _
                "eDefault] IS NULL) OR ([IndicatoreDefault] = @Original_IndicatoreDefault)) AND (" & _
                "(@IsNull_FSIndicatore = 1 AND [FSIndicatore] IS NULL) OR ([FSIndicatore] = @Origi" & _
                "nal_FSIndicatore)) AND ([IdMisura] = @Original_IdMisura) AND ((@IsNull_UM = 1 AN" & _
                "D [UM] IS NULL) OR ([UM] = @Original_UM)) AND ([Log] = @Original_Log) AND ((@IsN" & _
                "ull_Tipo = 1 AND [Tipo] IS NULL) OR ([Tipo] = @Original_Tipo)) AND ((@IsNull_Ind" & _
                "icatori = 1 AND [Indicatori] IS NULL) OR ([Indicatori] = @Original_Indicatori)) " & _
                "AND ([Scalabile] = @Original_Scalabile) AND ((@IsNull_TipoArmonica = 1 AND [Tipo" & _
                "Armonica] IS NULL) OR ([TipoArmonica] = @Original_TipoArmonica)) AND ([IndiceArm" & _
                "onica] = @Original_IndiceArmonica) AND ((@IsNull_FaseArmonica = 1 AND [FaseArmon" & _
                "ica] IS NULL) OR ([FaseArmonica] = @Original_FaseArmonica)) AND ([IdIndirizzo] =" & _
                " @Original_IdIndirizzo) AND ((@IsNull_IdMisuraMin = 1 AND [IdMisuraMin] IS NULL)" & _
                " OR ([IdMisuraMin] = @Original_IdMisuraMin)) AND ((@IsNull_IdMisuraMax = 1 AND [" & _
                "IdMisuraMax] IS NULL) OR ([IdMisuraMax] = @Original_IdMisuraMax)) AND ((@IsNull_" & _
                "IdMisuraAvg = 1 AND [IdMisuraAvg] IS NULL) OR ([IdMisuraAvg] = @Original_IdMisur" & _
                "aAvg)) AND ((@IsNull_IndirizzoModbus = 1 AND [IndirizzoModbus] IS NULL) OR ([Ind" & _
                "irizzoModbus] = @Original_IndirizzoModbus)) AND ([Lunghezza] = @Original_Lunghez" & _
                "za) AND ((@IsNull_Formato = 1 AND [Formato] IS NULL) OR ([Formato] = @Original_F" & _
                "ormato)) AND ((@IsNull_Accesso = 1 AND [Accesso] IS NULL) OR ([Accesso] = @Origi" & _
                "nal_Accesso)) AND ([Scala] = @Original_Scala) AND ((@IsNull_IdMisuraEnumeratore " & _
                "= 1 AND [IdMisuraEnumeratore] IS NULL) OR ([IdMisuraEnumeratore] = @Original_IdM" & _
                "isuraEnumeratore)) AND ((@IsNull_Precisione = 1 AND [Precisione] IS NULL) OR ([P" & _
                "recisione] = @Original_Precisione)) AND ((@IsNull_Mask = 1 AND [Mask] IS NULL) O" & _
                "R ([Mask] = @Original_Mask)) AND ([IdDizionario] = @Original_IdDizionario) AND ([" & _
                "Classe] = @Original_Classe) AND ([it] = @Original_it) AND ([en] = @Original_en) " & _
                "AND ((@IsNull_fr = 1 AND [fr] IS NULL) OR ([fr] = @Original_fr)) AND ((@IsNull_p" & _
                "l = 1 AND [pl] IS NULL) OR ([pl] = @Original_pl)) AND ((@IsNull_es = 1 AND [es] " & _
                "IS NULL) OR ([es] = @Original_es)) AND ((@IsNull_ru = 1 AND [ru] IS NULL) OR ([r" & _
                "u] = @Original_ru)) AND ((@IsNull_vi = 1 AND [vi] IS NULL) OR ([vi] = @Original_" & _
                "vi)) AND ([IDDizionarioBreve] = @Original_IDDizionarioBreve) AND ([ClasseBreve] " & _
                "= @Original_ClasseBreve) AND ([itBreve] = @Original_itBreve) AND ([enBreve] = @O" & _
                "riginal_enBreve) AND ((@IsNull_frBreve = 1 AND [frBreve] IS NULL) OR ([frBreve] " & _
                "= @Original_frBreve)) AND ((@IsNull_plBreve = 1 AND [plBreve] IS NULL) OR ([plBr" & _
                "eve] = @Original_plBreve)) AND ((@IsNull_esBreve = 1 AND [esBreve] IS NULL) OR (" & _
                "[esBreve] = @Original_esBreve)) AND ((@IsNull_ruBreve = 1 AND [ruBreve] IS NULL)" & _
                " OR ([ruBreve] = @Original_ruBreve)) AND ((@IsNull_viBreve = 1 AND [viBreve] IS " & _
                "NULL) OR ([viBreve] = @Original_viBreve)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Dim param As Global.System.Data.SQLite.SQLiteParameter
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdModelloMisura"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdModelloMisura"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IdFamiglia"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdFamiglia"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_CodiceModello"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "CodiceModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_CodiceModello"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "CodiceModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IdModello"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IdModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IdMenuMisura"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IdMenuMisura"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdMenuMisura"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "IdMenuMisura"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IndicatoreDefault"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IndicatoreDefault"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IndicatoreDefault"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IndicatoreDefault"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_FSIndicatore"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "FSIndicatore"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_FSIndicatore"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "FSIndicatore"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdMisura"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisura"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_UM"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "UM"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_UM"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UM"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Log"
            param.DbType = Global.System.Data.DbType.Boolean
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "Log"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_Tipo"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Tipo"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Tipo"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Tipo"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_Indicatori"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Indicatori"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Indicatori"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Indicatori"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Scalabile"
            param.DbType = Global.System.Data.DbType.Boolean
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "Scalabile"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_TipoArmonica"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "TipoArmonica"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_TipoArmonica"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "TipoArmonica"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IndiceArmonica"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "IndiceArmonica"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_FaseArmonica"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "FaseArmonica"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_FaseArmonica"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "FaseArmonica"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdIndirizzo"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdIndirizzo"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IdMisuraMin"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IdMisuraMin"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdMisuraMin"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraMin"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IdMisuraMax"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IdMisuraMax"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdMisuraMax"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraMax"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IdMisuraAvg"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IdMisuraAvg"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdMisuraAvg"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraAvg"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IndirizzoModbus"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IndirizzoModbus"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IndirizzoModbus"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IndirizzoModbus"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Lunghezza"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "Lunghezza"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_Formato"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Formato"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Formato"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Formato"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_Accesso"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Accesso"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Accesso"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Accesso"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Scala"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "Scala"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IdMisuraEnumeratore"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IdMisuraEnumeratore"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdMisuraEnumeratore"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraEnumeratore"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_Precisione"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Precisione"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Precisione"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "Precisione"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_Mask"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Mask"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Mask"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Mask"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdDizionario"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IdDizionario"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Classe"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Classe"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_it"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "it"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_en"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "en"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_fr"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "fr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_fr"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "fr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_pl"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "pl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_pl"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "pl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_es"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "es"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_es"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "es"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_ru"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ru"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ru"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ru"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_vi"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "vi"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_vi"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "vi"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IDDizionarioBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IDDizionarioBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ClasseBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ClasseBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_itBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "itBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_enBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "enBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_frBreve"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "frBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_frBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "frBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_plBreve"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "plBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_plBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "plBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_esBreve"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "esBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_esBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "esBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_ruBreve"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ruBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ruBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ruBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_viBreve"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "viBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.DeleteCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_viBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "viBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.DeleteCommand.Parameters.Add(param)
            Me._adapter.InsertCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [main].[sqlite_default_schema].[Misura] ([IdModelloMisura], [IdFamigli" & _
                "a], [CodiceModello], [IdModello], [IdMenuMisura], [IndicatoreDefault], [FSIndica" & _
                "tore], [IdMisura], [UM], [Log], [Tipo], [Indicatori], [Scalabile], [TipoArmonica" & _
                "], [IndiceArmonica], [FaseArmonica], [IdIndirizzo], [IdMisuraMin], [IdMisuraMax]" & _
                ", [IdMisuraAvg], [IndirizzoModbus], [Lunghezza], [Formato], [Accesso], [Scala], " & _
                "[IdMisuraEnumeratore], [Precisione], [Mask], [IdDizionario], [Classe], [it], [en" & _
                "], [fr], [pl], [es], [ru], [vi], [IDDizionarioBreve], [ClasseBreve], [itBreve], " & _
                "[enBreve], [frBreve], [plBreve], [esBreve], [ruBreve], [viBreve]) VALUES (@IdMod" & _
                "elloMisura, @IdFamiglia, @CodiceModello, @IdModello, @IdMenuMisura, @IndicatoreD" & _
                "efault, @FSIndicatore, @IdMisura, @UM, @Log, @Tipo, @Indicatori, @Scalabile, @Ti" & _
                "poArmonica, @IndiceArmonica, @FaseArmonica, @IdIndirizzo, @IdMisuraMin, @IdMisur" & _
                "aMax, @IdMisuraAvg, @IndirizzoModbus, @Lunghezza, @Formato, @Accesso, @Scala, @I" & _
                "dMisuraEnumeratore, @Precisione, @Mask, @IdDizionario, @Classe, @it, @en, @fr, @" & _
                "pl, @es, @ru, @vi, @IDDizionarioBreve, @ClasseBreve, @itBreve, @enBreve, @frBrev" & _
                "e, @plBreve, @esBreve, @ruBreve, @viBreve)"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModelloMisura"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdModelloMisura"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdFamiglia"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceModello"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "CodiceModello"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMenuMisura"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "IdMenuMisura"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndicatoreDefault"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IndicatoreDefault"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@FSIndicatore"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "FSIndicatore"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMisura"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisura"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@UM"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UM"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Log"
            param.DbType = Global.System.Data.DbType.Boolean
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "Log"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Tipo"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Tipo"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Indicatori"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Indicatori"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Scalabile"
            param.DbType = Global.System.Data.DbType.Boolean
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "Scalabile"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@TipoArmonica"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "TipoArmonica"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndiceArmonica"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "IndiceArmonica"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@FaseArmonica"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "FaseArmonica"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdIndirizzo"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdIndirizzo"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMisuraMin"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraMin"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMisuraMax"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraMax"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMisuraAvg"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraAvg"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoModbus"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IndirizzoModbus"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Lunghezza"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "Lunghezza"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Formato"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Formato"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Accesso"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Accesso"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Scala"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "Scala"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMisuraEnumeratore"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraEnumeratore"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Precisione"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "Precisione"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Mask"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Mask"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdDizionario"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IdDizionario"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Classe"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Classe"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@it"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "it"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@en"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "en"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@fr"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "fr"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@pl"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "pl"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@es"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "es"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ru"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ru"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@vi"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "vi"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IDDizionarioBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IDDizionarioBreve"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ClasseBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ClasseBreve"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@itBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "itBreve"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@enBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "enBreve"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@frBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "frBreve"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@plBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "plBreve"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@esBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "esBreve"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ruBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ruBreve"
            Me._adapter.InsertCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@viBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "viBreve"
            Me._adapter.InsertCommand.Parameters.Add(param)
            Me._adapter.UpdateCommand = New Global.System.Data.SQLite.SQLiteCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [main].[sqlite_default_schema].[Misura] SET [IdModelloMisura] = @IdModello" & _
                "Misura, [IdFamiglia] = @IdFamiglia, [CodiceModello] = @CodiceModello, [IdModello" & _
                "] = @IdModello, [IdMenuMisura] = @IdMenuMisura, [IndicatoreDefault] = @Indicator" & _
                "eDefault, [FSIndicatore] = @FSIndicatore, [IdMisura] = @IdMisura, [UM] = @UM, [L" & _
                "og] = @Log, [Tipo] = @Tipo, [Indicatori] = @Indicatori, [Scalabile] = @Scalabile," & _
                " [TipoArmonica] = @TipoArmonica, [IndiceArmonica] = @IndiceArmonica, [FaseArmoni" & _
                "ca] = @FaseArmonica, [IdIndirizzo] = @IdIndirizzo, [IdMisuraMin] = @IdMisuraMin," & _
                " [IdMisuraMax] = @IdMisuraMax, [IdMisuraAvg] = @IdMisuraAvg, [IndirizzoModbus] = " & _
                "@IndirizzoModbus, [Lunghezza] = @Lunghezza, [Formato] = @Formato, [Accesso] = @A" & _
                "ccesso, [Scala] = @Scala, [IdMisuraEnumeratore] = @IdMisuraEnumeratore, [Precisio" & _
                "ne] = @Precisione, [Mask] = @Mask, [IdDizionario] = @IdDizionario, [Classe] = @C" & _
                "lasse, [it] = @it, [en] = @en, [fr] = @fr, [pl] = @pl, [es] = @es, [ru] = @ru, [" & _
                "vi] = @vi, [IDDizionarioBreve] = @IDDizionarioBreve, [ClasseBreve] = @ClasseBreve" & _
                ", [itBreve] = @itBreve, [enBreve] = @enBreve, [frBreve] = @frBreve, [plBreve] = @" & _
                "plBreve, [esBreve] = @esBreve, [ruBreve] = @ruBreve, [viBreve] = @viBreve WHERE (" & _
                "([IdModelloMisura] = @Original_IdModelloMisura) AND ((@IsNull_IdFamiglia = 1 AND " & _
                "[IdFamiglia] IS NULL) OR ([IdFamiglia] = @Original_IdFamiglia)) AND ((@IsNull_Cod" & _
                "iceModello = 1 AND [CodiceModello] IS NULL) OR ([CodiceModello] = @Original_Codi" & _
                "ceModello)) AND ((@IsNull_IdModello = 1 AND [IdModello] IS NULL) OR ([IdModello]" & _
                " = @Original_IdModello)) AND ((@IsNull_IdMenuMisura = 1 AND [IdMenuMisura] IS NU" & _
                "LL) OR ([IdMenuMisura] = @Original_IdMenuMisura)) AND ((@IsNull_IndicatoreDefaul" & _
                "t = 1 AND [IndicatoreDefault] IS NULL) OR ([IndicatoreDefault] = @Original_Indica" & _
                "toreDefault)) AND ((@IsNull_FSIndicatore = 1 AND [FSIndicatore] IS NULL) OR ([FSI" & _
                "ndicatore] = @Original_FSIndicatore)) AND ([IdMisura] = @Original_IdMisura) AND (" & _
                "(@IsNull_UM = 1 AND [UM] IS NULL) OR ([UM] = @Original_UM)) AND ([Log] = @Origin" & _
                "al_Log) AND ((@IsNull_Tipo = 1 AND [Tipo] IS NULL) OR ([Tipo] = @Original_Tipo)) " & _
                "AND ((@IsNull_Indicatori = 1 AND [Indicatori] IS NULL) OR ([Indicatori] = @Origin" & _
                "al_Indicatori)) AND ([Scalabile] = @Original_Scalabile) AND ((@IsNull_TipoArmonic" & _
                "a = 1 AND [TipoArmonica] IS NULL) OR ([TipoArmonica] = @Original_TipoArmonica)) A" & _
                "ND ([IndiceArmonica] = @Original_IndiceArmonica) AND ((@IsNull_FaseArmonica = 1 " & _
                "AND [FaseArmonica] IS NULL) OR ([FaseArmonica] = @Original_FaseArmonica)) AND ([" & _
                "IdIndirizzo] = @Original_IdIndirizzo) AND ((@IsNull_IdMisuraMin = 1 AND [IdMisur" & _
                "aMin] IS NULL) OR ([IdMisuraMin] = @Original_IdMisuraMin)) AND ((@IsNull_IdMisura" & _
                "Max = 1 AND [IdMisuraMax] IS NULL) OR ([IdMisuraMax] = @Original_IdMisuraMax)) AN" & _
                "D ((@IsNull_IdMisuraAvg = 1 AND [IdMisuraAvg] IS NULL) OR ([IdMisuraAvg] = @Orig" & _
                "inal_IdMisuraAvg)) AND ((@IsNull_IndirizzoModbus = 1 AND [IndirizzoModbus] IS NUL" & _
                "L) OR ([IndirizzoModbus] = @Original_IndirizzoModbus)) AND ([Lunghezza] = @Origin" & _
                "al_Lunghezza) AND ((@IsNull_Formato = 1 AND [Formato] IS NULL) OR ([Formato] = @O" & _
                "riginal_Formato)) AND ((@IsNull_Accesso = 1 AND [Accesso] IS NULL) OR ([Accesso] " & _
                "= @Original_Accesso)) AND ([Scala] = @Original_Scala) AND ((@IsNull_IdMisuraEnume" & _
                "ratore = 1 AND [IdMisuraEnumeratore] IS NULL) OR ([IdMisuraEnumeratore] = @Origin" & _
                "al_IdMisuraEnumeratore)) AND ((@IsNull_Precisione = 1 AND [Precisione] IS NULL) O" & _
                "R ([Precisione] = @Original_Precisione)) AND ((@IsNull_Mask = 1 AND [Mask] IS NUL" & _
                "L) OR ([Mask] = @Original_Mask)) AND ([IdDizionario] = @Original_IdDizionario) AN" & _
                "D ([Classe] = @Original_Classe) AND ([it] = @Original_it) AND ([en] = @Original_e" & _
                "n) AND ((@IsNull_fr = 1 AND [fr] IS NULL) OR ([fr] = @Original_fr)) AND ((@IsNull" & _
                "_pl = 1 AND [pl] IS NULL) OR ([pl] = @Original_pl)) AND ((@IsNull_es = 1 AND [es" & _
                "] IS NULL) OR ([es] = @Original_es)) AND ((@IsNull_ru = 1 AND [ru] IS NULL) OR (" & _
                "[ru] = @Original_ru)) AND ((@IsNull_vi = 1 AND [vi] IS NULL) OR ([vi] = @Origina" & _
                "l_vi)) AND ([IDDizionarioBreve] = @Original_IDDizionarioBreve) AND ([ClasseBreve" & _
                "] = @Original_ClasseBreve) AND ([itBreve] = @Original_itBreve) AND ([enBreve] = " & _
                "@Original_enBreve) AND ((@IsNull_frBreve = 1 AND [frBreve] IS NULL) OR ([frBreve" & _
                "] = @Original_frBreve)) AND ((@IsNull_plBreve = 1 AND [plBreve] IS NULL) OR ([pl" & _
                "Breve] = @Original_plBreve)) AND ((@IsNull_esBreve = 1 AND [esBreve] IS NULL) OR" & _
                " ([esBreve] = @Original_esBreve)) AND ((@IsNull_ruBreve = 1 AND [ruBreve] IS NUL" & _
                "L) OR ([ruBreve] = @Original_ruBreve)) AND ((@IsNull_viBreve = 1 AND [viBreve] I" & _
                "S NULL) OR ([viBreve] = @Original_viBreve)))"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModelloMisura"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdModelloMisura"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdFamiglia"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@CodiceModello"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "CodiceModello"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMenuMisura"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "IdMenuMisura"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndicatoreDefault"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IndicatoreDefault"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@FSIndicatore"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "FSIndicatore"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMisura"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisura"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@UM"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UM"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Log"
            param.DbType = Global.System.Data.DbType.Boolean
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "Log"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Tipo"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Tipo"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Indicatori"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Indicatori"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Scalabile"
            param.DbType = Global.System.Data.DbType.Boolean
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "Scalabile"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@TipoArmonica"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "TipoArmonica"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndiceArmonica"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "IndiceArmonica"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@FaseArmonica"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "FaseArmonica"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdIndirizzo"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdIndirizzo"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMisuraMin"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraMin"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMisuraMax"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraMax"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMisuraAvg"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraAvg"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IndirizzoModbus"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IndirizzoModbus"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Lunghezza"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "Lunghezza"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Formato"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Formato"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Accesso"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Accesso"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Scala"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "Scala"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdMisuraEnumeratore"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraEnumeratore"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Precisione"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "Precisione"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Mask"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Mask"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IdDizionario"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IdDizionario"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Classe"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Classe"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@it"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "it"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@en"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "en"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@fr"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "fr"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@pl"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "pl"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@es"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "es"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ru"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ru"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@vi"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "vi"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IDDizionarioBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IDDizionarioBreve"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ClasseBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ClasseBreve"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@itBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "itBreve"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@enBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "enBreve"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@frBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "frBreve"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@plBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "plBreve"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@esBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "esBreve"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@ruBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ruBreve"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@viBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "viBreve"
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdModelloMisura"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdModelloMisura"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IdFamiglia"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdFamiglia"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdFamiglia"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_CodiceModello"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "CodiceModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_CodiceModello"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "CodiceModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IdModello"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IdModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdModello"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdModello"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IdMenuMisura"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IdMenuMisura"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdMenuMisura"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "IdMenuMisura"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IndicatoreDefault"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IndicatoreDefault"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IndicatoreDefault"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IndicatoreDefault"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_FSIndicatore"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "FSIndicatore"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_FSIndicatore"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "FSIndicatore"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdMisura"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisura"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_UM"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "UM"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_UM"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "UM"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Log"
            param.DbType = Global.System.Data.DbType.Boolean
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "Log"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_Tipo"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Tipo"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Tipo"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Tipo"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_Indicatori"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Indicatori"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Indicatori"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Indicatori"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Scalabile"
            param.DbType = Global.System.Data.DbType.Boolean
            param.DbType = Global.System.Data.DbType.Boolean
            param.SourceColumn = "Scalabile"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_TipoArmonica"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "TipoArmonica"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_TipoArmonica"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "TipoArmonica"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IndiceArmonica"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "IndiceArmonica"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_FaseArmonica"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "FaseArmonica"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_FaseArmonica"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "FaseArmonica"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdIndirizzo"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdIndirizzo"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IdMisuraMin"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IdMisuraMin"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdMisuraMin"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraMin"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IdMisuraMax"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IdMisuraMax"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdMisuraMax"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraMax"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IdMisuraAvg"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IdMisuraAvg"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdMisuraAvg"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraAvg"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IndirizzoModbus"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IndirizzoModbus"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IndirizzoModbus"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IndirizzoModbus"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Lunghezza"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "Lunghezza"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_Formato"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Formato"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Formato"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Formato"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_Accesso"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Accesso"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Accesso"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Accesso"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Scala"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "Scala"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_IdMisuraEnumeratore"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "IdMisuraEnumeratore"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdMisuraEnumeratore"
            param.DbType = Global.System.Data.DbType.Int64
            param.DbType = Global.System.Data.DbType.Int64
            param.SourceColumn = "IdMisuraEnumeratore"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_Precisione"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Precisione"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Precisione"
            param.DbType = Global.System.Data.DbType.Int16
            param.DbType = Global.System.Data.DbType.Int16
            param.SourceColumn = "Precisione"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_Mask"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "Mask"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Mask"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Mask"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IdDizionario"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IdDizionario"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_Classe"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "Classe"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_it"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "it"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_en"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "en"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_fr"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "fr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_fr"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "fr"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_pl"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "pl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_pl"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "pl"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_es"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "es"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_es"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "es"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_ru"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ru"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ru"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ru"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_vi"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "vi"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_vi"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "vi"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_IDDizionarioBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "IDDizionarioBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ClasseBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ClasseBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_itBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "itBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_enBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "enBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_frBreve"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "frBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_frBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "frBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_plBreve"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "plBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_plBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "plBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_esBreve"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "esBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_esBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "esBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_ruBreve"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "ruBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_ruBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "ruBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@IsNull_viBreve"
            param.DbType = Global.System.Data.DbType.Int32
            param.DbType = Global.System.Data.DbType.Int32
            param.SourceColumn = "viBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            param.SourceColumnNullMapping = True
            Me._adapter.UpdateCommand.Parameters.Add(param)
            param = New Global.System.Data.SQLite.SQLiteParameter()
            param.ParameterName = "@Original_viBreve"
            param.DbType = Global.System.Data.DbType.[String]
            param.SourceColumn = "viBreve"
            param.SourceVersion = Global.System.Data.DataRowVersion.Original
            Me._adapter.UpdateCommand.Parameters.Add(param)
        End Sub
    End Class
    
End Namespace
