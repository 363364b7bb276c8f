Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_MenuMisura table of the driver database (QuavaToDriverConnectionString).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_MenuMisura_TableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_MenuMisuraDataTable
            Dim dataTable As DataSetDriver.DRVEXPR_MenuMisuraDataTable = New DataSetDriver.DRVEXPR_MenuMisuraDataTable()
            Using connection As New Global.System.Data.SQLite.SQLiteConnection(Global.QuavaTo.MySettings.Default.QuavaToDriverConnectionString),
                  adapter As New Global.System.Data.SQLite.SQLiteDataAdapter("SELECT IdMenuMisura, it, en, fr, pl, es, ru, vi, " & _
                    "Psw FROM [main].[sqlite_default_schema].[DRVEXPR_MenuMisura]", connection)
                adapter.Fill(dataTable)
            End Using
            Return dataTable
        End Function
    End Class

End Namespace
