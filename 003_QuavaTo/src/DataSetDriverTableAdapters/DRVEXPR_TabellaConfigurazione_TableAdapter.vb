Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_TabellaConfigurazione table of the driver database (QuavaToDriverConnectionString).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_TabellaConfigurazione_TableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_TabellaConfigurazioneDataTable
            Dim dataTable As DataSetDriver.DRVEXPR_TabellaConfigurazioneDataTable = New DataSetDriver.DRVEXPR_TabellaConfigurazioneDataTable()
            Using connection As New Global.System.Data.SQLite.SQLiteConnection(Global.QuavaTo.MySettings.Default.QuavaToDriverConnectionString),
                  adapter As New Global.System.Data.SQLite.SQLiteDataAdapter("SELECT IdTabellaConfigurazione, IdConfigurazione, Len, " & _
                    "IndirizzoModbus FROM [main].[sqlite_default_schema].[DRVEXPR_TabellaConfigurazione]", connection)
                adapter.Fill(dataTable)
            End Using
            Return dataTable
        End Function
    End Class

End Namespace
