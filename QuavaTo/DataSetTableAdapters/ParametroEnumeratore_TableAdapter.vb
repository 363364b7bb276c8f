Option Strict Off
Option Explicit On

Namespace DataSetTableAdapters

    ''' <summary>
    ''' Index 0 empties ParametroEnumeratore and index 1 inserts one row. DeleteAll and Insert1
    ''' reach them through these indexes, so the order of the CommandTexts array must stay fixed.
    ''' </summary>
    Public Class ParametroEnumeratore_TableAdapter
        Inherits SQLiteTableAdapter

        Protected Overrides Function CommandTexts() As String()
            Return New String() {
                DeleteAllSql("ParametroEnumeratore"),
                InsertSql("ParametroEnumeratore", "IdParametroEnumeratore", "Valore", "IdDizionario", "Classe", "it", "en", "fr", "pl", "es", "ru", "vi")}
        End Function

        Public Function DeleteAll() As Integer
            Return Me.Execute(0)
        End Function

        Public Function Insert1(ByVal IdParametroEnumeratore As Long, ByVal Valore As Long, ByVal IdDizionario As String, ByVal Classe As String, ByVal it As String, ByVal en As String,
                                ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String) As Integer
            ' Values bind by position to @IdParametroEnumeratore through @vi, in the column order
            ' that InsertSql lists. The call returns the row count from ExecuteNonQuery.
            Return Me.Execute(1, IdParametroEnumeratore, Valore, IdDizionario, Classe, it, en, fr, pl, es, ru, vi)
        End Function
    End Class
End Namespace
