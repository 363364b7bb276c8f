Option Strict Off
Option Explicit On

Namespace DataSetTableAdapters

    ''' <summary>
    ''' The program's single user (Utente): GetDataByFirst reads it, Update1 rewrites it (0 rows while
    ''' there is none yet, then Insert1 adds it).
    ''' </summary>
    Public Class Utente_CRUD_TableAdapter
        Inherits SQLiteTableAdapter

        ''' <summary>
        ''' Index 0 reads, index 1 updates and index 2 inserts, matching GetDataByFirst, Update1 and
        ''' Insert1 below.
        ''' </summary>
        Protected Overrides Function CommandTexts() As String()
            ' The UPDATE has no WHERE clause, so it overwrites every row of Utente with the same
            ' four values. LIMIT 1 in the SELECT reads at most one row.
            Return New String() {
                "SELECT Username, Password, Email, Cultura FROM Utente LIMIT 1",
                "UPDATE [main].[sqlite_default_schema].[Utente] SET [Username] = @Username, [Password] = @Password, [Email] = @Email, [Cultura] = @Cultura",
                InsertSql("Utente", "Username", "Password", "Email", "Cultura")}
        End Function

        ''' <summary>
        ''' Fills a new table from command 0. When Utente is empty, the returned table has no rows.
        ''' </summary>
        Public Function GetDataByFirst() As DataSet.Utente_CRUDDataTable
            Return Me.Fill(New DataSet.Utente_CRUDDataTable(), 0)
        End Function

        Public Function Update1(ByVal Username As String, ByVal Password As String, ByVal Email As String, ByVal Cultura As String) As Integer
            ' Values bind by position to @Username, @Password, @Email and @Cultura. The return
            ' value is the count of rows overwritten.
            Return Me.Execute(1, Username, Password, Email, Cultura)
        End Function

        Public Function Insert1(ByVal Username As String, ByVal Password As String, ByVal Email As String, ByVal Cultura As String) As Integer
            ' Adds a row without checking for an existing one. After this, the unfiltered UPDATE
            ' rewrites every row that is present.
            Return Me.Execute(2, Username, Password, Email, Cultura)
        End Function
    End Class
End Namespace
