' Static data-access helpers that read and write devices, localized dictionary and list text, and
' charts with their measures in a SQLite database, using typed table adapters or raw SQLite
' commands. Each method opens its own adapter or connection, works in one Try block, logs any
' exception through _log with the method name, message and stack trace, and releases its resources
' in Finally, so no connection or adapter is shared between calls. Failures reach the caller as
' Nothing, 0 or an empty value, never as an exception. Localized text is read from a column named
' after the culture string, quoted in brackets. saveGrafico relies on selectLastIdGrafico to learn
' the id that an insert has just created.
Imports System.Collections.ObjectModel
Imports System.Data.Common
Imports System.Data.SQLite

Partial Public Class Model

#Region "CRUD"

#Region "Dispositivo_CRUD"
    ''' <summary>
    ''' Saves a device as an upsert: Update2 is tried first, keyed on IdDispositivo, and Insert2
    ''' runs only when the update touched 0 rows. After an insert the result is GetMaxIDDispositivo,
    ''' taken to be the new row's id. When the update succeeds, or when any exception is logged,
    ''' rows stays an empty Integer?, so callers can tell an insert from the other cases.
    ''' </summary>
    Public Shared Function saveDispositivo(device As ViewModelDevice) As Integer?
        Dim daDispositivo_CRUD As DataSetTableAdapters.Dispositivo_CRUD_TableAdapter = Nothing
        Dim rows As New Integer?
        Dim idModelloReale As New Long?
        Try
            daDispositivo_CRUD = New DataSetTableAdapters.Dispositivo_CRUD_TableAdapter
            With device
                If daDispositivo_CRUD.Update2(.Device.IdModello, .Device.IdCanale, .Device.Stato, .Device.Descrizione, .Device.Nodo, .Device.V_Max, .Device.V_NV, .Device.A_Max, .Device.A_NV, .Device.W_Max, .Device.W_NV, .Device.KVA_Max, .Device.KVA_NV, .Device.KVAR_Max, .Device.KVAR_NV, .Device.Log, .Device.FormeOnda, .Device.DatalogIntegrato, .Device.NumeroRevisione, .Device.NumeroSeriale, .Device.IdDispositivo) = 0 Then
                    daDispositivo_CRUD.Insert2(.Device.IdModello, .Device.IdCanale, .Device.Stato, .Device.Descrizione, .Device.Nodo, .Device.V_Max, .Device.V_NV, .Device.A_Max, .Device.A_NV, .Device.W_Max, .Device.W_NV, .Device.KVA_Max, .Device.KVA_NV, .Device.KVAR_Max, .Device.KVAR_NV, .Device.Log, .Device.FormeOnda, .Device.DatalogIntegrato, .Device.NumeroRevisione, .Device.NumeroSeriale)
                    ' The new id is read back as the table's highest IdDispositivo after the
                    ' insert, so it relies on ids only ever growing.
                    rows = daDispositivo_CRUD.GetMaxIDDispositivo
                Else
                    daDispositivo_CRUD.UpdateIdModelloReale(idModelloReale, .Device.IdDispositivo)
                End If
            End With

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' Finally runs on success and on failure alike, so the adapter is disposed even when
            ' Update2 or Insert2 throws.
            If daDispositivo_CRUD IsNot Nothing Then
                daDispositivo_CRUD.Dispose()
            End If
            daDispositivo_CRUD = Nothing
        End Try
        Return rows
    End Function

    ''' <summary>
    ''' Sets only the IdModelloReale column of an existing device. An empty idModelloReale is passed
    ''' through to the adapter unchanged, and errors are logged without being reported to the
    ''' caller.
    ''' </summary>
    Public Shared Sub saveDispositivoUpdateIdModelloReale(idDispositivo As Long, idModelloReale As Long?)
        Dim daDispositivo_CRUD As DataSetTableAdapters.Dispositivo_CRUD_TableAdapter = Nothing
        Try
            daDispositivo_CRUD = New DataSetTableAdapters.Dispositivo_CRUD_TableAdapter
            daDispositivo_CRUD.UpdateIdModelloReale(idModelloReale, idDispositivo)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If daDispositivo_CRUD IsNot Nothing Then
                daDispositivo_CRUD.Dispose()
            End If
            daDispositivo_CRUD = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a device by id and returns the highest IdDispositivo that remains. For example, with
    ''' ids 3 and 7 stored, deleting 7 returns 3; deleting the last device makes the maximum 0,
    ''' which is turned into Nothing. On any exception the result is Nothing as well.
    ''' </summary>
    Public Shared Function deleteDispositivo(idDevice As Integer) As Integer?
        Dim daDispositivo_CRUD As DataSetTableAdapters.Dispositivo_CRUD_TableAdapter = Nothing
        Dim rows As New Integer?
        Try
            daDispositivo_CRUD = New DataSetTableAdapters.Dispositivo_CRUD_TableAdapter
            daDispositivo_CRUD.Delete1(idDevice)
            rows = daDispositivo_CRUD.GetMaxIDDispositivo

            ' Comparing an Integer? with 0 gives a Boolean?. An empty rows makes it Nothing, which
            ' If treats as False, so an empty value passes through unchanged.
            Dim [boolean] As Boolean? = (rows = 0)
            If [boolean] Then
                rows = Nothing
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If daDispositivo_CRUD IsNot Nothing Then
                daDispositivo_CRUD.Dispose()
            End If
            daDispositivo_CRUD = Nothing
        End Try
        Return rows
    End Function

    ''' <summary>
    ''' Builds a Device from one typed Dispositivo_CRUD row, or returns Nothing when r is Nothing.
    ''' Nullable columns are copied only after their Is...Null check, because a typed-row getter
    ''' throws on DBNull. Columns read without a check must therefore hold values. Any exception,
    ''' including one from such a column, gives Nothing and is not logged.
    ''' </summary>
    Private Shared Function getDevice(r As DataSet.Dispositivo_CRUDRow) As Device
        Dim device As Device = Nothing
        Try
            If r IsNot Nothing Then
                device = New Device
                With r
                    device.IdDispositivo = .IdDispositivo
                    device.IdModello = .IdModello
                    device.IdCanale = .IdCanale
                    device.Stato = .Stato
                    device.Descrizione = .Descrizione
                    ' Several row columns map to Device properties with different names, such as
                    ' IndirizzoNodo to Nodo, PuntatoreEventi to PuntatoriEventi, EventiLength to
                    ' EventiLen and IndirizzoMemoriaConfigurazione to ModbusAddressMemoryConfig.
                    device.Nodo = .IndirizzoNodo
                    ' Device properties whose column is null keep whatever value a new Device
                    ' gives them by default.
                    If Not .IsV_MaxNull Then device.V_Max = .V_Max
                    If Not .IsV_NVNull Then device.V_NV = .V_NV
                    If Not .IsA_MaxNull Then device.A_Max = .A_Max
                    If Not .IsA_NVNull Then device.A_NV = .A_NV
                    If Not .IsW_MaxNull Then device.W_Max = .W_Max
                    If Not .IsW_NVNull Then device.W_NV = .W_NV
                    If Not .IsKVA_MaxNull Then device.KVA_Max = .KVA_Max
                    If Not .IsKVA_NVNull Then device.KVA_NV = .KVA_NV
                    If Not .IsKVAR_MaxNull Then device.KVAR_Max = .KVAR_Max
                    If Not .IsKVAR_NVNull Then device.KVAR_NV = .KVAR_NV
                    If Not .IsIdModelloRealeNull Then device.IdModelloReale = .IdModelloReale
                    If Not .IsContatoriEventiNull Then device.ContatoriEventi = .ContatoriEventi
                    If Not .IsAllarmeNull Then device.Allarme = .Allarme
                    If Not .IsNumeroEventiNull Then device.NumeroEventi = .NumeroEventi
                    If Not .IsNumeroEventiDaScaricareNull Then device.NumeroEventiDaScaricare = .NumeroEventiDaScaricare
                    If Not .IsFunzioneLetturaNull Then device.FunzioneLettura = .FunzioneLettura
                    If Not .IsModelloContatoriEventiNull Then device.ModelloContatoriEventi = .ModelloContatoriEventi
                    If Not .IsPuntatoreEventiNull Then device.PuntatoriEventi = .PuntatoreEventi
                    If Not .IsComandoRebootNull Then device.ComandoReboot = .ComandoReboot
                    If Not .IsValoreRebootNull Then device.ValoreReboot = .ValoreReboot
                    If Not .IsEventiLengthNull Then device.EventiLen = .EventiLength
                    If Not .IsEventiMaxNull Then device.EventiMax = .EventiMax
                    If Not .IsIdComandoResetEventiNull Then device.IdComandoResetEventi = .IdComandoResetEventi
                    If Not .IsCodiceNull Then device.Codice = .Codice
                    device.DescrizioneModello = .DescrizioneModello
                    device.DescrizioneModelloReale = CStr(.DescrizioneModelloReale)
                    device.DescrizioneCanale = .DescrizioneCanale
                    device.CodiceModello = .CodiceModello
                    device.Log = .Log
                    device.FormeOnda = .FormeOnda
                    device.DatalogIntegrato = .DatalogIntegrato
                    device.NumeroRevisione = .NumeroRevisione
                    device.NumeroSeriale = .NumeroSeriale
                    If Not .IsFwUpdateParametriNull Then device.FwUpdateParametri = .FwUpdateParametri
                    If Not .IsIndirizzoMemoriaConfigurazioneNull Then device.ModbusAddressMemoryConfig = .IndirizzoMemoriaConfigurazione
                    If Not .IsPswEnNull Then device.PswEn = .PswEn
                    If Not .IsPswUserNull Then device.PswUser = .PswUser
                    If Not .IsPswAdvNull Then device.PswAdv = .PswAdv
                    If Not .IsCCPosPayloadNull Then device.CCPosPayload = .CCPosPayload
                    If Not .IsFCPosPayloadNull Then device.FCPosPayload = .FCPosPayload
                    If Not .IsCustomerCodeNull Then device.CustomerCode = .CustomerCode
                    If Not .IsCodiceFamigliaNull Then device.CodiceFamiglia = .CodiceFamiglia
                    If Not .IsIdModelloMisuraParAuthNull Then device.IdModelloMisuraParAuth = .IdModelloMisuraParAuth
                End With
            End If
        Catch ex As Exception
            device = Nothing
        End Try
        Return device
    End Function
#End Region

#Region "Dizionario"
    ''' <summary>
    ''' Loads every Dizionario2 row of class 'Risorsa' into a dictionary from IdDizionario to the
    ''' text in the culture's column. Returns an empty dictionary when there are no rows, and
    ''' Nothing after any error. A duplicate IdDizionario makes Add throw, and a null id or text
    ''' makes GetString throw; either way the whole result is dropped.
    ''' </summary>
    Public Shared Function selectDizionario2(culture As String) As Dictionary(Of String, String)
        Dim dictionary As Dictionary(Of String, String)
        Dim sqlDiz As String = "SELECT IdDizionario,{0} FROM Dizionario2 WHERE Classe='Risorsa'"
        Dim cnSQLite As SQLiteConnection = Nothing
        Dim cmSQLite As SQLiteCommand = Nothing
        Dim drSQLite As SQLiteDataReader = Nothing
        dictionary = Nothing
        Try

            dictionary = New Dictionary(Of String, String)
            ' A column name cannot be a SQL parameter, so the culture is spliced in as a
            ' bracket-quoted identifier with each "]" doubled. For example, "it-IT" becomes
            ' [it-IT], and a culture of a]b becomes [a]]b], which stays one identifier. An unknown
            ' culture fails with a SQL error, and the method returns Nothing.
            sqlDiz = String.Format(sqlDiz, "[" & culture.Replace("]", "]]") & "]")
            cnSQLite = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            cnSQLite.Open()
            cmSQLite = New SQLiteCommand(sqlDiz, cnSQLite)
            drSQLite = cmSQLite.ExecuteReader()
            If drSQLite IsNot Nothing Then
                Do While drSQLite.Read()
                    dictionary.Add(drSQLite.GetString(0), drSQLite.GetString(1))
                Loop
            End If
        Catch ex As Exception
            dictionary = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' Cleanup runs from the inside out: first the reader, then the command, then the
            ' connection, because the reader depends on the open connection.
            If drSQLite IsNot Nothing Then
                drSQLite.Close()
                drSQLite.Dispose()
            End If
            drSQLite = Nothing
            If cmSQLite IsNot Nothing Then
                cmSQLite.Dispose()
            End If
            cmSQLite = Nothing
            If cnSQLite IsNot Nothing Then
                cnSQLite.Close()
                cnSQLite.Dispose()
            End If
            cnSQLite = Nothing
        End Try
        Return dictionary
    End Function


#End Region

#Region "Elenco"
    ''' <summary>
    ''' Returns the Elenco entries of one class, in Posizione order, as id and description pairs for
    ''' combo boxes, with the description taken from the culture's column. No matching rows give an
    ''' empty collection; an error gives Nothing.
    ''' </summary>
    Public Shared Function selectElenco(culture As String, elencoClass As String) As ObservableCollection(Of ComboboxListValue)
        Dim elenco As ObservableCollection(Of ComboboxListValue) = Nothing
        Dim cnSQLite As SQLiteConnection = Nothing
        Dim cmSQLite As SQLiteCommand = Nothing
        Dim drSQLite As SQLiteDataReader = Nothing
        Dim sql As String = "SELECT IdElenco,{0} AS Descrizione FROM Elenco WHERE Classe = @Classe ORDER BY Posizione"
        Try
            elenco = New ObservableCollection(Of ComboboxListValue)
            cnSQLite = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            cnSQLite.Open()
            sql = String.Format(sql, "[" & culture.Replace("]", "]]") & "]")
            cmSQLite = New SQLiteCommand(sql, cnSQLite)
            ' The class name is bound as a parameter, and only the culture column is formatted
            ' into the SQL text.
            cmSQLite.Parameters.AddWithValue("@Classe", elencoClass)
            drSQLite = cmSQLite.ExecuteReader(System.Data.CommandBehavior.SingleResult)
            If drSQLite IsNot Nothing Then
                Do While drSQLite.Read()
                    elenco.Add(New ComboboxListValue(drSQLite.GetString(0), drSQLite.GetString(1)))
                Loop
            End If
        Catch ex As Exception
            elenco = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If drSQLite IsNot Nothing Then
                drSQLite.Close()
                drSQLite.Dispose()
            End If
            drSQLite = Nothing
            If cmSQLite IsNot Nothing Then
                cmSQLite.Dispose()
            End If
            cmSQLite = Nothing
            If cnSQLite IsNot Nothing Then
                cnSQLite.Close()
                cnSQLite.Dispose()
            End If
            cnSQLite = Nothing
        End Try
        Return elenco
    End Function

    ''' <summary>
    ''' Looks up one Elenco description by class and id in the culture's column. It returns
    ''' String.Empty when no row matches and Nothing after an error, so callers see two different
    ''' "not found" values.
    ''' </summary>
    Public Shared Function selectElencoDescrizione(culture As String, elencoClass As String, idElenco As String) As String
        Dim descrizione As String = String.Empty
        Dim cnSQLite As SQLiteConnection = Nothing
        Dim cmSQLite As SQLiteCommand = Nothing
        Dim drSQLite As SQLiteDataReader = Nothing
        Dim sql As String = "SELECT IdElenco,{0} AS Descrizione FROM Elenco WHERE Classe = @Classe AND IdElenco=@IdElenco ORDER BY Posizione"
        Try
            cnSQLite = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            cnSQLite.Open()
            sql = String.Format(sql, "[" & culture.Replace("]", "]]") & "]")
            cmSQLite = New SQLiteCommand(sql, cnSQLite)
            cmSQLite.Parameters.AddWithValue("@Classe", elencoClass)
            cmSQLite.Parameters.AddWithValue("@IdElenco", idElenco)
            drSQLite = cmSQLite.ExecuteReader(System.Data.CommandBehavior.SingleRow)
            If drSQLite IsNot Nothing Then
                ' The loop reads at most one row; Exit Do stops after the first, in step with
                ' CommandBehavior.SingleRow.
                Do While drSQLite.Read()
                    descrizione = drSQLite.GetString(1)
                    Exit Do
                Loop
            End If
        Catch ex As Exception
            descrizione = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If drSQLite IsNot Nothing Then
                drSQLite.Close()
                drSQLite.Dispose()
            End If
            drSQLite = Nothing
            If cmSQLite IsNot Nothing Then
                cmSQLite.Dispose()
            End If
            cmSQLite = Nothing
            If cnSQLite IsNot Nothing Then
                cnSQLite.Close()
                cnSQLite.Dispose()
            End If
            cnSQLite = Nothing
        End Try
        Return descrizione
    End Function

#End Region

#Region "Grafico"
    ''' <summary>
    ''' Returns every chart row as a Chart built from its id, device id and descriptions. An empty
    ''' table gives an empty collection; an error gives Nothing.
    ''' </summary>
    Public Shared Function selectAllGrafico() As ObservableCollection(Of Chart)
        Dim dt As DataSet.Grafico_CRUDDataTable
        Dim collection As ObservableCollection(Of Chart) = Nothing
        Dim daGrafico_CRUD As DataSetTableAdapters.Grafico_CRUD_TableAdapter = Nothing
        Dim chart As Chart
        dt = Nothing
        chart = Nothing
        Try
            collection = New ObservableCollection(Of Chart)
            daGrafico_CRUD = New DataSetTableAdapters.Grafico_CRUD_TableAdapter
            dt = daGrafico_CRUD.GetData
            If dt IsNot Nothing AndAlso dt.Count > 0 Then
                For Each r As DataSet.Grafico_CRUDRow In dt.Rows
                    chart = New Chart(r.IdGrafico, r.IdDispositivo, r.Descrizione, r.DescrizioneDispositivo)
                    collection.Add(chart)
                Next
            End If

        Catch ex As Exception
            collection = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' The DataTable is disposed only after every Chart has been built from its rows.
            If dt IsNot Nothing Then
                dt.Dispose()
            End If
            dt = Nothing
            If daGrafico_CRUD IsNot Nothing Then
                daGrafico_CRUD.Dispose()
            End If
            daGrafico_CRUD = Nothing
        End Try
        Return collection
    End Function

    ''' <summary>
    ''' Returns the chart of a device, built from the first row that GetDataByIdDispositivo returns.
    ''' It returns Nothing when the device has no chart or an error occurs. If there are several
    ''' rows, the first one is used as the adapter returns it.
    ''' </summary>
    Public Shared Function selectGraficoByIdDispositivo(idDispositivo As Long) As Chart
        Dim dt As DataSet.Grafico_CRUDDataTable
        Dim chart As Chart = Nothing
        Dim daGrafico_CRUD As DataSetTableAdapters.Grafico_CRUD_TableAdapter = Nothing
        Dim o As Chart
        dt = Nothing
        o = Nothing
        Try
            daGrafico_CRUD = New DataSetTableAdapters.Grafico_CRUD_TableAdapter
            dt = daGrafico_CRUD.GetDataByIdDispositivo(idDispositivo)
            If dt IsNot Nothing AndAlso dt.Count > 0 Then
                For Each r As DataSet.Grafico_CRUDRow In dt.Rows
                    chart = New Chart(r.IdGrafico, r.IdDispositivo, r.Descrizione, r.DescrizioneDispositivo)
                    Exit For
                Next
            End If

        Catch ex As Exception
            chart = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If dt IsNot Nothing Then
                dt.Dispose()
            End If
            dt = Nothing
            If daGrafico_CRUD IsNot Nothing Then
                daGrafico_CRUD.Dispose()
            End If
            daGrafico_CRUD = Nothing
        End Try
        Return chart
    End Function

    ''' <summary>
    ''' Returns the chart with the given id. When no row matches, the result is the default Chart
    ''' created before the query, not Nothing; only an exception makes it Nothing.
    ''' </summary>
    Public Shared Function selectGrafico(idGrafico As Long) As Chart
        Dim dt As DataSet.Grafico_CRUDDataTable
        Dim chartToReturn As Chart
        Dim adapter As DataSetTableAdapters.Grafico_CRUD_TableAdapter = Nothing
        dt = Nothing
        chartToReturn = Nothing
        Try
            chartToReturn = New Chart
            adapter = New DataSetTableAdapters.Grafico_CRUD_TableAdapter
            dt = adapter.GetDataByIdGrafico(idGrafico)
            If dt IsNot Nothing AndAlso dt.Count > 0 Then
                With dt(0)
                    chartToReturn = New Chart(.IdGrafico, .IdDispositivo, .Descrizione, .DescrizioneDispositivo)
                End With
            End If

        Catch ex As Exception
            chartToReturn = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If dt IsNot Nothing Then
                dt.Dispose()
            End If
            dt = Nothing
            If adapter IsNot Nothing Then
                adapter.Dispose()
            End If
            adapter = Nothing
        End Try
        Return chartToReturn
    End Function

    ''' <summary>
    ''' Inserts or updates a chart and returns its id. An IdGrafico of 0 marks a new chart: it is
    ''' inserted, and its id is read back through selectLastIdGrafico. Any other id updates the
    ''' device and description of that row and returns the same id. A Nothing chart or any error
    ''' returns 0.
    ''' </summary>
    Public Shared Function saveGrafico(chart As Chart) As Long
        Dim da_Grafico_CRUD As DataSetTableAdapters.Grafico_CRUD_TableAdapter = Nothing
        Dim idGrafico As Long = 0
        Try
            If chart IsNot Nothing Then
                da_Grafico_CRUD = New DataSetTableAdapters.Grafico_CRUD_TableAdapter
                If chart.IdGrafico = 0 Then
                    da_Grafico_CRUD.Insert1(chart.IdDispositivo, chart.Descrizione)
                    ' selectLastIdGrafico opens its own connection and reads Max(IdGrafico), so
                    ' the id returned is the highest one in the table after this insert.
                    idGrafico = selectLastIdGrafico()
                Else
                    da_Grafico_CRUD.Update1(chart.IdDispositivo, chart.Descrizione, chart.IdGrafico)
                    idGrafico = chart.IdGrafico
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If da_Grafico_CRUD IsNot Nothing Then
                da_Grafico_CRUD.Dispose()
            End If
            da_Grafico_CRUD = Nothing
        End Try
        Return idGrafico
    End Function

    ''' <summary>
    ''' Returns the highest IdGrafico through a raw SQLite command, or 0 after an error. DirectCast
    ''' needs ExecuteScalar to return a boxed Long. On an empty table Max gives NULL, which comes
    ''' back as DBNull; the cast then throws, and the method logs it and returns 0.
    ''' </summary>
    Public Shared Function selectLastIdGrafico() As Long
        Dim idGrafico As Long = 0
        Dim cnSQLite As SQLiteConnection = Nothing
        Dim cmSQLite As SQLiteCommand = Nothing
        Try
            cnSQLite = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            cnSQLite.Open()
            cmSQLite = New SQLiteCommand(cnSQLite)
            cmSQLite.CommandType = CommandType.Text
            cmSQLite.CommandText = "SELECT Max(IdGrafico) FROM Grafico"
            idGrafico = DirectCast(cmSQLite.ExecuteScalar, Long)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If cmSQLite IsNot Nothing Then
                cmSQLite.Dispose()
            End If
            cmSQLite = Nothing
            If cnSQLite IsNot Nothing Then
                cnSQLite.Close()
                cnSQLite.Dispose()
            End If
            cnSQLite = Nothing
        End Try
        Return idGrafico
    End Function
#End Region

#Region "GraficoMisura"
    ''' <summary>
    ''' Returns the measures plotted on a device's chart: range, colour, draw order, the localized
    ''' measure name and its unit. It overwrites the adapter's select command text with SQL built
    ''' here, so GetData runs this query in place of the adapter's own. No rows give an empty
    ''' collection, and an error gives Nothing.
    ''' </summary>
    Public Shared Function selectGraficoMisuraByIdDispositivo(idDispositivo As Long, culture As String) As ObservableCollection(Of ChartMeasure)
        Dim dt As DataSet.GraficoMisura_CRUDDataTable
        Dim chartMeasureCollection As ObservableCollection(Of ChartMeasure) = Nothing
        Dim sql As String
        Dim chartMeasure As ChartMeasure
        Dim daGraficoMisura_CRUD As DataSetTableAdapters.GraficoMisura_CRUD_TableAdapter = Nothing
        dt = Nothing
        chartMeasure = Nothing
        ' {0} is the culture column of Misura, used both in the select list and in GROUP BY. {1}
        ' is the device id. The subquery keeps one Grafico row of that device through LIMIT 1, so
        ' measures of any further chart of the same device are left out. GROUP BY merges rows that
        ' are identical in all grouped columns.
        sql = "SELECT GM.IdGrafico,GM.IdMisura,GM.Min,GM.Max,GM.Colore,GM.Zorder,M.{0} AS MisuraDescrizione,M.UM " & vbCrLf &
                  "FROM GraficoMisura AS GM INNER JOIN Misura AS M ON GM.IdMisura=M.IdMisura " & vbCrLf &
                  "                         INNER JOIN (SELECT * FROM Grafico WHERE IdDispositivo={1} LIMIT 1) AS G ON GM.IdGrafico=G.IdGrafico " & vbCrLf &
                  "GROUP BY GM.IdGrafico,GM.IdMisura,GM.Min,GM.Max,GM.Colore,GM.Zorder,M.{0}"
        Try
            chartMeasureCollection = New ObservableCollection(Of ChartMeasure)
            daGraficoMisura_CRUD = New DataSetTableAdapters.GraficoMisura_CRUD_TableAdapter
            ' idDispositivo is a Long, so its ToString contains only digits and an optional minus
            ' sign. The culture is bracket-quoted with "]" doubled, the same as in the other
            ' localized queries.
            daGraficoMisura_CRUD.selectCommand.CommandText = String.Format(sql, "[" & culture.ToString.Replace("]", "]]") & "]", idDispositivo.ToString)
            dt = daGraficoMisura_CRUD.GetData
            If dt IsNot Nothing AndAlso dt.Count > 0 Then
                For Each r As DataSet.GraficoMisura_CRUDRow In dt.Rows
                    ' The device id comes from the argument rather than from the row, because the
                    ' query does not select it. Typed getters such as Min, Max and Zorder throw on
                    ' a null column, which makes the whole result Nothing.
                    chartMeasure = New ChartMeasure(r.IdGrafico, idDispositivo, r.IdMisura, r.Min, r.Max, r.Zorder, r.Colore, r.MisuraDescrizione, r.UM)
                    chartMeasureCollection.Add(chartMeasure)
                Next
            End If
        Catch ex As Exception
            chartMeasureCollection = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If dt IsNot Nothing Then
                dt.Dispose()
            End If
            dt = Nothing
            If daGraficoMisura_CRUD IsNot Nothing Then
                daGraficoMisura_CRUD.Dispose()
            End If
            daGraficoMisura_CRUD = Nothing
        End Try
        Return chartMeasureCollection
    End Function
#End Region

#End Region

End Class
