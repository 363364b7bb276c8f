Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_MenuParametroCkb table of the driver database (QuavaToDriverConnectionString).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_MenuParametroCkb_TableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_MenuParametroCkbDataTable
            Dim dataTable As DataSetDriver.DRVEXPR_MenuParametroCkbDataTable = New DataSetDriver.DRVEXPR_MenuParametroCkbDataTable()
            Using connection As New Global.System.Data.SQLite.SQLiteConnection(Global.QuavaTo.MySettings.Default.QuavaToDriverConnectionString),
                  adapter As New Global.System.Data.SQLite.SQLiteDataAdapter("SELECT IdMenuParametroCkb, bit, it, en, fr, pl, es, ru, " & _
                    "vi FROM [main].[sqlite_default_schema].[DRVEXPR_MenuParametroCkb]", connection)
                adapter.Fill(dataTable)
            End Using
            Return dataTable
        End Function
    End Class

End Namespace
