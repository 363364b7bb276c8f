Option Strict Off
Option Explicit On

Namespace DataSetTableAdapters

    ''' <summary>
    ''' The measures of a chart (GraficoMisura). GetData runs SelectCommand, whose text the callers
    ''' replace to pick the description column of their culture.
    ''' </summary>
    Public Class GraficoMisura_CRUD_TableAdapter
        Inherits SQLiteTableAdapter

        Protected Overrides Function CommandTexts() As String()
            ' The alias MisuraDescrizione keeps the column name fixed when M.en is swapped for
            ' another language column. GROUP BY merges rows that agree on all grouped columns. The
            ' query has no WHERE, so it returns the measures of every chart.
            Return New String() {
                "SELECT GM.IdGrafico, GM.IdMisura, GM.Min, GM.Max, GM.Colore, GM.Zorder, M.en AS MisuraDescrizione, M.UM FROM GraficoMisura AS GM INNER JOIN Misura AS M ON GM.IdMisura = M.IdMisura " &
                    "GROUP BY GM.IdGrafico, GM.IdMisura, GM.Min, GM.Max, GM.Colore, GM.Zorder, M.en",
                "DELETE FROM [main].[sqlite_default_schema].[GraficoMisura] WHERE [IdGrafico] = @IdGrafico",
                "DELETE FROM [main].[sqlite_default_schema].[GraficoMisura] WHERE [IdGrafico] = @IdGrafico AND [IdMisura] = @IdMisura",
                InsertSql("GraficoMisura", "IdGrafico", "IdMisura", "Min", "Max", "Zorder", "Colore")}
        End Function

        Public ReadOnly Property SelectCommand() As Global.System.Data.SQLite.SQLiteCommand
            Get
                ' Exposes command 0 itself, so a text change made here is what the next GetData
                ' runs.
                Return Me.CommandCollection(0)
            End Get
        End Property

        Public Function GetData() As DataSet.GraficoMisura_CRUDDataTable
            Return Me.Fill(New DataSet.GraficoMisura_CRUDDataTable(), 0)
        End Function

        Public Function Delete1(ByVal IdGrafico As Long) As Integer
            ' Removes every measure of the chart, while Delete2 matches the pair and removes only
            ' one.
            Return Me.Execute(1, IdGrafico)
        End Function

        Public Function Delete2(ByVal IdGrafico As Long, ByVal IdMisura As Long) As Integer
            Return Me.Execute(2, IdGrafico, IdMisura)
        End Function

        Public Function Insert1(ByVal IdGrafico As Long, ByVal IdMisura As Long, ByVal Min As Global.System.Nullable(Of Long), ByVal Max As Global.System.Nullable(Of Long), ByVal Zorder As Global.System.Nullable(Of Long), ByVal Colore As String) As Integer
            ' Arguments follow the InsertSql column list, where Zorder comes before Colore, unlike
            ' the SELECT. Min, Max and Zorder may be Nothing.
            Return Me.Execute(3, IdGrafico, IdMisura, Min, Max, Zorder, Colore)
        End Function
    End Class
End Namespace
