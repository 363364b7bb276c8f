Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_EnumeratoreImmagine table of the driver database (QuavaToDriverConnectionString).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_EnumeratoreImmagine_TableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_EnumeratoreImmagineDataTable
            Dim dataTable As DataSetDriver.DRVEXPR_EnumeratoreImmagineDataTable = New DataSetDriver.DRVEXPR_EnumeratoreImmagineDataTable()
            Using connection As New Global.System.Data.SQLite.SQLiteConnection(Global.QuavaTo.MySettings.Default.QuavaToDriverConnectionString),
                  adapter As New Global.System.Data.SQLite.SQLiteDataAdapter("SELECT IdIndicatore, Value, ImageUrl, " & _
                    "DescrizioneCustom FROM [main].[sqlite_default_schema].[DRVEXPR_EnumeratoreImmagine]", connection)
                adapter.Fill(dataTable)
            End Using
            Return dataTable
        End Function
    End Class

End Namespace
