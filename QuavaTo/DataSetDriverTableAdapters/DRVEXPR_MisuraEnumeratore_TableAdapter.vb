Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_MisuraEnumeratore table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_MisuraEnumeratore_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Overridable; each call hands DriverDatabase.Fill a newly created typed table instead of
        ''' reusing one.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_MisuraEnumeratoreDataTable
            ' Every row is requested, unsorted, with IdMisuraEnumeratore, Valore, IdDizionario,
            ' Classe and the seven text columns; the fixed list means a new column is not read
            ' until named here.
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_MisuraEnumeratoreDataTable(),
                "SELECT IdMisuraEnumeratore, Valore, IdDizionario, Classe, it, en, fr, pl, es, ru, " & _
                "vi FROM [main].[sqlite_default_schema].[DRVEXPR_MisuraEnumeratore]")
        End Function
    End Class

End Namespace
