Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_Elenco table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_Elenco_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Overridable, so a subclass may swap the query; a fresh table is created for every call
        ''' rather than shared.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_ElencoDataTable
            ' Same column layout as the dictionary query plus Posizione; the query sorts nothing,
            ' so any ordering by Posizione is left to the caller.
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_ElencoDataTable(),
                "SELECT IdElenco, Classe, it, en, fr, pl, es, ru, vi, " & _
                "Posizione FROM [main].[sqlite_default_schema].[DRVEXPR_Elenco]")
        End Function
    End Class

End Namespace
