Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_PaginaIndicatore table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_PaginaIndicatore_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Each call opens and disposes a separate connection inside DriverDatabase.Fill. It
        ''' returns a new, independent table holding all rows of DRVEXPR_PaginaIndicatore.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_PaginaIndicatoreDataTable
            ' [Z-order] is bracketed because of the hyphen: unquoted, SQLite would read Z - order
            ' as a subtraction of two columns. Any other column name with such a character needs
            ' the same brackets.
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_PaginaIndicatoreDataTable(),
                "SELECT Id, IdScenario, NomeFamiglia, CodiceModello, IdModello, it, en, fr, pl, es, ru, " & _
                "vi, DescrizionePagina, TipoIndicatore, IdPagina, IdMisura, IdDispositivo, X, Y, " & _
                "MostraUDM, MostraDescrizione, MostraHiLow, CustomDescrizione, CustomMax, CustomMin, " & _
                "Comando, Parametro, CustomUM, ColoreBackground, UrlImmagine, Larghezza, Altezza, " & _
                "ColoreForeground, DimensioneFont, SpessoreBordo, CustomValoreNominale, [Z-order], IdLog, " & _
                "IdCampoCalcolato, IdGrafico, GraficoIntervallo, TipoArmoniche, Dimensione, Trasparenza, " & _
                "Url, Latitudine, Longitudine, Zoom, IsDelta, IdFont, GraficoUM, " & _
                "Passo FROM [main].[sqlite_default_schema].[DRVEXPR_PaginaIndicatore]")
        End Function
    End Class

End Namespace
