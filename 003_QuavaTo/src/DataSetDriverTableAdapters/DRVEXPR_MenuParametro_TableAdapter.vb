Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_MenuParametro table of the driver database (QuavaToDriverConnectionString).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_MenuParametro_TableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_MenuParametroDataTable
            Dim dataTable As DataSetDriver.DRVEXPR_MenuParametroDataTable = New DataSetDriver.DRVEXPR_MenuParametroDataTable()
            Using connection As New Global.System.Data.SQLite.SQLiteConnection(Global.QuavaTo.MySettings.Default.QuavaToDriverConnectionString),
                  adapter As New Global.System.Data.SQLite.SQLiteDataAdapter("SELECT IdFamiglia, CodiceModello, IdModello, Codice, it, en, fr, pl, es, ru, vi, Gruppo, " & _
                    "Id FROM [main].[sqlite_default_schema].[DRVEXPR_MenuParametro]", connection)
                adapter.Fill(dataTable)
            End Using
            Return dataTable
        End Function
    End Class

End Namespace
