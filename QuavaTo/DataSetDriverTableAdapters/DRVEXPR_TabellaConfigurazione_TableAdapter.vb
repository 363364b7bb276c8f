Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_TabellaConfigurazione table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_TabellaConfigurazione_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Loads all rows of DRVEXPR_TabellaConfigurazione into a new typed table on each call, so
        ''' calling again gives fresh data.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_TabellaConfigurazioneDataTable
            ' Only these four columns are read, and each is matched to the typed table by name.
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_TabellaConfigurazioneDataTable(),
                "SELECT IdTabellaConfigurazione, IdConfigurazione, Len, " & _
                "IndirizzoModbus FROM [main].[sqlite_default_schema].[DRVEXPR_TabellaConfigurazione]")
        End Function
    End Class

End Namespace
