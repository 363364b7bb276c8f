Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_MenuParametroSottomenu table of the driver database (QuavaToDriverConnectionString).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_MenuParametroSottomenu_TableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_MenuParametroSottomenuDataTable
            Dim dataTable As DataSetDriver.DRVEXPR_MenuParametroSottomenuDataTable = New DataSetDriver.DRVEXPR_MenuParametroSottomenuDataTable()
            Using connection As New Global.System.Data.SQLite.SQLiteConnection(Global.QuavaTo.MySettings.Default.QuavaToDriverConnectionString),
                  adapter As New Global.System.Data.SQLite.SQLiteDataAdapter("SELECT IdFamiglia, CodiceModello, IdModello, Codice, SottoCodice, it, en, fr, pl, es, ru, " & _
                    "vi, Id FROM [main].[sqlite_default_schema].[DRVEXPR_MenuParametroSottomenu]", connection)
                adapter.Fill(dataTable)
            End Using
            Return dataTable
        End Function
    End Class

End Namespace
