Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_MenuParametro table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_MenuParametro_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Builds a fresh typed table per call and returns what DriverDatabase.Fill yields for it
        ''' with the query below.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_MenuParametroDataTable
            ' Reads all rows with the family and model keys, Codice, the seven text columns,
            ' Gruppo and Id; nothing is filtered by model or ordered by Gruppo here.
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_MenuParametroDataTable(),
                "SELECT IdFamiglia, CodiceModello, IdModello, Codice, it, en, fr, pl, es, ru, vi, Gruppo, " & _
                "Id FROM [main].[sqlite_default_schema].[DRVEXPR_MenuParametro]")
        End Function
    End Class

End Namespace
