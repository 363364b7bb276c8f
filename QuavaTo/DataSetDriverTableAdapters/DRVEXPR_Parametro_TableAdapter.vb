Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_Parametro table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_Parametro_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Reads every row of DRVEXPR_Parametro with no filter. DriverDatabase.Fill opens and
        ''' disposes the connection within the call, so no connection stays open afterwards.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_ParametroDataTable
            ' Each listed name must exist in the database table, or the statement fails when it
            ' runs and Fill throws before any row is returned.
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_ParametroDataTable(),
                "SELECT IdModelloParametro, IdFamiglia, CodiceModello, IdModello, IdMenuParametro, " & _
                "IdMenuParametroCkb, IdParametro, UM, Tipo, IdIndirizzoParametro, CodiceParametro, " & _
                "IndirizzoModbus, Lunghezza, Formato, IdParametroEnumeratore, Scala, ValoreMin, ValoreMax, " & _
                "ValoreDefault, LivelloAccesso, Indirizzo, FunzioneScrittura, Mask, IdDizionario, Classe, " & _
                "it, en, fr, pl, es, ru, vi, Psw FROM [main].[sqlite_default_schema].[DRVEXPR_Parametro]")
        End Function
    End Class

End Namespace
