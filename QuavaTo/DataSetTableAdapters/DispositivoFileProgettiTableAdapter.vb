Option Strict Off
Option Explicit On

Namespace DataSetTableAdapters

    ''' <summary>
    ''' The project file chosen for each project item of a device (DispositivoFileProgetti).
    ''' </summary>
    Public Class DispositivoFileProgettiTableAdapter
        Inherits SQLiteTableAdapter

        ''' <summary>
        ''' Each text's position in this array is the index that the methods below pass to Fill or
        ''' Execute. Reordering or inserting entries shifts every call.
        ''' </summary>
        Protected Overrides Function CommandTexts() As String()
            Return New String() {
                "SELECT IdDispositivo, IdItemProgetto, NomeFile FROM DispositivoFileProgetti WHERE IdDispositivo = @IdDispositivo ORDER BY IdItemProgetto",
                "SELECT IdDispositivo, IdItemProgetto, NomeFile FROM DispositivoFileProgetti WHERE IdDispositivo = @IdDispositivo AND IdItemProgetto = @IdItemProgetto",
                InsertSql("DispositivoFileProgetti", "IdDispositivo", "IdItemProgetto", "NomeFile"),
                "UPDATE [main].[sqlite_default_schema].[DispositivoFileProgetti] SET [NomeFile] = @NomeFile WHERE [IdDispositivo] = @IdDispositivo AND [IdItemProgetto] = @IdItemProgetto",
                "DELETE FROM [main].[sqlite_default_schema].[DispositivoFileProgetti] WHERE [IdDispositivo] = @IdDispositivo"}
        End Function

        ''' <summary>
        ''' Index 0 returns every file choice of one device, ordered by IdItemProgetto.
        ''' </summary>
        Public Function GetDataByIdDispositivo(ByVal IdDispositivo As Long) As DataSet.DispositivoFileProgettiDataTable
            Return Me.Fill(New DataSet.DispositivoFileProgettiDataTable(), 0, IdDispositivo)
        End Function

        Public Function GetDataByIdDispositivoIdItemPrj(ByVal IdDispositivo As Long, ByVal IdItemProgetto As Long) As DataSet.DispositivoFileProgettiDataTable
            Return Me.Fill(New DataSet.DispositivoFileProgettiDataTable(), 1, IdDispositivo, IdItemProgetto)
        End Function

        Public Function InsertQuery(ByVal IdDispositivo As Long, ByVal IdItemProgetto As Long, ByVal NomeFile As String) As Integer
            Return Me.Execute(2, IdDispositivo, IdItemProgetto, NomeFile)
        End Function

        ''' <summary>
        ''' NomeFile comes first because it is the first parameter in text 3, in the SET clause. The
        ''' two keys of the WHERE follow it.
        ''' </summary>
        Public Function UpdateQuery(ByVal NomeFile As String, ByVal IdDispositivo As Long, ByVal IdItemProgetto As Long) As Integer
            Return Me.Execute(3, NomeFile, IdDispositivo, IdItemProgetto)
        End Function

        ''' <summary>
        ''' Text 4 removes all file choices of the device in one statement, whatever their
        ''' IdItemProgetto.
        ''' </summary>
        Public Function DeleteByIdDispositivo(ByVal IdDispositivo As Long) As Integer
            Return Me.Execute(4, IdDispositivo)
        End Function
    End Class
End Namespace
