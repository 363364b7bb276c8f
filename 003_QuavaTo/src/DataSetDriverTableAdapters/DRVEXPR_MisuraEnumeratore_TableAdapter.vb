Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_MisuraEnumeratore table of the driver database (QuavaToDriverConnectionString).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_MisuraEnumeratore_TableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_MisuraEnumeratoreDataTable
            Dim dataTable As DataSetDriver.DRVEXPR_MisuraEnumeratoreDataTable = New DataSetDriver.DRVEXPR_MisuraEnumeratoreDataTable()
            Using connection As New Global.System.Data.SQLite.SQLiteConnection(Global.QuavaTo.MySettings.Default.QuavaToDriverConnectionString),
                  adapter As New Global.System.Data.SQLite.SQLiteDataAdapter("SELECT IdMisuraEnumeratore, Valore, IdDizionario, Classe, it, en, fr, pl, es, ru, " & _
                    "vi FROM [main].[sqlite_default_schema].[DRVEXPR_MisuraEnumeratore]", connection)
                adapter.Fill(dataTable)
            End Using
            Return dataTable
        End Function
    End Class

End Namespace
