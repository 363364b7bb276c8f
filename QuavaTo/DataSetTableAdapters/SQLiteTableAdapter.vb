Option Strict Off
Option Explicit On

Namespace DataSetTableAdapters

    ''' <summary>
    ''' Plumbing shared by the table adapters written by hand after the generated ones: one connection
    ''' on QuavaToConnectionString, the commands in the non-public CommandCollection (the driver import
    ''' binds them to its transaction by reflection) and one value per parameter, given in the order in
    ''' which the @names first appear in the SQL. Nothing is written as NULL.
    ''' </summary>
    Public MustInherit Class SQLiteTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Created lazily by the Connection getter and shared by every command this adapter builds.
        ''' </summary>
        Private _connection As Global.System.Data.SQLite.SQLiteConnection

        Private _commandCollection() As Global.System.Data.SQLite.SQLiteCommand

        ''' <summary>
        ''' Setting a connection also moves every command that is already built onto it, and
        ''' commands built later take it through NewCommand. Swapping the connection before or after
        ''' the first call therefore gives the same result.
        ''' </summary>
        Friend Property Connection() As Global.System.Data.SQLite.SQLiteConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me._connection = New Global.System.Data.SQLite.SQLiteConnection(Global.QuavaTo.MySettings.Default.QuavaToConnectionString)
                End If
                Return Me._connection
            End Get
            Set(value As Global.System.Data.SQLite.SQLiteConnection)
                Me._connection = value
                If (Me._commandCollection IsNot Nothing) Then
                    For Each command As Global.System.Data.SQLite.SQLiteCommand In Me._commandCollection
                        command.Connection = value
                    Next
                End If
            End Set
        End Property

        ''' <summary>
        ''' Entry i is CommandTexts()(i) turned into a command, built once on first access. Fill,
        ''' Execute and Scalar choose a command by this index.
        ''' </summary>
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SQLite.SQLiteCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me._commandCollection = Array.ConvertAll(Me.CommandTexts(), AddressOf Me.NewCommand)
                End If
                Return Me._commandCollection
            End Get
        End Property

        ''' <summary>The SQL of the commands, by index.</summary>
        Protected MustOverride Function CommandTexts() As String()

        Private Function NewCommand(sql As String) As Global.System.Data.SQLite.SQLiteCommand
            Dim command As New Global.System.Data.SQLite.SQLiteCommand(sql, Me.Connection)
            ' Each distinct @name gets one untyped parameter, in order of first appearance. For
            ' "SET [a] = @a WHERE [b] = @a" only one @a is added, so a repeated name takes a
            ' single positional value.
            For Each name As String In Global.System.Text.RegularExpressions.Regex.Matches(sql, "@\w+").Cast(Of Global.System.Text.RegularExpressions.Match).Select(Function(m) m.Value).Distinct
                command.Parameters.Add(New Global.System.Data.SQLite.SQLiteParameter(name))
            Next
            Return command
        End Function

        Protected Shared Function InsertSql(table As String, ParamArray columns() As String) As String
            ' Example: InsertSql("T", "a", "b") gives "INSERT INTO
            ' [main].[sqlite_default_schema].[T] ([a], [b]) VALUES (@a, @b)". Column names need to
            ' be word characters so that NewCommand's @\w+ pattern matches each parameter whole.
            Return String.Format("INSERT INTO [main].[sqlite_default_schema].[{0}] ([{1}]) VALUES (@{2})", table, String.Join("], [", columns), String.Join(", @", columns))
        End Function

        Protected Shared Function DeleteAllSql(table As String) As String
            Return String.Format("DELETE FROM [main].[sqlite_default_schema].[{0}]", table)
        End Function

        ''' <summary>
        ''' Fills the given table from the selected command and returns that same instance, so
        ''' callers can create and fill the table in one expression.
        ''' </summary>
        Protected Function Fill(Of T As Global.System.Data.DataTable)(table As T, index As Integer, ParamArray values() As Object) As T
            Me.Run(index, values, Function(command)
                                      Using adapter As New Global.System.Data.SQLite.SQLiteDataAdapter(command)
                                          Return adapter.Fill(table)
                                      End Using
                                  End Function)
            Return table
        End Function

        Protected Function Execute(index As Integer, ParamArray values() As Object) As Integer
            Return CInt(Me.Run(index, values, Function(command) command.ExecuteNonQuery()))
        End Function

        Protected Function Scalar(index As Integer, ParamArray values() As Object) As Object
            Dim value As Object = Me.Run(index, values, Function(command) command.ExecuteScalar())
            ' A NULL result comes back as DBNull and is turned into Nothing here. ExecuteScalar
            ' also yields Nothing when no row is returned, so callers see both cases the same way.
            Return If(TypeOf value Is DBNull, Nothing, value)
        End Function

        Private Function Run(index As Integer, values() As Object, action As Func(Of Global.System.Data.SQLite.SQLiteCommand, Object)) As Object
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(index)
            ' values(i) goes to the i-th parameter in first-appearance order, and a Nothing value
            ' is sent as DBNull.Value.
            For i As Integer = 0 To values.Length - 1
                command.Parameters(i).Value = If(values(i), DBNull.Value)
            Next
            ' Opens the connection only if it was closed, and the Finally block closes only in
            ' that case. A caller that opened the connection, for example for a transaction, keeps
            ' it open across calls, and an exception still leaves a closed connection closed.
            Dim wasClosed As Boolean = (command.Connection.State = Global.System.Data.ConnectionState.Closed)
            If wasClosed Then command.Connection.Open()
            Try
                Return action(command)
            Finally
                If wasClosed Then command.Connection.Close()
            End Try
        End Function
    End Class
End Namespace
