Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_Comando table of the driver database (QuavaToDriverConnectionString).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_Comando_TableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_ComandoDataTable
            Dim dataTable As DataSetDriver.DRVEXPR_ComandoDataTable = New DataSetDriver.DRVEXPR_ComandoDataTable()
            Using connection As New Global.System.Data.SQLite.SQLiteConnection(Global.QuavaTo.MySettings.Default.QuavaToDriverConnectionString),
                  adapter As New Global.System.Data.SQLite.SQLiteDataAdapter("SELECT IdModelloComando, IdFamiglia, CodiceModello, IdModello, IdComando, " & _
                    "IdIndirizzoComando, IndirizzoModbus, Valore, IdDizionario, Classe, it, en, fr, pl, es, " & _
                    "ru, vi, Psw FROM [main].[sqlite_default_schema].[DRVEXPR_Comando]", connection)
                adapter.Fill(dataTable)
            End Using
            Return dataTable
        End Function
    End Class

End Namespace
