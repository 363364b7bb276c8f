Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_Dizionario2 table of the driver database (QuavaToDriverConnectionString).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_Dizionario2_TableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_Dizionario2DataTable
            Dim dataTable As DataSetDriver.DRVEXPR_Dizionario2DataTable = New DataSetDriver.DRVEXPR_Dizionario2DataTable()
            Using connection As New Global.System.Data.SQLite.SQLiteConnection(Global.QuavaTo.MySettings.Default.QuavaToDriverConnectionString),
                  adapter As New Global.System.Data.SQLite.SQLiteDataAdapter("SELECT IdDizionario, Classe, it, en, fr, pl, es, ru, " & _
                    "vi FROM [main].[sqlite_default_schema].[DRVEXPR_Dizionario2]", connection)
                adapter.Fill(dataTable)
            End Using
            Return dataTable
        End Function
    End Class

End Namespace
