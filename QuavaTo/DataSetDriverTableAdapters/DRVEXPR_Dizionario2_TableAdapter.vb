Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_Dizionario2 table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_Dizionario2_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Each call builds an empty typed table and returns what DriverDatabase.Fill gives back
        ''' for it and the query below.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_Dizionario2DataTable
            ' Reads every row, unordered, with IdDizionario, Classe and the seven text columns it
            ' through vi; the list must keep matching the typed table's columns.
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_Dizionario2DataTable(),
                "SELECT IdDizionario, Classe, it, en, fr, pl, es, ru, " & _
                "vi FROM [main].[sqlite_default_schema].[DRVEXPR_Dizionario2]")
        End Function
    End Class

End Namespace
