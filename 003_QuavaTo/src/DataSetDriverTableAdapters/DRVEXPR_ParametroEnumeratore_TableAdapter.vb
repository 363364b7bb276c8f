Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_ParametroEnumeratore table of the driver database (QuavaToDriverConnectionString).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_ParametroEnumeratore_TableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_ParametroEnumeratoreDataTable
            Dim dataTable As DataSetDriver.DRVEXPR_ParametroEnumeratoreDataTable = New DataSetDriver.DRVEXPR_ParametroEnumeratoreDataTable()
            Using connection As New Global.System.Data.SQLite.SQLiteConnection(Global.QuavaTo.MySettings.Default.QuavaToDriverConnectionString),
                  adapter As New Global.System.Data.SQLite.SQLiteDataAdapter("SELECT IdParametroEnumeratore, Valore, IdDizionario, Classe, it, en, fr, pl, es, ru, " & _
                    "vi FROM [main].[sqlite_default_schema].[DRVEXPR_ParametroEnumeratore]", connection)
                adapter.Fill(dataTable)
            End Using
            Return dataTable
        End Function
    End Class

End Namespace
