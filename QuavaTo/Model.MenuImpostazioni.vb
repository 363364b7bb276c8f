' Shared Model methods that read and write chart-to-measure links, numbered settings, and the
' measure, indicator-page and parameter menus of a device, all against the SQLite database. Two
' access styles sit side by side: typed table adapters from the generated DataSet for
' GraficoMisura, Grafico and Impostazioni, and raw SQLiteCommand readers opened on
' My.Settings.QuavaToConnectionString for the menus. Every method creates and releases its own
' adapter or connection, so calls share no state beyond the _log logger and the configured
' connection string. Failures are logged with the method name and stack trace; the select methods
' then return Nothing, while the writes differ in whether they swallow, rethrow or signal the
' error. The menu queries put a culture-specific column name straight into the SQL text and union
' three lookups (by model id, by model code, by family), so rows defined at any of those levels
' reach the device.
Imports System.Data.SQLite
Imports System.Reflection
Imports System.Configuration
Imports System.Collections.ObjectModel

Imports Common
Imports QuavaTo.DataSet

Partial Public Class Model


#Region "Grafico Misura CRUD"
    ''' <summary>
    ''' Returns an empty collection when the chart has no measures and Nothing when anything throws,
    ''' so callers must tell the two apart. idDispositivo is not read from the database: the same
    ''' value is handed to every ChartMeasure built here. The culture argument must be a column name
    ''' of Misura, because it is placed into the SQL as M.{0} and chooses which description column
    ''' is read.
    ''' </summary>
    Public Shared Function selectGraficoMisuraByIdGrafico(ByVal idGrafico As Long, ByVal idDispositivo As Long, culture As String) As ObservableCollection(Of ChartMeasure)
        Dim ds As DataSet.GraficoMisura_CRUDDataTable = Nothing
        Dim dr As DataSet.GraficoMisura_CRUDRow
        Dim tAdapter As DataSetTableAdapters.GraficoMisura_CRUD_TableAdapter = Nothing
        Dim graficoMisura As ChartMeasure = Nothing
        Dim sql As String
        Dim graficoMisure As ObservableCollection(Of ChartMeasure) = Nothing

        Try
            ' The GROUP BY collapses duplicate join rows into one row per chart-measure
            ' combination; M.UM is not in the group list, so SQLite takes it from one of the
            ' grouped rows.
            sql = "SELECT GM.IdGrafico,GM.IdMisura,GM.Min,GM.Max,GM.Colore,GM.Zorder,M.{0} AS MisuraDescrizione,M.UM " & vbCrLf & _
                  "FROM GraficoMisura AS GM INNER JOIN Misura AS M ON GM.IdMisura=M.IdMisura " & vbCrLf & _
                  "WHERE GM.IdGrafico={1} " & vbCrLf & _
                  "GROUP BY GM.IdGrafico,GM.IdMisura,GM.Min,GM.Max,GM.Colore,GM.Zorder,M.{0}"
            graficoMisure = New ObservableCollection(Of ChartMeasure)
            tAdapter = New DataSetTableAdapters.GraficoMisura_CRUD_TableAdapter
            ' The adapter's own select text is replaced before GetData, so only this query runs.
            ' Placeholder order is {0} for the culture column, {1} for the chart id. A Nothing
            ' culture throws on ToString, which the Catch turns into a Nothing result.
            tAdapter.selectCommand.CommandText = String.Format(sql, culture.ToString, idGrafico.ToString)
            ds = tAdapter.GetData
            ' With no matching rows the freshly created empty collection is returned as is.
            If Not ds Is Nothing AndAlso ds.Count > 0 Then
                For Each dr In ds.Rows
                    ' Row values are passed in the order IdGrafico, device, IdMisura, Min, Max,
                    ' Zorder, Colore, description, UM; changing the query's columns means changing
                    ' this call too.
                    graficoMisura = New ChartMeasure(dr.IdGrafico, idDispositivo, dr.IdMisura, dr.Min, dr.Max, dr.Zorder, dr.Colore, dr.MisuraDescrizione, dr.UM)
                    graficoMisure.Add(graficoMisura)
                Next
            End If
        Catch ex As Exception
            graficoMisure = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' The Finally block releases the table and adapter whether or not the read succeeded;
            ' by then the rows have already been turned into ChartMeasure objects.
            If Not ds Is Nothing Then
                ds.Dispose()
            End If
            ds = Nothing
            If Not tAdapter Is Nothing Then
                tAdapter.Dispose()
            End If
            tAdapter = Nothing
        End Try
        Return graficoMisure
    End Function

    ''' <summary>
    ''' Passes only the chart id to the adapter's Delete1 query; the overload below adds the measure
    ''' id and uses Delete2. Errors are logged and swallowed, so the caller gets no sign of a failed
    ''' delete.
    ''' </summary>
    Public Shared Sub deleteGraficoMisura(ByVal idGrafico As Long)
        Dim tAdapter As DataSetTableAdapters.GraficoMisura_CRUD_TableAdapter = Nothing

        Try
            tAdapter = New DataSetTableAdapters.GraficoMisura_CRUD_TableAdapter
            tAdapter.Delete1(idGrafico)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If Not tAdapter Is Nothing Then
                tAdapter.Dispose()
            End If
            tAdapter = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the chart-only overload, narrowed by the measure id through Delete2;
    ''' failures are likewise only logged.
    ''' </summary>
    Public Shared Sub deleteGraficoMisura(ByVal idGrafico As Long, ByVal idMisura As Long)
        Dim tAdapter As DataSetTableAdapters.GraficoMisura_CRUD_TableAdapter = Nothing

        Try
            tAdapter = New DataSetTableAdapters.GraficoMisura_CRUD_TableAdapter
            tAdapter.Delete2(idGrafico, idMisura)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If Not tAdapter Is Nothing Then
                tAdapter.Dispose()
            End If
            tAdapter = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Rows are inserted one by one inside a single transaction. If one insert fails, none of the
    ''' rows are kept and the error is logged and passed on, so the caller can tell the chart's
    ''' measures were not saved. A Nothing collection fails at the For Each in the same way.
    ''' </summary>
    Public Shared Sub insertGraficoMisura(ByVal idGrafico As Long, ByVal chartMeasures As ObservableCollection(Of ChartMeasure))
        Dim tAdapter As DataSetTableAdapters.GraficoMisura_CRUD_TableAdapter = Nothing
        Dim tr As SQLiteTransaction = Nothing

        Try
            tAdapter = New DataSetTableAdapters.GraficoMisura_CRUD_TableAdapter
            ' The connection stays open across the inserts so that they all share one transaction.
            tAdapter.Connection.Open()
            tr = tAdapter.Connection.BeginTransaction()

            For Each chartMeasure As ChartMeasure In chartMeasures
                With chartMeasure
                    ' The chart id written for every row is the idGrafico argument, not any chart
                    ' id held in the ChartMeasure, so the same measures can be saved under another
                    ' chart.
                    tAdapter.Insert1(idGrafico, .IdMisura, .Min, .Max, .Zorder, .Colore)
                End With
            Next
            ' Commit runs only after the loop finishes; an exception on any row jumps to the Catch
            ' and skips it.
            tr.Commit()
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
            ' The bare Throw passes the original exception on with its stack trace, after logging
            ' and after the Finally block has run.
            Throw
        Finally
            ' Disposing an uncommitted transaction rolls back the rows inserted by this call.
            If Not tr Is Nothing Then
                tr.Dispose()
            End If
            tr = Nothing
            If Not tAdapter Is Nothing Then
                ' The connection was opened by hand above, so it is closed here explicitly, after
                ' the transaction has been disposed.
                tAdapter.Connection.Close()
                tAdapter.Dispose()
            End If
            tAdapter = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the collection overload, this insert runs without an explicit transaction and
    ''' swallows errors after logging them, so a failed insert is silent to the caller. A Nothing
    ''' chartMeasure fails inside the With block and is handled the same way.
    ''' </summary>
    Public Shared Sub insertGraficoMisura(ByVal idGrafico As Long, ByVal chartMeasure As ChartMeasure)
        Dim tAdapter As DataSetTableAdapters.GraficoMisura_CRUD_TableAdapter = Nothing

        Try
            tAdapter = New DataSetTableAdapters.GraficoMisura_CRUD_TableAdapter

            With chartMeasure
                tAdapter.Insert1(idGrafico, .IdMisura, .Min, .Max, .Zorder, .Colore)
            End With
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If Not tAdapter Is Nothing Then
                tAdapter.Dispose()
            End If
            tAdapter = Nothing
        End Try
    End Sub
#End Region

#Region "Impostazioni"
    ''' <summary>
    ''' Builds a dictionary keyed by IdImpostazione narrowed with CInt. Unlike the other selects, it
    ''' returns Nothing both when the table is empty and when an exception occurs, because the
    ''' dictionary is only created once rows exist. A key that CInt cannot hold, or two rows that
    ''' give the same key, makes Add or CInt throw, and the whole result becomes Nothing. There is
    ''' no Finally block here, unlike the other adapter methods in this class.
    ''' </summary>
    Public Shared Function selectImpostazioni() As Dictionary(Of Integer, Setting)
        Dim ds As DataSet.ImpostazioniDataTable = Nothing
        Dim dr As DataSet.ImpostazioniRow
        Dim tAdapter As DataSetTableAdapters.Impostazioni_TableAdapter = Nothing
        Dim settings As Dictionary(Of Integer, Setting) = Nothing
        Dim valoreInt As Nullable(Of Long)
        Dim valoreString As String

        Try
            tAdapter = New DataSetTableAdapters.Impostazioni_TableAdapter
            ds = tAdapter.GetData
            If Not ds Is Nothing AndAlso ds.Count > 0 Then
                settings = New Dictionary(Of Integer, Setting)
                For Each dr In ds
                    ' A null ValoreInt becomes an empty Nullable, keeping "no value" distinct from
                    ' zero.
                    If Not dr.IsValoreIntNull Then
                        valoreInt = dr.ValoreInt
                    Else
                        valoreInt = Nothing
                    End If
                    If Not dr.IsValoreStringNull Then
                        valoreString = dr.ValoreString
                    Else
                        ' A null ValoreString becomes String.Empty, so a Setting never carries
                        ' Nothing for its text; saveImpostazione reverses this on the way back.
                        valoreString = String.Empty
                    End If
                    settings.Add(CInt(dr.IdImpostazione), New Setting(dr.IdImpostazione, dr.Descrizione, valoreInt, valoreString))
                Next
            End If
        Catch ex As Exception
            settings = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
        Return settings
    End Function

    ''' <summary>
    ''' Returns the row count reported by Update1: -1 means an exception was caught and logged, 0
    ''' means no row had that IdImpostazione, and 1 means the setting was written.
    ''' </summary>
    Public Shared Function saveImpostazione(impostazione As Setting) As Integer
        Dim lAffectedRows As Integer = -1
        Dim tAdapter As DataSetTableAdapters.Impostazioni_TableAdapter = Nothing

        Try
            tAdapter = New DataSetTableAdapters.Impostazioni_TableAdapter

            With impostazione
                ' An empty string is passed as Nothing rather than "", matching how
                ' selectImpostazioni maps a null ValoreString to String.Empty, so a setting with
                ' no text keeps the same stored form after a round trip.
                lAffectedRows = tAdapter.Update1(.ValoreInt, If(String.IsNullOrEmpty(.ValoreString), Nothing, .ValoreString), .IdImpostazione)
            End With
        Catch ex As Exception
            lAffectedRows = -1
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
        Return lAffectedRows
    End Function
#End Region

#Region "MenuMisura"
    ''' <summary>
    ''' Returns one MenuMeasure per IdMenuMisura reachable from the device, ordered by that id; an
    ''' empty collection means nothing matched and Nothing means an exception. Because every branch
    ''' inner-joins Canale and Modello, a device without a matching channel or model row yields no
    ''' menus.
    ''' </summary>
    Public Shared Function selectMenu(idDispositivo As Long, culture As String) As ObservableCollection(Of MenuMeasure)
        Dim cmd As SQLiteCommand = Nothing
        Dim cn As SQLiteConnection = Nothing
        Dim dr As SQLiteDataReader = Nothing
        Dim menu As MenuMeasure = Nothing
        Dim menus As ObservableCollection(Of MenuMeasure) = Nothing
        Dim idMenuMisura As Nullable(Of Long) = Nothing
        Dim menuMisuraDescrizione As String = Nothing
        Dim menuMisuraPassword As Integer = 0


        Try
            cn = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            cn.Open()
            cmd = New SQLiteCommand(cn)
            cmd.CommandType = CommandType.Text
            ' The inner UNION gathers menu ids from Misura rows tied to the device's model by id,
            ' by model code, or by family; each branch requires the other two keys to be null, so
            ' a measure row qualifies only through the one level it is defined at. UNION removes
            ' duplicates, so a menu reached by several measures appears once before the join with
            ' MenuMisura. Here {0} is the culture column of MenuMisura and {1} the device id, the
            ' reverse of selectPaginaIndicatoriMenu.
            cmd.CommandText = String.Format("SELECT M.IdMenuMisura,MU.{0},MU.Psw " & vbCrLf & _
                                            "FROM " & vbCrLf & _
                                            "(SELECT M.IdMenuMisura " & vbCrLf & _
                                            vbTab & "FROM Dispositivo AS D " & vbCrLf & _
                                            vbTab & vbTab & vbTab & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf & _
                                            vbTab & vbTab & vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf & _
                                            vbTab & vbTab & vbTab & vbTab & "INNER JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS M ON MO.IdModello=M.IdModello " & vbCrLf & _
                                            "         WHERE D.IdDispositivo={1} " & vbCrLf & _
                                            "          UNION " & vbCrLf & _
                                            "       Select M.IdMenuMisura " & vbCrLf & _
                                            vbTab & vbTab & "FROM Dispositivo AS D " & vbCrLf & _
                                            vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf & _
                                            vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf & _
                                            vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS M ON MO.CodiceModello=M.CodiceModello " & vbCrLf & _
                                            vbTab & vbTab & "WHERE D.IdDispositivo={1} " & vbCrLf & _
                                            vbTab & vbTab & "UNION " & vbCrLf & _
                                            vbTab & vbTab & "SELECT M.IdMenuMisura " & vbCrLf & _
                                            vbTab & vbTab & "FROM Dispositivo AS D " & vbCrLf & _
                                            vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf & _
                                            vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf & _
                                            vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL) AS M ON MO.IdFamiglia=M.IdFamiglia " & vbCrLf & _
                                            vbTab & vbTab & "WHERE D.IdDispositivo={1}) AS M INNER JOIN MenuMisura AS MU ON M.IdMenuMisura=MU.IdMenuMisura " & vbCrLf & _
                                            "ORDER BY M.IdMenuMisura", culture, idDispositivo.ToString)
            dr = cmd.ExecuteReader
            If Not dr Is Nothing Then
                menus = New ObservableCollection(Of MenuMeasure)

                Do While dr.Read
                    With dr
                        ' Null columns fall back to an empty id, a Nothing description and a zero
                        ' Psw, so one bad row does not abort the read.
                        If Not .IsDBNull(0) Then
                            idMenuMisura = .GetInt64(0)
                        Else
                            idMenuMisura = Nothing
                        End If
                        If Not .IsDBNull(1) Then
                            menuMisuraDescrizione = .GetString(1)
                        Else
                            menuMisuraDescrizione = Nothing
                        End If
                        If Not .IsDBNull(2) Then
                            ' Psw is read with GetInt32 while the id uses GetInt64; a stored Psw
                            ' outside the Integer range would throw and make the whole result
                            ' Nothing.
                            menuMisuraPassword = .GetInt32(2)
                        Else
                            menuMisuraPassword = 0
                        End If

                        ' The fourth argument is fixed at -1 here, while
                        ' selectPaginaIndicatoriMenu passes the page id in that position.
                        menu = New MenuMeasure(idMenuMisura, menuMisuraDescrizione, menuMisuraPassword, -1)
                        menus.Add(menu)
                    End With
                Loop
            End If
        Catch ex As Exception
            menus = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' The reader is closed first, then the command disposed, then the connection closed,
            ' releasing them in reverse order of creation on every path.
            If Not dr Is Nothing Then
                dr.Close()
            End If
            dr = Nothing
            If Not cmd Is Nothing Then
                cmd.Dispose()
            End If
            cmd = Nothing
            If Not cn Is Nothing Then
                cn.Close()
                cn.Dispose()
            End If
            cn = Nothing
        End Try
        Return menus
    End Function

    ''' <summary>
    ''' Lists the indicator pages of a device as MenuMeasure entries, using the same three-level
    ''' lookup as selectMenu on PaginaIndicatore. The family level matches on NomeFamiglia instead
    ''' of IdFamiglia, and the description is upper-cased by SQLite. There is no ORDER BY, so the
    ''' row order, and with it the generated ids below, is whatever SQLite produces for the UNION.
    ''' </summary>
    Public Shared Function selectPaginaIndicatoriMenu(idDispositivo As Long, culture As String) As ObservableCollection(Of MenuMeasure)
        Dim cmd As SQLiteCommand = Nothing
        Dim cn As SQLiteConnection = Nothing
        Dim dr As SQLiteDataReader = Nothing
        Dim menu As MenuMeasure = Nothing
        Dim menus As ObservableCollection(Of MenuMeasure) = Nothing
        Dim idMenu As Nullable(Of Integer) = Nothing
        Dim idParent As Nullable(Of Long) = Nothing
        Dim descrizione As String = Nothing
        Dim livello As Integer = 0
        ' Counter for the first MenuMeasure argument, which is generated here rather than read
        ' from the database; it starts at 1000 and rises by one per row.
        Dim idMenuMisuraPaginaIndicatori As Integer = 1000

        Try
            cn = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            cn.Open()
            cmd = New SQLiteCommand(cn)
            cmd.CommandType = CommandType.Text
            ' Placeholders are swapped compared with selectMenu: {0} is the device id and {1} the
            ' culture column of PaginaIndicatore.
            cmd.CommandText = String.Format("SELECT P.IdPagina, UPPER(P.{1}) " & vbCrLf +
                                            "  FROM Dispositivo AS D " & vbCrLf +
                                            "       INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf +
                                            "       INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf +
                                            "       INNER JOIN (SELECT * FROM PaginaIndicatore WHERE NomeFamiglia IS NULL AND CodiceModello IS NULL) AS P ON MO.IdModello=P.IdModello " & vbCrLf +
                                            " WHERE D.IdDispositivo={0} " & vbCrLf +
                                            " UNION " & vbCrLf +
                                            "SELECT P.IdPagina, UPPER(P.{1}) " & vbCrLf +
                                            "  FROM Dispositivo AS D " & vbCrLf +
                                            "       INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf +
                                            "       INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf +
                                            "       INNER JOIN (SELECT * FROM PaginaIndicatore WHERE NomeFamiglia IS NULL AND IdModello IS NULL) AS P ON MO.CodiceModello=P.CodiceModello " & vbCrLf +
                                            " WHERE D.IdDispositivo={0} " & vbCrLf +
                                            " UNION " & vbCrLf +
                                            "SELECT P.IdPagina, UPPER(P.{1}) " & vbCrLf +
                                            "  FROM Dispositivo AS D " & vbCrLf +
                                            "       INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf +
                                            "       INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf +
                                            "       INNER JOIN (SELECT * FROM PaginaIndicatore WHERE CodiceModello IS NULL AND IdModello IS NULL) AS P ON MO.NomeFamiglia=P.NomeFamiglia " & vbCrLf +
                                            " WHERE D.IdDispositivo={0}", idDispositivo.ToString, culture)
            dr = cmd.ExecuteReader
            If Not dr Is Nothing Then
                menus = New ObservableCollection(Of MenuMeasure)

                Do While dr.Read
                    With dr
                        ' Worked example: with three pages returned, the entries get 1000, 1001
                        ' and 1002 in reading order; the values depend only on row order, not on
                        ' the page ids.
                        idParent = idMenuMisuraPaginaIndicatori
                        If Not .IsDBNull(0) Then
                            idMenu = .GetInt32(0)
                        Else
                            ' A null page id is stored as -1, the same value selectMenu passes in
                            ' this position.
                            idMenu = -1
                        End If
                        If Not .IsDBNull(1) Then
                            descrizione = .GetString(1)
                        Else
                            descrizione = Nothing
                        End If
                        ' The third argument is 0 for every row here, whereas selectMenu fills
                        ' that position with the Psw column.
                        livello = 0

                        menu = New MenuMeasure(idParent, descrizione, livello, idMenu)
                        menus.Add(menu)
                        idMenuMisuraPaginaIndicatori += 1
                    End With
                Loop
            End If
        Catch ex As Exception
            menus = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If Not dr Is Nothing Then
                dr.Close()
            End If
            dr = Nothing
            If Not cmd Is Nothing Then
                cmd.Dispose()
            End If
            cmd = Nothing
            If Not cn Is Nothing Then
                cn.Close()
                cn.Dispose()
            End If
            cn = Nothing
        End Try
        Return menus
    End Function
#End Region

#Region "Grafico CRUD"
    ''' <summary>
    ''' Calls only the Grafico adapter's Delete1; removing the chart's measure links is a separate
    ''' call to deleteGraficoMisura. The id is an Integer here, while the GraficoMisura methods take
    ''' Long. Errors are logged and swallowed.
    ''' </summary>
    Public Shared Sub deleteGrafico(ByVal idChart As Integer)
        Dim tAdapter As DataSetTableAdapters.Grafico_CRUD_TableAdapter = Nothing

        Try
            tAdapter = New DataSetTableAdapters.Grafico_CRUD_TableAdapter
            tAdapter.Delete1(idChart)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If Not tAdapter Is Nothing Then
                tAdapter.Dispose()
            End If
            tAdapter = Nothing
        End Try
    End Sub
#End Region

#Region "MenuParametro"
    ''' <summary>
    ''' Returns the parameter menus of a device, each with its SubMenus already loaded. The query
    ''' applies the same three-level model-id, model-code and family union to MenuParametro, and
    ''' UNION merges rows whose Codice, description and Gruppo are all equal. Here {0} is the
    ''' culture column and {1} the device id.
    ''' </summary>
    Public Shared Function selectMenuParametro(ByVal idDispositivo As Long, culture As String) As ObservableCollection(Of MenuParameter)
        Dim cmd As SQLiteCommand = Nothing
        Dim cn As SQLiteConnection = Nothing
        Dim dr As SQLiteDataReader = Nothing
        Dim menu As MenuParameter = Nothing
        Dim menus As ObservableCollection(Of MenuParameter) = Nothing
        Dim codiceMenu As String = Nothing
        Dim descrizione As String = Nothing
        ' Assigning Nothing to a Long gives 0, the same default used below for a null Gruppo.
        Dim gruppo As Long = Nothing

        Try
            cn = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            cn.Open()
            cmd = New SQLiteCommand(cn)
            cmd.CommandType = CommandType.Text
            cmd.CommandText = String.Format("SELECT M.Codice,M.{0},M.Gruppo " & vbCrLf & _
                                            "FROM Dispositivo AS D " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN (SELECT * FROM MenuParametro WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS M ON MO.IdModello=M.IdModello " & vbCrLf & _
                                            "WHERE D.IdDispositivo={1} " & vbCrLf & _
                                            "UNION " & vbCrLf & _
                                            "SELECT M.Codice,M.{0},M.Gruppo " & vbCrLf & _
                                            "FROM Dispositivo AS D " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN (SELECT * FROM MenuParametro WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS M ON MO.CodiceModello=M.CodiceModello " & vbCrLf & _
                                            "WHERE D.IdDispositivo={1} " & vbCrLf & _
                                            "UNION " & vbCrLf & _
                                            "SELECT M.Codice,M.{0},M.Gruppo " & vbCrLf & _
                                            "FROM Dispositivo AS D " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN (SELECT * FROM MenuParametro WHERE CodiceModello IS NULL AND IdModello IS NULL) AS M ON MO.IdFamiglia=M.IdFamiglia " & vbCrLf & _
                                            "WHERE D.IdDispositivo={1}", culture, idDispositivo.ToString)
            dr = cmd.ExecuteReader
            If Not dr Is Nothing Then
                menus = New ObservableCollection(Of MenuParameter)

                Do While dr.Read
                    With dr
                        If Not .IsDBNull(0) Then
                            codiceMenu = .GetString(0)
                        Else
                            codiceMenu = Nothing
                        End If
                        If Not .IsDBNull(1) Then
                            descrizione = .GetString(1)
                        Else
                            descrizione = Nothing
                        End If
                        If Not .IsDBNull(2) Then
                            gruppo = .GetInt64(2)
                        Else
                            ' A null Gruppo becomes 0, so rows without a group cannot be told
                            ' apart from rows stored with group 0.
                            gruppo = 0
                        End If

                        menu = New MenuParameter(codiceMenu, descrizione, gruppo)
                        ' Each top-level row triggers one more call to selectSubMenuParametro with
                        ' the same device and culture, made while this reader and connection are
                        ' still open; with N menus the method runs N+1 queries. An exception
                        ' thrown out of that call ends the loop and makes the whole result
                        ' Nothing.
                        menu.SubMenus = selectSubMenuParametro(idDispositivo, culture, codiceMenu)
                        menus.Add(menu)
                    End With
                Loop
            End If
        Catch ex As Exception
            menus = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If Not dr Is Nothing Then
                dr.Close()
            End If
            dr = Nothing
            If Not cmd Is Nothing Then
                cmd.Dispose()
            End If
            cmd = Nothing
            If Not cn Is Nothing Then
                cn.Close()
                cn.Dispose()
            End If
            cn = Nothing
        End Try
        Return menus
    End Function

    ''' <summary>
    ''' Same menus as selectMenuParametro, but filtered on the model id instead of a single device.
    ''' The query still goes through Dispositivo and Canale, so a model with no device and channel
    ''' rows returns an empty collection.
    ''' </summary>
    Public Shared Function selectMenuParametroByIdModello(ByVal idModello As Long, culture As String) As ObservableCollection(Of MenuParameter)
        Dim cmd As SQLiteCommand = Nothing
        Dim cn As SQLiteConnection = Nothing
        Dim dr As SQLiteDataReader = Nothing
        Dim menu As MenuParameter = Nothing
        Dim menus As ObservableCollection(Of MenuParameter) = Nothing
        Dim codiceMenu As String = Nothing
        Dim descrizione As String = Nothing
        Dim gruppo As Long = Nothing

        Try
            cn = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            cn.Open()
            cmd = New SQLiteCommand(cn)
            cmd.CommandType = CommandType.Text
            ' Worked example: if model 5 has three devices, each branch yields the same menu row
            ' three times, and UNION reduces these to one, so each menu appears once whatever the
            ' device count.
            cmd.CommandText = String.Format("SELECT M.Codice,M.{0},M.Gruppo " & vbCrLf & _
                                            "FROM Dispositivo AS D " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN (SELECT * FROM MenuParametro WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS M ON MO.IdModello=M.IdModello " & vbCrLf & _
                                            "WHERE MO.IdModello={1} " & vbCrLf & _
                                            "UNION " & vbCrLf & _
                                            "SELECT M.Codice,M.{0},M.Gruppo " & vbCrLf & _
                                            "FROM Dispositivo AS D " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN (SELECT * FROM MenuParametro WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS M ON MO.CodiceModello=M.CodiceModello " & vbCrLf & _
                                            "WHERE MO.IdModello={1} " & vbCrLf & _
                                            "UNION " & vbCrLf & _
                                            "SELECT M.Codice,M.{0},M.Gruppo " & vbCrLf & _
                                            "FROM Dispositivo AS D " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf & _
                                            vbTab & vbTab & "INNER JOIN (SELECT * FROM MenuParametro WHERE CodiceModello IS NULL AND IdModello IS NULL) AS M ON MO.IdFamiglia=M.IdFamiglia " & vbCrLf & _
                                            "WHERE MO.IdModello={1}", culture, idModello.ToString)
            dr = cmd.ExecuteReader
            If Not dr Is Nothing Then
                menus = New ObservableCollection(Of MenuParameter)

                Do While dr.Read
                    With dr
                        If Not .IsDBNull(0) Then
                            codiceMenu = .GetString(0)
                        Else
                            codiceMenu = Nothing
                        End If
                        If Not .IsDBNull(1) Then
                            descrizione = .GetString(1)
                        Else
                            descrizione = Nothing
                        End If
                        If Not .IsDBNull(2) Then
                            gruppo = .GetInt64(2)
                        Else
                            gruppo = 0
                        End If

                        menu = New MenuParameter(codiceMenu, descrizione, gruppo)
                        ' Submenus are loaded per row through selectSubMenuParametroByIdModello
                        ' with the same model, culture and menu code, keeping the whole tree
                        ' scoped to the model rather than to a device.
                        menu.SubMenus = selectSubMenuParametroByIdModello(idModello, culture, codiceMenu)
                        menus.Add(menu)
                    End With
                Loop
            End If
        Catch ex As Exception
            menus = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If Not dr Is Nothing Then
                dr.Close()
            End If
            dr = Nothing
            If Not cmd Is Nothing Then
                cmd.Dispose()
            End If
            cmd = Nothing
            If Not cn Is Nothing Then
                cn.Close()
                cn.Dispose()
            End If
            cn = Nothing
        End Try
        Return menus
    End Function
#End Region

End Class
