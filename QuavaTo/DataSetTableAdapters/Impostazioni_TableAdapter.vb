Option Strict Off
Option Explicit On

Namespace DataSetTableAdapters

    ''' <summary>
    ''' The program settings (Impostazioni); the rows are there beforehand and only their values change.
    ''' </summary>
    Public Class Impostazioni_TableAdapter
        Inherits SQLiteTableAdapter

        Protected Overrides Function CommandTexts() As String()
            ' The UPDATE sets both value columns at once, so a caller changing only one must pass
            ' the current value of the other, or that value is overwritten.
            Return New String() {
                "SELECT IdImpostazione, Descrizione, ValoreInt, ValoreString FROM Impostazioni ORDER BY IdImpostazione",
                "UPDATE [main].[sqlite_default_schema].[Impostazioni] SET [ValoreInt] = @ValoreInt, [ValoreString] = @ValoreString WHERE [IdImpostazione] = @IdImpostazione"}
        End Function

        Public Function GetData() As DataSet.ImpostazioniDataTable
            Return Me.Fill(New DataSet.ImpostazioniDataTable(), 0)
        End Function

        Public Function Update1(ByVal ValoreInt As Global.System.Nullable(Of Long), ByVal ValoreString As String, ByVal IdImpostazione As Long) As Integer
            ' An IdImpostazione with no row matches nothing in the WHERE, and no row is added,
            ' since an UPDATE never inserts.
            Return Me.Execute(1, ValoreInt, ValoreString, IdImpostazione)
        End Function
    End Class
End Namespace
