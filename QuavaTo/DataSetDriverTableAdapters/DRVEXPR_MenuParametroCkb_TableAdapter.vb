Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_MenuParametroCkb table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_MenuParametroCkb_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Each call passes DriverDatabase.Fill a new typed table, so the result carries no rows
        ''' from an earlier call.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_MenuParametroCkbDataTable
            ' Requests every row with IdMenuParametroCkb, the bit column and the seven text
            ' columns it through vi; row order is whatever the database returns, since there is no
            ' ORDER BY.
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_MenuParametroCkbDataTable(),
                "SELECT IdMenuParametroCkb, bit, it, en, fr, pl, es, ru, " & _
                "vi FROM [main].[sqlite_default_schema].[DRVEXPR_MenuParametroCkb]")
        End Function
    End Class

End Namespace
