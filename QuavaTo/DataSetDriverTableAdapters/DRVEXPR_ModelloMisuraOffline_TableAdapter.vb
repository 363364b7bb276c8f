Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_ModelloMisuraOffline table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_ModelloMisuraOffline_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Builds an empty typed table and passes it, with the SELECT below, to
        ''' DriverDatabase.Fill. That call opens its own connection from
        ''' QuavaToDriverConnectionString, loads every row and disposes the connection.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_ModelloMisuraOfflineDataTable
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_ModelloMisuraOfflineDataTable(),
                "SELECT IdModello, IdMisura, IndiceMisura, " & _
                "Tipo FROM [main].[sqlite_default_schema].[DRVEXPR_ModelloMisuraOffline]")
        End Function
    End Class

End Namespace
