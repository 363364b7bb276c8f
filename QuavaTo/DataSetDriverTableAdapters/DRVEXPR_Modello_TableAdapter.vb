Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_Modello table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_Modello_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' There is no WHERE clause, so each call loads every row of DRVEXPR_Modello into a new
        ''' table. The caller owns the result, and nothing is cached between calls.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_ModelloDataTable
            ' The adapter matches each selected column to the typed table's column of the same
            ' name. A selected name missing from the typed table is added as a new column by the
            ' adapter's default schema handling; it is not rejected.
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_ModelloDataTable(),
                "SELECT IdModello, CodiceModello, RevisioneDa, RevisioneA, IdFamiglia, NomeFamiglia, " & _
                "IdDizionario, PuntatoreEventi, ContatoriEventi, ComandoReboot, ValoreReboot, " & _
                "DownloadEventi, IndirizzoModbusParametro, Codice, FunzioneLettura, EventiMax, " & _
                "EventiLength, IRPort, IdComandoResetEventi, IndirizzoAbilitazioneAreaMemoriaModem, " & _
                "ValoreAbilitazioneAreaMemoriaModem, IndirizzoSelezioneAreaMemoriaModem, " & _
                "ValoreSelezioneAreaMemoriaModem, FwUpdateParametri, IdTabellaConfigurazione, it, en, fr, " & _
                "pl, es, ru, vi, IndirizzoMemoriaConfigurazione, PswEn, PswUser, PswAdv, CCPosPayload, " & _
                "FCPosPayload, CustomerCode, CodiceFamiglia, " & _
                "IdModelloMisuraParAuth FROM [main].[sqlite_default_schema].[DRVEXPR_Modello]")
        End Function
    End Class

End Namespace
