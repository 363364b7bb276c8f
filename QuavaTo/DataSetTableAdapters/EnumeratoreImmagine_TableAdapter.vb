Option Strict Off
Option Explicit On

Namespace DataSetTableAdapters

    ''' <summary>
    ''' Writes rows of EnumeratoreImmagine: it can clear the whole table and add rows one at a time.
    ''' </summary>
    Public Class EnumeratoreImmagine_TableAdapter
        Inherits SQLiteTableAdapter

        ''' <summary>
        ''' The index each method passes to Execute is a position in this array, so the two must
        ''' stay in step.
        ''' </summary>
        Protected Overrides Function CommandTexts() As String()
            Return New String() {
                DeleteAllSql("EnumeratoreImmagine"),
                InsertSql("EnumeratoreImmagine", "IdIndicatore", "Value", "ImageUrl", "DescrizioneCustom")}
        End Function

        Public Function DeleteAll() As Integer
            Return Me.Execute(0)
        End Function

        Public Function Insert(ByVal IdIndicatore As Long, ByVal Value As Long, ByVal ImageUrl As String, ByVal DescrizioneCustom As String) As Integer
            Return Me.Execute(1, IdIndicatore, Value, ImageUrl, DescrizioneCustom)
        End Function
    End Class
End Namespace
