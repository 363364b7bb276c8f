Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_Misura table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_Misura_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Overridable, so a derived adapter can change the query; a new typed table is created on
        ''' every call and passed to DriverDatabase.Fill together with the statement below.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_MisuraDataTable
            ' The widest of these queries: model keys, indicator, harmonic, Modbus address,
            ' length, format, access, scale, precision and mask columns, then two sets of
            ' dictionary and text columns, the second carrying the Breve suffix. All rows are
            ' read, with no filter or sort, and every name must match a column of the typed table.
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_MisuraDataTable(),
                "SELECT IdModelloMisura, IdFamiglia, CodiceModello, IdModello, IdMenuMisura, " & _
                "IndicatoreDefault, IdMisura, UM, Log, Tipo, Indicatori, FSIndicatore, Scalabile, " & _
                "TipoArmonica, IndiceArmonica, FaseArmonica, IdIndirizzo, IdMisuraMin, IdMisuraMax, " & _
                "IdMisuraAvg, IndirizzoModbus, Lunghezza, Formato, Accesso, Scala, IdMisuraEnumeratore, " & _
                "Precisione, Mask, IdDizionario, Classe, it, en, fr, pl, es, ru, vi, IDDizionarioBreve, " & _
                "ClasseBreve, itBreve, enBreve, frBreve, plBreve, esBreve, ruBreve, " & _
                "viBreve FROM [main].[sqlite_default_schema].[DRVEXPR_Misura]")
        End Function
    End Class

End Namespace
