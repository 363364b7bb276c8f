Option Strict Off
Option Explicit On

Namespace DataSetTableAdapters

    ''' <summary>
    ''' Reads the rows of MenuParametro for one code, with a text column per language, and can clear
    ''' the table and insert rows.
    ''' </summary>
    Public Class MenuParametro_TableAdapter
        Inherits SQLiteTableAdapter

        Protected Overrides Function CommandTexts() As String()
            ' The SELECT lists Id last but the INSERT lists it first. Insert1 follows the INSERT
            ' order, so the INSERT list and the Insert1 arguments must change together.
            Return New String() {
                "SELECT IdFamiglia, CodiceModello, IdModello, Codice, it, en, fr, pl, es, ru, vi, Gruppo, Id FROM MenuParametro WHERE Codice = @Codice",
                DeleteAllSql("MenuParametro"),
                InsertSql("MenuParametro", "Id", "IdFamiglia", "CodiceModello", "IdModello", "Codice", "it", "en", "fr", "pl", "es", "ru", "vi", "Gruppo")}
        End Function

        Public Function GetDataByCodice(ByVal Codice As String) As DataSet.MenuParametroDataTable
            ' Matches Codice exactly, so every row sharing that code comes back in one table.
            Return Me.Fill(New DataSet.MenuParametroDataTable(), 0, Codice)
        End Function

        Public Function DeleteAll() As Integer
            Return Me.Execute(1)
        End Function

        ''' <summary>
        ''' Id is a String here, while IdFamiglia, IdModello and Gruppo are nullable Long.
        ''' </summary>
        Public Function Insert1(ByVal Id As String, ByVal IdFamiglia As Global.System.Nullable(Of Long), ByVal CodiceModello As String, ByVal IdModello As Global.System.Nullable(Of Long), ByVal Codice As String,
                                ByVal it As String, ByVal en As String, ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String, ByVal Gruppo As Global.System.Nullable(Of Long)) As Integer
            Return Me.Execute(2, Id, IdFamiglia, CodiceModello, IdModello, Codice, it, en, fr, pl, es, ru, vi, Gruppo)
        End Function
    End Class
End Namespace
