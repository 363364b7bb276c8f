Option Strict Off
Option Explicit On

Namespace DataSetTableAdapters

    ''' <summary>
    ''' Charts (Grafico) with the description of their device.
    ''' </summary>
    Public Class Grafico_CRUD_TableAdapter
        Inherits SQLiteTableAdapter

        ''' <summary>
        ''' Ends with a space so the WHERE and ORDER BY clauses appended below join onto the join
        ''' condition. The INNER JOIN leaves out any chart whose IdDispositivo has no Dispositivo
        ''' row.
        ''' </summary>
        Private Const SelectGrafico As String = "SELECT G.IdGrafico, G.IdDispositivo, G.Descrizione, D.Descrizione AS DescrizioneDispositivo FROM Grafico AS G INNER JOIN Dispositivo AS D ON G.IdDispositivo = D.IdDispositivo "

        Protected Overrides Function CommandTexts() As String()
            ' Positions 0 to 5 are the indexes that GetData through Delete1 pass to Fill or
            ' Execute, so reordering this array breaks those methods.
            Return New String() {
                SelectGrafico & "ORDER BY G.IdGrafico",
                SelectGrafico & "WHERE G.IdDispositivo = @IdDispositivo ORDER BY G.IdGrafico",
                SelectGrafico & "WHERE G.IdGrafico = @IdGrafico",
                InsertSql("Grafico", "IdDispositivo", "Descrizione"),
                "UPDATE [main].[sqlite_default_schema].[Grafico] SET [IdDispositivo] = @IdDispositivo, [Descrizione] = @Descrizione WHERE [IdGrafico] = @IdGrafico",
                "DELETE FROM [main].[sqlite_default_schema].[Grafico] WHERE [IdGrafico] = @IdGrafico"}
        End Function

        Public Function GetData() As DataSet.Grafico_CRUDDataTable
            Return Me.Fill(New DataSet.Grafico_CRUDDataTable(), 0)
        End Function

        Public Function GetDataByIdDispositivo(ByVal IdDispositivo As Long) As DataSet.Grafico_CRUDDataTable
            Return Me.Fill(New DataSet.Grafico_CRUDDataTable(), 1, IdDispositivo)
        End Function

        Public Function GetDataByIdGrafico(ByVal IdGrafico As Long) As DataSet.Grafico_CRUDDataTable
            ' Unlike the other two queries, this one has no ORDER BY and filters on IdGrafico
            ' alone.
            Return Me.Fill(New DataSet.Grafico_CRUDDataTable(), 2, IdGrafico)
        End Function

        Public Function Insert1(ByVal IdDispositivo As Long, ByVal Descrizione As String) As Integer
            ' IdGrafico is not among the inserted columns, so the caller does not supply it.
            Return Me.Execute(3, IdDispositivo, Descrizione)
        End Function

        Public Function Update1(ByVal IdDispositivo As Long, ByVal Descrizione As String, ByVal IdGrafico As Long) As Integer
            ' Values are passed in the order the parameters appear in the UPDATE: IdDispositivo
            ' and Descrizione for the SET, then IdGrafico for the WHERE.
            Return Me.Execute(4, IdDispositivo, Descrizione, IdGrafico)
        End Function

        Public Function Delete1(ByVal IdGrafico As Long) As Integer
            Return Me.Execute(5, IdGrafico)
        End Function
    End Class
End Namespace
