Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_Comando table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_Comando_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Overridable, so a derived adapter can supply its own query; each call passes
        ''' DriverDatabase.Fill a newly created typed table instead of reusing one across calls.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_ComandoDataTable
            ' No WHERE or ORDER BY, so every row is requested in whatever order the database
            ' yields; columns are named one by one, so a new table column stays unread until added
            ' here.
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_ComandoDataTable(),
                "SELECT IdModelloComando, IdFamiglia, CodiceModello, IdModello, IdComando, " & _
                "IdIndirizzoComando, IndirizzoModbus, Valore, IdDizionario, Classe, it, en, fr, pl, es, " & _
                "ru, vi, Psw FROM [main].[sqlite_default_schema].[DRVEXPR_Comando]")
        End Function
    End Class

End Namespace
