Imports System.Configuration
Imports System.Data.SQLite

''' <summary>
''' Copies of the shipped databases (SWX.sqlite, and device.db that the build puts in
''' Repository\Download) for one test class. Under Mono MySettings takes its connection strings from
''' its defaults, not from the .config, so Use sets both through the settings indexer; MySettings is
''' Friend, so it is reached through its public base class. The classes that use a copy share the
''' "Database" collection: the settings are one object, so they run one after the other.
''' </summary>
Public Class ShippedDatabase
    Implements IDisposable

    Public ReadOnly MainPath As String = copy("SWX.sqlite")
    Public ReadOnly DriverPath As String = copy(Path.Combine("Repository", "Download", "device.db"))

    Private Shared Function copy(shipped As String) As String
        Dim target As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & Path.GetExtension(shipped))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, shipped), target)
        Return target
    End Function

    Public Sub Use()
        Dim settings As ApplicationSettingsBase = CType(GetType(QuavaTo.Model).Assembly.GetType("QuavaTo.MySettings").GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
        settings("QuavaToConnectionString") = String.Format("data source=""{0}""", MainPath)
        settings("QuavaToDriverConnectionString") = String.Format("data source=""{0}""", DriverPath)
    End Sub

    ''' <summary>Runs SQL of the test's own on a copy (rows a test needs).</summary>
    Public Shared Sub Exec(dbPath As String, ParamArray sql() As String)
        Using cn As New SQLiteConnection(String.Format("data source=""{0}""", dbPath))
            cn.Open()
            For Each s As String In sql
                Using cmd As New SQLiteCommand(s, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(MainPath)
        File.Delete(DriverPath)
    End Sub
End Class
