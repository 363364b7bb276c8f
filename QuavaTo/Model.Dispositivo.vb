' Reads device and command data from the local SQLite database and the generated typed dataset
' adapters, and turns them into Command and Device objects and combo-box lists for the UI.
' selectComandoByIdComando runs one hand-written query that resolves a command's settings by
' model, model code or family, and builds a single Command from the first row. Three list readers
' pick an adapter query, map each row with getDevice, then attach fourteen configuration pairs per
' device through selectCfg; selectDispositivoByIdDispositivo does the same for one device.
' selectCOM lists the serial ports and keeps a saved port in the list even when it is absent.
' Every method catches all exceptions, logs method name, message and stack trace through _log, and
' returns Nothing.
Imports System.Data.Common
Imports System.IO.Ports
Imports log4net
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class Model

    ''' <summary>
    ''' Resolves one command for one device. The command's settings can be stored at three levels,
    ''' and the query picks one value per column from them. Returns Nothing when no row matches or
    ''' when anything fails.
    ''' </summary>
    Public Shared Function selectComandoByIdComando(idDispositivo As Int64, idComando As Int64, culture As String) As Command
        Dim result As Command = Nothing
        Dim cn As SQLite.SQLiteConnection = Nothing
        Dim cmd As SQLite.SQLiteCommand = Nothing
        Dim dr As SQLite.SQLiteDataReader = Nothing
        Dim indirizzoNodo As Nullable(Of Int64) = Nothing
        Dim protocolloModbus As Nullable(Of Int64) = Nothing
        Dim indirizzoModbus As String = Nothing
        ' Only read or reset once a row has been read; with no rows no Command is built, so this
        ' start value never reaches a result.
        Dim valore As Nullable(Of Int64) = 0
        Dim descrizione As String = Nothing
        Dim psw As Int64 = 0
        Try
            cn = New SQLite.SQLiteConnection(My.Settings.QuavaToConnectionString)
            cn.Open()
            cmd = New SQLite.SQLiteCommand(cn)
            cmd.CommandType = CommandType.Text
            ' Each CASE takes the first non-null value in the order CC1, CC2, CC3. CC1 holds rows
            ' bound to a model id, CC2 rows bound to a model code and CC3 rows bound to a family.
            ' Each subset is chosen by which two of IdFamiglia, CodiceModello and IdModello are
            ' null. For example, if a command has both a model row with address 100 and a family
            ' row with address 200, IndirizzoModbus comes out as 100. Psw falls back to 0 instead
            ' of NULL. The description column is named by culture, so it is formatted into the
            ' text as a double-quoted identifier, with inner quotes doubled to keep it one
            ' identifier. A Nothing culture becomes String.Empty before Replace.
            cmd.CommandText = String.Format("SELECT	" & _
            "D.IdDispositivo,D.IndirizzoNodo,CA.ProtocolloModbus," & _
                                                "	" & _
                                                "	CASE	" & _
                                                "		WHEN CC1.IdComando IS NOT NULL THEN CC1.IdComando	" & _
                                                "		WHEN CC2.IdComando IS NOT NULL THEN CC2.IdComando	" & _
                                                "		WHEN CC3.IdComando IS NOT NULL THEN CC3.IdComando	" & _
                                                "		ELSE NULL	" & _
                                                "	END AS IdComando," & _
                                                "	" & _
                                                "	CASE	" & _
                                                "		WHEN CC1.IndirizzoModbus IS NOT NULL THEN CC1.IndirizzoModbus	" & _
                                                "		WHEN CC2.IndirizzoModbus IS NOT NULL THEN CC2.IndirizzoModbus	" & _
                                                "		WHEN CC3.IndirizzoModbus IS NOT NULL THEN CC3.IndirizzoModbus	" & _
                                                "		ELSE NULL	" & _
                                                "	END AS IndirizzoModbus," & _
                                                "	" & _
                                                "	CASE	" & _
                                                "		WHEN CC1.Valore IS NOT NULL THEN CC1.Valore	" & _
                                                "		WHEN CC2.Valore IS NOT NULL THEN CC2.Valore	" & _
                                                "		WHEN CC3.Valore IS NOT NULL THEN CC3.Valore	" & _
                                                "		ELSE NULL	" & _
                                                "	END AS Valore," & _
                                                "	" & _
                                                "	CASE	" & _
                                                "		WHEN CC1.""{0}"" IS NOT NULL THEN CC1.""{0}""	" & _
                                                "		WHEN CC2.""{0}"" IS NOT NULL THEN CC2.""{0}""	" & _
                                                "		WHEN CC3.""{0}"" IS NOT NULL THEN CC3.""{0}""	" & _
                                                "		ELSE NULL	" & _
                                                "	END AS Descrizione, " & vbNewLine & _
                                                         "	" & _
                                                "	CASE	" & _
                                                "		WHEN CC1.IdModelloComando IS NOT NULL THEN CC1.IdModelloComando	" & _
                                                "		WHEN CC2.IdModelloComando IS NOT NULL THEN CC2.IdModelloComando	" & _
                                                "		WHEN CC3.IdModelloComando IS NOT NULL THEN CC3.IdModelloComando	" & _
                                                "		ELSE NULL	" & _
                                                "	END AS IdModelloComando, " & vbNewLine & _
                                                    "	" & _
                                                "	CASE	" & _
                                                "		WHEN CC1.Psw IS NOT NULL THEN CC1.Psw	" & _
                                                "		WHEN CC2.Psw IS NOT NULL THEN CC2.Psw	" & _
                                                "		WHEN CC3.Psw IS NOT NULL THEN CC3.Psw	" & _
                                                "		ELSE 0	" & _
                                                "	END AS Psw " & vbNewLine & _
                                                "FROM Comando AS C	" & _
                                                "	INNER JOIN Dispositivo AS D ON C.IdComando=C.IdComando	" & _
                                                "	INNER JOIN Canale AS CA ON D.IdCanale=CA.IdCanale	" & _
                                                "	INNER JOIN Modello AS MD ON D.IdModello=MD.IdModello	" & _
                                                "	LEFT JOIN (SELECT * FROM Comando WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS CC1 ON MD.IdModello=CC1.IdModello AND C.IdComando=CC1.IdComando	" & _
                                                "	LEFT JOIN (SELECT * FROM Comando WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS CC2 ON MD.CodiceModello=CC2.CodiceModello AND C.IdComando=CC2.IdComando	" & _
                                                "	LEFT JOIN (SELECT * FROM Comando WHERE CodiceModello IS NULL AND IdModello IS NULL) AS CC3 ON MD.IdFamiglia=CC3.IdFamiglia AND C.IdComando=CC3.IdComando " & vbNewLine & _
                                                "WHERE D.IdDispositivo=@idDispositivo AND C.IdComando=@idComando ORDER BY IdModelloComando", If(culture, String.Empty).Replace("""", """"""))
            ' The two ids are bound as parameters rather than formatted in. The culture column
            ' name cannot be passed this way, because SQL parameters supply values, not
            ' identifiers.
            cmd.Parameters.AddWithValue("@idDispositivo", idDispositivo)
            cmd.Parameters.AddWithValue("@idComando", idComando)
            ' Columns are read by ordinal in SELECT order: 0 IdDispositivo, 1 IndirizzoNodo, 2
            ' ProtocolloModbus, 3 IdComando, 4 IndirizzoModbus, 5 Valore, 6 Descrizione, 7
            ' IdModelloComando, 8 Psw. Reordering or inserting a column in the SELECT shifts all
            ' of these reads.
            dr = cmd.ExecuteReader
            If dr IsNot Nothing Then
                While dr.Read
                    With dr
                        If Not .IsDBNull(1) Then
                            indirizzoNodo = .GetInt64(1)
                        Else
                            indirizzoNodo = Nothing
                        End If
                        If Not .IsDBNull(2) Then
                            protocolloModbus = .GetInt64(2)
                        Else
                            protocolloModbus = Nothing
                        End If
                        ' Reuses the idComando argument as a scratch variable. Assigning Nothing
                        ' to an Int64 stores 0. This value is not passed to the Command
                        ' constructor.
                        If Not .IsDBNull(3) Then
                            idComando = .GetInt64(3)
                        Else
                            idComando = Nothing
                        End If
                        If Not .IsDBNull(4) Then
                            indirizzoModbus = .GetString(4)
                        Else
                            indirizzoModbus = Nothing
                        End If
                        If Not .IsDBNull(5) Then
                            valore = .GetInt64(5)
                        Else
                            valore = Nothing
                        End If
                        If Not .IsDBNull(6) Then
                            descrizione = .GetString(6)
                        Else
                            descrizione = Nothing
                        End If
                        ' Ordinal 7 (IdModelloComando) is skipped; it only drives the ORDER BY.
                        ' Psw is read from 8, and the query already turns a missing Psw into 0.
                        If Not .IsDBNull(8) Then
                            psw = .GetInt64(8)
                        Else
                            psw = 0
                        End If
                        ' The device id passed to Command is the method argument, not column 0.
                        ' Nullable fields stay Nothing when their column was NULL.
                        result = New Command(idDispositivo, indirizzoNodo, protocolloModbus, indirizzoModbus, valore, descrizione, psw)
                        ' Only the first row is used. That is the one with the lowest
                        ' IdModelloComando, and SQLite sorts NULLs before all other values in
                        ' ascending order.
                        Exit While
                    End With
                End While
            End If
        Catch ex As Exception
            ' A failed query and a missing command both give Nothing, so callers cannot tell them
            ' apart from the return value; only the log records the failure.
            result = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodInfo.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        Finally
            ' Cleanup runs in reverse order of creation: reader, then command, then connection. It
            ' runs on success, on no rows and after a logged exception.
            If dr IsNot Nothing Then
                dr.Close()
            End If
            dr = Nothing
            If cmd IsNot Nothing Then
                cmd.Dispose()
            End If
            cmd = Nothing
            If Not cn Is Nothing Then
                cn.Close()
                cn.Dispose()
            End If
            cn = Nothing
        End Try
        Return result
    End Function


    ''' <summary>
    ''' Builds combo-box entries for serial ports, each with the port name as both value and text,
    ''' so the previously chosen port stays selectable.
    ''' </summary>
    Public Shared Function selectCOM(selectedCOM As String) As Collections.ObjectModel.ObservableCollection(Of ComboboxListValue)
        Dim result As Collections.ObjectModel.ObservableCollection(Of ComboboxListValue) = Nothing
        Dim flag As Boolean = False
        Try
            result = New System.Collections.ObjectModel.ObservableCollection(Of ComboboxListValue)
            ' GetPortNames reports the ports the operating system knows at call time, and they are
            ' added in the order returned. The flag records whether the saved port was among them.
            For Each s As String In System.IO.Ports.SerialPort.GetPortNames()
                result.Add(New ComboboxListValue(s, s))
                If s = selectedCOM Then
                    flag = True
                End If
            Next
            ' `And` evaluates both sides. In Visual Basic a Nothing string compares equal to
            ' String.Empty, so a Nothing selectedCOM adds no entry. Example: with ports COM1 and
            ' COM3 and selectedCOM "COM5", the list becomes COM5, COM1, COM3; with selectedCOM
            ' "COM3" it stays COM1, COM3.
            If (selectedCOM <> String.Empty) And Not flag Then
                result.Insert(0, New ComboboxListValue(selectedCOM, selectedCOM))
            End If
        Catch ex As Exception
            ' Any failure drops the partly built list and returns Nothing rather than an empty
            ' collection.
            result = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodInfo.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Legge tutti i dispositivi
    ''' </summary>
    Public Shared Function selectAllDispositivo() As System.Collections.ObjectModel.ObservableCollection(Of Device)
        Dim result As Collections.ObjectModel.ObservableCollection(Of Device) = Nothing
        Dim daDispositivo As DataSetTableAdapters.Dispositivo_CRUD_TableAdapter = Nothing
        Dim dtDispositivo As DataSet.Dispositivo_CRUDDataTable = Nothing
        Dim d As Device = Nothing
        Dim drDispositivo As DataSet.Dispositivo_CRUDRow
        ' Starts as an empty array; each selectCfg call replaces it with a new array.
        Dim s(-1) As String
        Try
            result = New Collections.ObjectModel.ObservableCollection(Of Device)
            daDispositivo = New DataSetTableAdapters.Dispositivo_CRUD_TableAdapter
            ' GetData returns every device row with no filter. An empty table leaves the
            ' collection empty, not Nothing.
            dtDispositivo = daDispositivo.GetData
            If (dtDispositivo IsNot Nothing) AndAlso (dtDispositivo.Count > 0) Then
                For Each drDispositivo In dtDispositivo.Rows
                    ' getDevice maps the typed row to a Device. The configuration fields below are
                    ' filled separately, one selectCfg call per key.
                    d = getDevice(drDispositivo)
                    If d IsNot Nothing Then
                        With d
                            ' Each selectCfg result is read as a pair: element 0 is the Modbus
                            ' address text and element 1 is the length text. Fourteen keys are
                            ' loaded for each device (LOGO, six N_ keys, six T_ keys and TEXT), so
                            ' each device costs fourteen lookups.
                            s = selectCfg(.IdDispositivo, "LOGO")
                            .LogoModbusAddressCfg = s(0)
                            ' Long.Parse throws on text that is not an integer or on Nothing, and
                            ' a result shorter than two elements throws on s(1). Any of these
                            ' reaches the Catch, so one bad configuration value for one device
                            ' makes the whole method return Nothing.
                            .LogoLenCfg = Long.Parse(s(1))

                            s = selectCfg(.IdDispositivo, "N_PRESS")
                            .PressSensorNameModbusAddressCfg = s(0)
                            .PressSensorNameLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "N_TEMP")
                            .TempSensorNameModbusAddressCfg = s(0)
                            .TempSensorNameLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "N_OLIO")
                            .OilSensorNameModbusAddressCfg = s(0)
                            .OilSensorNameLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "N_CARB")
                            .FuelSensorNameModbusAddressCfg = s(0)
                            .FuelSensorNameLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "N_AUX")
                            .AuxSensorNameModbusAddressCfg = s(0)
                            .AuxSensorNameLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "N_AUX2")
                            .Aux2SensorNameModbusAddressCfg = s(0)
                            .Aux2SensorNameLenCfg = Long.Parse(s(1))

                            s = selectCfg(.IdDispositivo, "T_PRESS")
                            .PressSensorTableModbusAddressCfg = s(0)
                            .PressSensorTableLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "T_TEMP")
                            .TempSensorTableModbusAddressCfg = s(0)
                            .TempSensorTableLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "T_OLIO")
                            .OilSensorTableModbusAddressCfg = s(0)
                            .OilSensorTableLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "T_CARB")
                            .FuelSensorTableModbusAddressCfg = s(0)
                            .FuelSensorTableLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "T_AUX")
                            .AuxSensorTableModbusAddressCfg = s(0)
                            .AuxSensorTableLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "T_AUX2")
                            .Aux2SensorTableModbusAddressCfg = s(0)
                            .Aux2SensorTableLenCfg = Long.Parse(s(1))

                            s = selectCfg(.IdDispositivo, "TEXT")
                            .TextModbusAddressCfg = s(0)
                            .TextLenCfg = Long.Parse(s(1))
                        End With
                    End If
                    ' The Add sits outside the Nothing check, so a Nothing from getDevice is still
                    ' added as an entry.
                    result.Add(d)
                Next
            End If
        Catch ex As Exception
            ' Devices already built are discarded, so callers get either the full list or Nothing.
            result = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodInfo.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        Finally
            ' The data table and adapter are disposed whether the loop finished or threw. The
            ' Device objects in result are separate objects and stay usable.
            If dtDispositivo IsNot Nothing Then
                dtDispositivo.Dispose()
            End If
            dtDispositivo = Nothing
            If daDispositivo IsNot Nothing Then
                daDispositivo.Dispose()
            End If
            daDispositivo = Nothing
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Legge tutti i dispositivi
    ''' </summary>
    Public Shared Function selectAllDispositivoWithEvents() As System.Collections.ObjectModel.ObservableCollection(Of Device)
        Dim result As Collections.ObjectModel.ObservableCollection(Of Device) = Nothing
        Dim daDispositivo As DataSetTableAdapters.Dispositivo_CRUD_TableAdapter = Nothing
        Dim dtDispositivo As DataSet.Dispositivo_CRUDDataTable = Nothing
        Dim d As Device = Nothing
        Dim drDispositivo As DataSet.Dispositivo_CRUDRow
        Dim s(-1) As String
        Try
            result = New Collections.ObjectModel.ObservableCollection(Of Device)
            daDispositivo = New DataSetTableAdapters.Dispositivo_CRUD_TableAdapter
            ' GetDataByConEventi limits the rows returned; the rest of the mapping is identical.
            dtDispositivo = daDispositivo.GetDataByConEventi
            If (dtDispositivo IsNot Nothing) AndAlso (dtDispositivo.Count > 0) Then
                For Each drDispositivo In dtDispositivo.Rows
                    d = getDevice(drDispositivo)
                    If d IsNot Nothing Then
                        With d
                            s = selectCfg(.IdDispositivo, "LOGO")
                            .LogoModbusAddressCfg = s(0)
                            .LogoLenCfg = Long.Parse(s(1))

                            s = selectCfg(.IdDispositivo, "N_PRESS")
                            .PressSensorNameModbusAddressCfg = s(0)
                            .PressSensorNameLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "N_TEMP")
                            .TempSensorNameModbusAddressCfg = s(0)
                            .TempSensorNameLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "N_OLIO")
                            .OilSensorNameModbusAddressCfg = s(0)
                            .OilSensorNameLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "N_CARB")
                            .FuelSensorNameModbusAddressCfg = s(0)
                            .FuelSensorNameLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "N_AUX")
                            .AuxSensorNameModbusAddressCfg = s(0)
                            .AuxSensorNameLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "N_AUX2")
                            .Aux2SensorNameModbusAddressCfg = s(0)
                            .Aux2SensorNameLenCfg = Long.Parse(s(1))

                            s = selectCfg(.IdDispositivo, "T_PRESS")
                            .PressSensorTableModbusAddressCfg = s(0)
                            .PressSensorTableLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "T_TEMP")
                            .TempSensorTableModbusAddressCfg = s(0)
                            .TempSensorTableLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "T_OLIO")
                            .OilSensorTableModbusAddressCfg = s(0)
                            .OilSensorTableLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "T_CARB")
                            .FuelSensorTableModbusAddressCfg = s(0)
                            .FuelSensorTableLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "T_AUX")
                            .AuxSensorTableModbusAddressCfg = s(0)
                            .AuxSensorTableLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "T_AUX2")
                            .Aux2SensorTableModbusAddressCfg = s(0)
                            .Aux2SensorTableLenCfg = Long.Parse(s(1))

                            s = selectCfg(.IdDispositivo, "TEXT")
                            .TextModbusAddressCfg = s(0)
                            .TextLenCfg = Long.Parse(s(1))
                        End With
                    End If
                    result.Add(d)
                Next
            End If
        Catch ex As Exception
            result = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodInfo.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        Finally
            If dtDispositivo IsNot Nothing Then
                dtDispositivo.Dispose()
            End If
            dtDispositivo = Nothing
            If daDispositivo IsNot Nothing Then
                daDispositivo.Dispose()
            End If
            daDispositivo = Nothing
        End Try
        Return result
    End Function


    ''' <summary>
    ''' Chooses the adapter query from devType and then maps rows exactly like the other list
    ''' readers. The default value, ALL, reads every device.
    ''' </summary>
    Public Shared Function selectAllDispositivoWith(Optional devType As DEVICE_TYPE_READ = DEVICE_TYPE_READ.ALL) As Collections.ObjectModel.ObservableCollection(Of Device)
        Dim result As Collections.ObjectModel.ObservableCollection(Of Device) = Nothing
        Dim daDispositivo As DataSetTableAdapters.Dispositivo_CRUD_TableAdapter = Nothing
        Dim dtDispositivo As DataSet.Dispositivo_CRUDDataTable = Nothing
        Dim d As Device = Nothing
        Dim drDispositivo As DataSet.Dispositivo_CRUDRow
        Dim s(-1) As String
        Try
            result = New Collections.ObjectModel.ObservableCollection(Of Device)
            daDispositivo = New DataSetTableAdapters.Dispositivo_CRUD_TableAdapter
            ' The If chain covers the four enum values. A devType matching none of them leaves
            ' dtDispositivo as Nothing, and the method returns an empty collection rather than
            ' Nothing.
            If devType = DEVICE_TYPE_READ.WITH_LOG Then
                dtDispositivo = daDispositivo.GetDataByConLog
            ElseIf devType = DEVICE_TYPE_READ.WITH_BUILTIN_MEM Then
                dtDispositivo = daDispositivo.GetDataByConMemInt
            ElseIf devType = DEVICE_TYPE_READ.WITH_LOG_AND_BUILTIN_MEM Then
                dtDispositivo = daDispositivo.GetDataByConLogEMemInt
            ElseIf devType = DEVICE_TYPE_READ.ALL Then
                dtDispositivo = daDispositivo.GetData
            End If
            ' Reached with whichever table was chosen; the per-device configuration steps do not
            ' depend on devType.
            If (dtDispositivo IsNot Nothing) AndAlso (dtDispositivo.Count > 0) Then
                For Each drDispositivo In dtDispositivo.Rows
                    d = getDevice(drDispositivo)
                    If d IsNot Nothing Then
                        With d
                            s = selectCfg(.IdDispositivo, "LOGO")
                            .LogoModbusAddressCfg = s(0)
                            .LogoLenCfg = Long.Parse(s(1))

                            s = selectCfg(.IdDispositivo, "N_PRESS")
                            .PressSensorNameModbusAddressCfg = s(0)
                            .PressSensorNameLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "N_TEMP")
                            .TempSensorNameModbusAddressCfg = s(0)
                            .TempSensorNameLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "N_OLIO")
                            .OilSensorNameModbusAddressCfg = s(0)
                            .OilSensorNameLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "N_CARB")
                            .FuelSensorNameModbusAddressCfg = s(0)
                            .FuelSensorNameLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "N_AUX")
                            .AuxSensorNameModbusAddressCfg = s(0)
                            .AuxSensorNameLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "N_AUX2")
                            .Aux2SensorNameModbusAddressCfg = s(0)
                            .Aux2SensorNameLenCfg = Long.Parse(s(1))

                            s = selectCfg(.IdDispositivo, "T_PRESS")
                            .PressSensorTableModbusAddressCfg = s(0)
                            .PressSensorTableLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "T_TEMP")
                            .TempSensorTableModbusAddressCfg = s(0)
                            .TempSensorTableLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "T_OLIO")
                            .OilSensorTableModbusAddressCfg = s(0)
                            .OilSensorTableLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "T_CARB")
                            .FuelSensorTableModbusAddressCfg = s(0)
                            .FuelSensorTableLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "T_AUX")
                            .AuxSensorTableModbusAddressCfg = s(0)
                            .AuxSensorTableLenCfg = Long.Parse(s(1))
                            s = selectCfg(.IdDispositivo, "T_AUX2")
                            .Aux2SensorTableModbusAddressCfg = s(0)
                            .Aux2SensorTableLenCfg = Long.Parse(s(1))

                            s = selectCfg(.IdDispositivo, "TEXT")
                            .TextModbusAddressCfg = s(0)
                            .TextLenCfg = Long.Parse(s(1))
                        End With
                    End If
                    result.Add(d)
                Next
            End If
        Catch ex As Exception
            ' As in the other readers, one failing device or configuration value discards the
            ' whole list.
            result = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodInfo.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        Finally
            If dtDispositivo IsNot Nothing Then
                dtDispositivo.Dispose()
            End If
            dtDispositivo = Nothing
            If daDispositivo IsNot Nothing Then
                daDispositivo.Dispose()
            End If
            daDispositivo = Nothing
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Legge un dispositivo
    ''' </summary>
    ''' <param name="idDispositivo"></param>
    Public Shared Function selectDispositivoByIdDispositivo(ByVal idDispositivo As Int64) As Device
        Dim result As Device = Nothing
        Dim daDispositivo As DataSetTableAdapters.Dispositivo_CRUD_TableAdapter = Nothing
        Dim dtDispositivo As DataSet.Dispositivo_CRUDDataTable = Nothing
        Dim s(-1) As String
        Try
            daDispositivo = New DataSetTableAdapters.Dispositivo_CRUD_TableAdapter
            dtDispositivo = daDispositivo.GetDataByIdDispositivo(idDispositivo)
            ' Only the first row is used, even if the query returns more than one.
            If (dtDispositivo IsNot Nothing) AndAlso (dtDispositivo.Count > 0) Then
                result = New Device
                ' The value returned by getDevice replaces the Device created on the line above,
                ' so a Nothing from getDevice leaves result as Nothing.
                result = getDevice(dtDispositivo.Item(0))
            End If
            ' Configuration is only loaded when a device was found, so an unknown id returns
            ' Nothing without calling selectCfg.
            If result IsNot Nothing Then
                With result
                    s = selectCfg(.IdDispositivo, "LOGO")
                    .LogoModbusAddressCfg = s(0)
                    ' A non-numeric or missing length throws here, and the Catch then turns the
                    ' already found device into Nothing.
                    .LogoLenCfg = Long.Parse(s(1))

                    s = selectCfg(.IdDispositivo, "N_PRESS")
                    .PressSensorNameModbusAddressCfg = s(0)
                    .PressSensorNameLenCfg = Long.Parse(s(1))
                    s = selectCfg(.IdDispositivo, "N_TEMP")
                    .TempSensorNameModbusAddressCfg = s(0)
                    .TempSensorNameLenCfg = Long.Parse(s(1))
                    s = selectCfg(.IdDispositivo, "N_OLIO")
                    .OilSensorNameModbusAddressCfg = s(0)
                    .OilSensorNameLenCfg = Long.Parse(s(1))
                    s = selectCfg(.IdDispositivo, "N_CARB")
                    .FuelSensorNameModbusAddressCfg = s(0)
                    .FuelSensorNameLenCfg = Long.Parse(s(1))
                    s = selectCfg(.IdDispositivo, "N_AUX")
                    .AuxSensorNameModbusAddressCfg = s(0)
                    .AuxSensorNameLenCfg = Long.Parse(s(1))
                    s = selectCfg(.IdDispositivo, "N_AUX2")
                    .Aux2SensorNameModbusAddressCfg = s(0)
                    .Aux2SensorNameLenCfg = Long.Parse(s(1))

                    s = selectCfg(.IdDispositivo, "T_PRESS")
                    .PressSensorTableModbusAddressCfg = s(0)
                    .PressSensorTableLenCfg = Long.Parse(s(1))
                    s = selectCfg(.IdDispositivo, "T_TEMP")
                    .TempSensorTableModbusAddressCfg = s(0)
                    .TempSensorTableLenCfg = Long.Parse(s(1))
                    s = selectCfg(.IdDispositivo, "T_OLIO")
                    .OilSensorTableModbusAddressCfg = s(0)
                    .OilSensorTableLenCfg = Long.Parse(s(1))
                    s = selectCfg(.IdDispositivo, "T_CARB")
                    .FuelSensorTableModbusAddressCfg = s(0)
                    .FuelSensorTableLenCfg = Long.Parse(s(1))
                    s = selectCfg(.IdDispositivo, "T_AUX")
                    .AuxSensorTableModbusAddressCfg = s(0)
                    .AuxSensorTableLenCfg = Long.Parse(s(1))
                    s = selectCfg(.IdDispositivo, "T_AUX2")
                    .Aux2SensorTableModbusAddressCfg = s(0)
                    .Aux2SensorTableLenCfg = Long.Parse(s(1))

                    s = selectCfg(.IdDispositivo, "TEXT")
                    .TextModbusAddressCfg = s(0)
                    .TextLenCfg = Long.Parse(s(1))
                End With
            End If

        Catch ex As Exception
            ' Logged like the other methods. The caller sees the same Nothing as for an unknown
            ' id.
            result = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodInfo.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        Finally
            ' The data table and adapter are disposed in every case, whether the device was found,
            ' missing or failed.
            If dtDispositivo IsNot Nothing Then
                dtDispositivo.Dispose()
            End If
            dtDispositivo = Nothing
            If daDispositivo IsNot Nothing Then
                daDispositivo.Dispose()
            End If
            daDispositivo = Nothing
        End Try
        Return result
    End Function

End Class
