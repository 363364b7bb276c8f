Namespace DataSetDriverTableAdapters

    '''<summary>
    '''The driver database (device.db, QuavaToDriverConnectionString) that the DRVEXPR_*_TableAdapter read.
    '''</summary>
    Friend Module DriverDatabase

        '''<summary>
        '''Fills table with the rows that sql selects from the driver database and returns it.
        '''</summary>
        Friend Function Fill(Of T As Global.System.Data.DataTable)(ByVal table As T, ByVal sql As String) As T
            Using connection As New Global.System.Data.SQLite.SQLiteConnection(Global.QuavaTo.MySettings.Default.QuavaToDriverConnectionString),
                  adapter As New Global.System.Data.SQLite.SQLiteDataAdapter(sql, connection)
                adapter.Fill(table)
            End Using
            Return table
        End Function

    End Module

End Namespace
