Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_Elenco table of the driver database (QuavaToDriverConnectionString).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_Elenco_TableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_ElencoDataTable
            Dim dataTable As DataSetDriver.DRVEXPR_ElencoDataTable = New DataSetDriver.DRVEXPR_ElencoDataTable()
            Using connection As New Global.System.Data.SQLite.SQLiteConnection(Global.QuavaTo.MySettings.Default.QuavaToDriverConnectionString),
                  adapter As New Global.System.Data.SQLite.SQLiteDataAdapter("SELECT IdElenco, Classe, it, en, fr, pl, es, ru, vi, " & _
                    "Posizione FROM [main].[sqlite_default_schema].[DRVEXPR_Elenco]", connection)
                adapter.Fill(dataTable)
            End Using
            Return dataTable
        End Function
    End Class

End Namespace
