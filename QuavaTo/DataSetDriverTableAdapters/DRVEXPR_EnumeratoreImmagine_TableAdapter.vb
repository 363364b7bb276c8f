Namespace DataSetDriverTableAdapters

    '''<summary>
    '''Reads the DRVEXPR_EnumeratoreImmagine table of the driver database.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DRVEXPR_EnumeratoreImmagine_TableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Returns the result of DriverDatabase.Fill for a new typed table and a fixed query, with
        ''' nothing cached between calls.
        ''' </summary>
        Public Overloads Overridable Function GetData() As DataSetDriver.DRVEXPR_EnumeratoreImmagineDataTable
            ' Unlike its sibling queries this one has no per-language text columns: it reads
            ' IdIndicatore, Value, ImageUrl and DescrizioneCustom for every row, unordered and
            ' unfiltered.
            Return DriverDatabase.Fill(New DataSetDriver.DRVEXPR_EnumeratoreImmagineDataTable(),
                "SELECT IdIndicatore, Value, ImageUrl, " & _
                "DescrizioneCustom FROM [main].[sqlite_default_schema].[DRVEXPR_EnumeratoreImmagine]")
        End Function
    End Class

End Namespace
