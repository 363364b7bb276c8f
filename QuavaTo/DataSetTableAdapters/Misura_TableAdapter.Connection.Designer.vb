Option Strict Off
Option Explicit On

Namespace DataSetTableAdapters

    Partial Public Class Misura_TableAdapter

        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SQLite.SQLiteConnection()
            Me._connection.ConnectionString = Global.QuavaTo.MySettings.Default.QuavaToConnectionString
        End Sub

        Public Overloads Overridable Function DeleteAll() As Integer
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(1)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open) <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Try
                Return command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
        End Function
    End Class
End Namespace
