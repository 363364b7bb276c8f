Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_ParametroEnumeratore table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_ParametroEnumeratore_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Loads the whole DRVEXPR_ParametroEnumeratore table into a new typed table. An empty
        ''' database table gives an empty DataTable, not Nothing.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_ParametroEnumeratoreDataTable
            ' Columns are matched by name, so the order in this SELECT need not follow the typed
            ' table.
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_ParametroEnumeratoreDataTable(),
                "SELECT IdParametroEnumeratore, Valore, IdDizionario, Classe, it, en, fr, pl, es, ru, " & _
                "vi FROM [main].[sqlite_default_schema].[DRVEXPR_ParametroEnumeratore]")
        End Function
    End Class

End Namespace
