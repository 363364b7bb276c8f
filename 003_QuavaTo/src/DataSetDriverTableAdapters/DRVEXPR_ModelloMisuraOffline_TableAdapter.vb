Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_ModelloMisuraOffline table of the driver database (QuavaToDriverConnectionString).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_ModelloMisuraOffline_TableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_ModelloMisuraOfflineDataTable
            Dim dataTable As DataSetDriver.DRVEXPR_ModelloMisuraOfflineDataTable = New DataSetDriver.DRVEXPR_ModelloMisuraOfflineDataTable()
            Using connection As New Global.System.Data.SQLite.SQLiteConnection(Global.QuavaTo.MySettings.Default.QuavaToDriverConnectionString),
                  adapter As New Global.System.Data.SQLite.SQLiteDataAdapter("SELECT IdModello, IdMisura, IndiceMisura, " & _
                    "Tipo FROM [main].[sqlite_default_schema].[DRVEXPR_ModelloMisuraOffline]", connection)
                adapter.Fill(dataTable)
            End Using
            Return dataTable
        End Function
    End Class

End Namespace
