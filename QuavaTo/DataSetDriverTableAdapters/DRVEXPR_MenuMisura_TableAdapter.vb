Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_MenuMisura table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_MenuMisura_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Overridable; each call starts from a newly created typed table handed to
        ''' DriverDatabase.Fill.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_MenuMisuraDataTable
            ' Reads all rows with IdMenuMisura, the seven text columns it through vi, and Psw; no
            ' filter or sort is applied, and the names listed must match the typed table.
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_MenuMisuraDataTable(),
                "SELECT IdMenuMisura, it, en, fr, pl, es, ru, vi, " & _
                "Psw FROM [main].[sqlite_default_schema].[DRVEXPR_MenuMisura]")
        End Function
    End Class

End Namespace
