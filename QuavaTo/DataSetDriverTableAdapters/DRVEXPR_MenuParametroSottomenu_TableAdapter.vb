Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_MenuParametroSottomenu table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_MenuParametroSottomenu_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Overridable, so a derived adapter can replace the query; a new typed table is created on
        ''' every call and given to DriverDatabase.Fill.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_MenuParametroSottomenuDataTable
            ' Adds SottoCodice to the keys of the parameter menu query and puts Id last; every row
            ' is read, neither filtered by IdFamiglia or IdModello nor sorted.
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_MenuParametroSottomenuDataTable(),
                "SELECT IdFamiglia, CodiceModello, IdModello, Codice, SottoCodice, it, en, fr, pl, es, ru, " & _
                "vi, Id FROM [main].[sqlite_default_schema].[DRVEXPR_MenuParametroSottomenu]")
        End Function
    End Class

End Namespace
