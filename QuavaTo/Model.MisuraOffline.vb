' Reads the metadata of one offline measure set up for a device's model from the SQLite database,
' and builds a MeasureOffline from it. Both lookup functions run the same query. It goes from the
' device to its model and the model's ModelloMisuraOffline rows, then fills each descriptive
' column from the first non-null source among model-specific, model-code and family-level Misura
' rows. The culture argument picks the localized text columns, and it is checked as an identifier
' before being formatted into the SQL. The functions differ in the key they filter on and in how
' they add the AVG/MAX/MIN suffix; each opens and closes its own connection and returns Nothing on
' error.
Imports System.Data.SQLite
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports Common
Imports log4net

Partial Public Class Model

    ''' <summary>ModelloMisuraOffline.Tipo: the value a logged measure records.</summary>
    Public Enum EnumTypeOfMeasure As Short
        ''' <summary>
        ''' Only the three PLC values put a suffix on the measure name; Istantaneo leaves the name
        ''' unchanged in both lookups.
        ''' </summary>
        Istantaneo = 0
        MedioPLC = 1
        MassimoPLC = 2
        MinimoPLC = 3
    End Enum

    ''' <summary>
    ''' Finds the offline measure at position indiceMisura with type tipoMisura for the device's
    ''' model, and uses only the first matching row. Returns Nothing when no row matches or when
    ''' anything fails, including an invalid culture, so the caller cannot tell these two cases
    ''' apart.
    ''' </summary>
    Public Shared Function selectMisuraOffline(idDispositivo As Int64, indiceMisura As Int64, tipoMisura As Int16, culture As String) As MeasureOffline
        ' These are declared outside the Try so that the Finally block can release whatever was
        ' opened before a failure.
        Dim connection As SQLiteConnection = Nothing
        Dim cmd As SQLiteCommand = Nothing
        Dim reader As SQLiteDataReader = Nothing
        Dim vId As Int64? = Nothing
        Dim vDescrizione As String = Nothing
        Dim vBreve As String = Nothing
        Dim vFormato As String = Nothing
        Dim retValue As MeasureOffline = Nothing
        Dim vScala As Int64? = Nothing
        Dim vMask As String = Nothing
        Dim vPrecisione As Int16? = Nothing
        Dim vTipo As Int64? = Nothing
        Dim vUM As String = Nothing
        Dim vIdMisuraEnum As Int64? = Nothing

        Try
            connection = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            connection.Open()
            cmd = New SQLiteCommand(connection)
            cmd.CommandType = CommandType.Text
            ' Culture becomes part of column names, which cannot be bound as parameters, so it
            ' must be a plain identifier. For example "EN" passes and selects columns EN and
            ' ENBreve. "en-US" fails on the hyphen and raises ArgumentException, which the Catch
            ' turns into a logged error and a Nothing result.
            If Not Regex.IsMatch(culture, "^[A-Za-z_][A-Za-z0-9_]*$") Then
                Throw New ArgumentException("culture")
            End If
            ' The reader relies on this column order: 0 IdDispositivo, 1 IdMisura, 2 IndiceMisura,
            ' 3 Descrizione, 4 DescrizioneBreve, 5 Formato, 6 Scala, 7 Mask, 8 Precisione, 9 Tipo,
            ' 10 UM, 11 IdMisuraEnumeratore. Each CASE falls back on its own, MM1 (rows tied to
            ' IdModello) before MM2 (CodiceModello) before MM3 (IdFamiglia). So one result can mix
            ' sources, for example Descrizione from MM1 but Scala from MM3 when MM1 leaves Scala
            ' null. If none of the three has the IdMisura, the row still comes back with these
            ' columns null.
            cmd.CommandText = String.Format("SELECT   D.IdDispositivo,		MMO.IdMisura,       MMO.IndiceMisura,        CASE			WHEN MM1.{0} IS NOT NULL THEN MM1.{0}			WHEN MM2.{0} IS NOT NULL THEN MM2.{0}			WHEN MM3.{0} IS NOT NULL THEN MM3.{0}			ELSE NULL       END AS Descrizione,        CASE			WHEN MM1.{0}Breve IS NOT NULL THEN MM1.{0}Breve			WHEN MM2.{0}Breve IS NOT NULL THEN MM2.{0}Breve			WHEN MM3.{0}Breve IS NOT NULL THEN MM3.{0}Breve			ELSE NULL       END AS DescrizioneBreve,		CASE			WHEN MM1.Formato IS NOT NULL THEN MM1.Formato			WHEN MM2.Formato IS NOT NULL THEN MM2.Formato			WHEN MM3.Formato IS NOT NULL THEN MM3.Formato			ELSE NULL       END AS Formato,		CASE			WHEN MM1.Scala IS NOT NULL THEN MM1.Scala			WHEN MM2.Scala IS NOT NULL THEN MM2.Scala			WHEN MM3.Scala IS NOT NULL THEN MM3.Scala			ELSE NULL       END AS Scala,		CASE			WHEN MM1.Mask IS NOT NULL THEN MM1.Mask			WHEN MM2.Mask IS NOT NULL THEN MM2.Mask			WHEN MM3.Mask IS NOT NULL THEN MM3.Mask			ELSE NULL        END AS Mask,		CASE			WHEN MM1.Precisione IS NOT NULL THEN MM1.Precisione			WHEN MM2.Precisione IS NOT NULL THEN MM2.Precisione			WHEN MM3.Precisione IS NOT NULL THEN MM3.Precisione			ELSE NULL        END AS Precisione,        MMO.Tipo, 
		 CASE			WHEN MM1.UM IS NOT NULL THEN MM1.UM			WHEN MM2.UM IS NOT NULL THEN MM2.UM			WHEN MM3.UM IS NOT NULL THEN MM3.UM			ELSE NULL        END AS UM, 
        CASE 
	        WHEN MM1.IdMisuraEnumeratore IS NOT NULL THEN MM1.IdMisuraEnumeratore 	        WHEN MM2.IdMisuraEnumeratore IS NOT NULL THEN MM2.IdMisuraEnumeratore 	        WHEN MM3.IdMisuraEnumeratore IS NOT NULL THEN MM3.IdMisuraEnumeratore 	        ELSE NULL 
        END AS IdMisuraEnumeratore 
FROM Dispositivo AS D 	INNER JOIN Modello AS M ON D.IdModello=M.IdModello                        INNER JOIN ModelloMisuraOffline AS MMO ON M.IdModello=MMO.IdModello                        LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS MM1 ON M.IdModello=MM1.IdModello AND MMO.IdMisura=MM1.IdMisura                        LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS MM2 ON M.CodiceModello=MM2.CodiceModello AND MMO.IdMisura=MM2.IdMisura                        LEFT JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL) AS MM3 ON M.IdFamiglia=MM3.IdFamiglia AND MMO.IdMisura=MM3.IdMisura 
WHERE D.IdDispositivo=@idDispositivo AND MMO.IndiceMisura=@indiceMisura AND MMO.Tipo=@tipoMisura", culture)
            ' The numeric keys are bound as parameters; only the culture is formatted into the
            ' command text.
            cmd.Parameters.AddWithValue("@idDispositivo", idDispositivo)
            cmd.Parameters.AddWithValue("@indiceMisura", indiceMisura)
            cmd.Parameters.AddWithValue("@tipoMisura", tipoMisura)
            reader = cmd.ExecuteReader
            If reader IsNot Nothing Then
                ' The loop body ends with Exit Do, so it acts as a single read; with no matching
                ' row retValue stays Nothing.
                Do While (reader.Read)
                    With reader
                        ' Column 1 is MMO.IdMisura; it becomes the second constructor argument
                        ' when the result is built.
                        If Not .IsDBNull(1) Then
                            vId = .GetInt64(1)
                        Else
                            vId = Nothing
                        End If

                        If Not .IsDBNull(3) Then
                            vDescrizione = .GetString(3)
                            ' aggiungo al nome della misura il Tipo di misura
                            Select Case tipoMisura
                                ' The suffix follows the requested tipoMisura, which the WHERE
                                ' clause forces to equal the stored Tipo. It is added only when
                                ' the description is not null: for tipoMisura = 1, "Pressure"
                                ' becomes "Pressure (AVG)".
                                Case EnumTypeOfMeasure.MedioPLC
                                    vDescrizione = vDescrizione & " (AVG)"
                                Case EnumTypeOfMeasure.MassimoPLC
                                    vDescrizione = vDescrizione & " (MAX)"
                                Case EnumTypeOfMeasure.MinimoPLC
                                    vDescrizione = vDescrizione & " (MIN)"
                            End Select

                        Else
                            vDescrizione = Nothing
                        End If

                        If Not .IsDBNull(4) Then
                            vBreve = .GetString(4)
                            ' aggiungo al nome breve della misura il Tipo di misura
                            Select Case tipoMisura
                                Case EnumTypeOfMeasure.MedioPLC
                                    vBreve = vBreve & " (AVG)"
                                Case EnumTypeOfMeasure.MassimoPLC
                                    vBreve = vBreve & " (MAX)"
                                Case EnumTypeOfMeasure.MinimoPLC
                                    vBreve = vBreve & " (MIN)"
                            End Select
                        Else
                            vBreve = Nothing
                        End If

                        If Not .IsDBNull(5) Then
                            vFormato = .GetString(5)
                        Else
                            vFormato = Nothing
                        End If

                        If Not .IsDBNull(6) Then
                            vScala = .GetInt64(6)
                        Else
                            vScala = Nothing
                        End If

                        If Not .IsDBNull(7) Then
                            vMask = .GetString(7)
                        Else
                            vMask = Nothing
                        End If


                        If Not .IsDBNull(8) Then
                            vPrecisione = .GetInt16(8)
                        Else
                            vPrecisione = Nothing
                        End If

                        ' Column 9 is MMO.Tipo, equal to tipoMisura because of the filter; it is
                        ' kept as the measure's type.
                        If Not .IsDBNull(9) Then
                            vTipo = .GetInt64(9)
                        Else
                            vTipo = Nothing
                        End If

                        If Not .IsDBNull(10) Then
                            vUM = .GetString(10)
                        Else
                            vUM = Nothing
                        End If

                        If Not .IsDBNull(11) Then
                            vIdMisuraEnum = .GetInt64(11)
                        Else
                            vIdMisuraEnum = Nothing
                        End If

                        ' The arguments are, in order: device id, IdMisura, description,
                        ' IndiceMisura (taken from the parameter) and type. The second lookup
                        ' passes the same kinds of values in the same positions but takes them
                        ' from different sources.
                        retValue = New MeasureOffline(idDispositivo, vId, vDescrizione, indiceMisura, vTipo)

                        ' The remaining metadata is set through properties after construction; any
                        ' of them may be Nothing when no Misura source supplied it.
                        retValue.Formato = vFormato
                        retValue.Scala = vScala
                        retValue.Mask = vMask
                        retValue.Precisione = vPrecisione
                        retValue.UM = vUM
                        retValue.IdMisuraEnumeratore = vIdMisuraEnum
                        Exit Do
                    End With
                Loop
            End If
        Catch ex As Exception
            ' Any exception, from opening the connection to reading a column, discards a partly
            ' built result. The log entry records the method's identity, the message and the stack
            ' trace.
            retValue = Nothing
            'errore nella lettura. Loggare
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' Cleanup runs on success and failure alike, in the order reader, command, connection.
            ' This is the reverse of creation, so the reader is closed before the connection under
            ' it.
            If reader IsNot Nothing Then
                reader.Close()
            End If
            reader = Nothing

            If cmd IsNot Nothing Then
                cmd.Dispose()
            End If
            cmd = Nothing

            If connection IsNot Nothing Then
                connection.Close()
                connection.Dispose()
            End If
            connection = Nothing
        End Try

        Return retValue

    End Function

    ''' <summary>
    ''' Performs the same lookup as selectMisuraOffline, but keyed by IdMisura and type instead of
    ''' by position; the position is read back from column 2. Returns Nothing on no match or on any
    ''' error.
    ''' </summary>
    Public Shared Function selectMisuraOfflineByIdMisuraAndTipo(idDispositivo As Int64, idMisura As Int64, vTipo As Int16, culture As String) As MeasureOffline
        Dim connection As SQLiteConnection = Nothing
        Dim cmd As SQLiteCommand = Nothing
        Dim reader As SQLiteDataReader = Nothing
        Dim vId As Int64? = Nothing
        Dim vDescrizione As String = Nothing
        Dim vBreve As String = Nothing
        Dim vFormato As String = Nothing
        Dim retValue As MeasureOffline = Nothing
        Dim vScala As Int64? = Nothing
        Dim vMask As String = Nothing
        Dim vPrecisione As Int16? = Nothing
        ' Holds the Tipo column as read, which decides the name suffix below.
        Dim vTipoLetto As Int64? = Nothing
        Dim vUM As String = Nothing
        Dim vIdMisuraEnum As Int64? = Nothing

        Try
            connection = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            connection.Open()
            cmd = New SQLiteCommand(connection)
            cmd.CommandType = CommandType.Text
            ' Applies the same identifier check as selectMisuraOffline, needed because culture is
            ' formatted into the column names.
            If Not Regex.IsMatch(culture, "^[A-Za-z_][A-Za-z0-9_]*$") Then
                Throw New ArgumentException("culture")
            End If
            cmd.CommandText = String.Format("SELECT 	D.IdDispositivo,		MMO.IdMisura,       MMO.IndiceMisura,        CASE			WHEN MM1.{0} IS NOT NULL THEN MM1.{0}			WHEN MM2.{0} IS NOT NULL THEN MM2.{0}			WHEN MM3.{0} IS NOT NULL THEN MM3.{0}			ELSE NULL       END AS Descrizione,        CASE			WHEN MM1.{0}Breve IS NOT NULL THEN MM1.{0}Breve			WHEN MM2.{0}Breve IS NOT NULL THEN MM2.{0}Breve			WHEN MM3.{0}Breve IS NOT NULL THEN MM3.{0}Breve			ELSE NULL       END AS DescrizioneBreve,		CASE			WHEN MM1.Formato IS NOT NULL THEN MM1.Formato			WHEN MM2.Formato IS NOT NULL THEN MM2.Formato			WHEN MM3.Formato IS NOT NULL THEN MM3.Formato			ELSE NULL       END AS Formato,		CASE			WHEN MM1.Scala IS NOT NULL THEN MM1.Scala			WHEN MM2.Scala IS NOT NULL THEN MM2.Scala			WHEN MM3.Scala IS NOT NULL THEN MM3.Scala			ELSE NULL       END AS Scala,		CASE			WHEN MM1.Mask IS NOT NULL THEN MM1.Mask			WHEN MM2.Mask IS NOT NULL THEN MM2.Mask			WHEN MM3.Mask IS NOT NULL THEN MM3.Mask			ELSE NULL        END AS Mask,		CASE			WHEN MM1.Precisione IS NOT NULL THEN MM1.Precisione			WHEN MM2.Precisione IS NOT NULL THEN MM2.Precisione			WHEN MM3.Precisione IS NOT NULL THEN MM3.Precisione			ELSE NULL        END AS Precisione,        MMO.Tipo, 
		 CASE			WHEN MM1.UM IS NOT NULL THEN MM1.UM			WHEN MM2.UM IS NOT NULL THEN MM2.UM			WHEN MM3.UM IS NOT NULL THEN MM3.UM			ELSE NULL        END AS UM, 
        CASE 
	        WHEN MM1.IdMisuraEnumeratore IS NOT NULL THEN MM1.IdMisuraEnumeratore 	        WHEN MM2.IdMisuraEnumeratore IS NOT NULL THEN MM2.IdMisuraEnumeratore 	        WHEN MM3.IdMisuraEnumeratore IS NOT NULL THEN MM3.IdMisuraEnumeratore 	        ELSE NULL 
        END AS IdMisuraEnumeratore 
FROM Dispositivo AS D 	INNER JOIN Modello AS M ON D.IdModello=M.IdModello                        INNER JOIN ModelloMisuraOffline AS MMO ON M.IdModello=MMO.IdModello                        LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS MM1 ON M.IdModello=MM1.IdModello AND MMO.IdMisura=MM1.IdMisura                        LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS MM2 ON M.CodiceModello=MM2.CodiceModello AND MMO.IdMisura=MM2.IdMisura                        LEFT JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL) AS MM3 ON M.IdFamiglia=MM3.IdFamiglia AND MMO.IdMisura=MM3.IdMisura 
WHERE D.IdDispositivo=@idDispositivo AND MMO.IdMisura=@idMisura AND MMO.Tipo=@tipo", culture)
            cmd.Parameters.AddWithValue("@idDispositivo", idDispositivo)
            cmd.Parameters.AddWithValue("@idMisura", idMisura)
            ' vTipo binds to @tipo and is matched against the stored Tipo.
            cmd.Parameters.AddWithValue("@tipo", vTipo)
            reader = cmd.ExecuteReader
            If reader IsNot Nothing Then
                Do While (reader.Read)
                    With reader
                        ' Here column 2 (MMO.IndiceMisura) is read into vId, so vId holds the
                        ' measure's position, not its IdMisura. The IdMisura comes from the
                        ' parameter instead.
                        If Not .IsDBNull(2) Then
                            vId = .GetInt64(2)
                        Else
                            vId = Nothing
                        End If

                        ' Descriptions are read without a suffix; the suffix is added only after
                        ' all columns are read and the stored type is known.
                        If Not .IsDBNull(3) Then
                            vDescrizione = .GetString(3)
                        Else
                            vDescrizione = Nothing
                        End If

                        If Not .IsDBNull(4) Then
                            vBreve = .GetString(4)
                        Else
                            vBreve = Nothing
                        End If

                        If Not .IsDBNull(5) Then
                            vFormato = .GetString(5)
                        Else
                            vFormato = Nothing
                        End If

                        If Not .IsDBNull(6) Then
                            vScala = .GetInt64(6)
                        Else
                            vScala = Nothing
                        End If

                        If Not .IsDBNull(7) Then
                            vMask = .GetString(7)
                        Else
                            vMask = Nothing
                        End If

                        If Not .IsDBNull(8) Then
                            vPrecisione = .GetInt16(8)
                        Else
                            vPrecisione = Nothing
                        End If

                        ' The Tipo read back equals vTipo because of the WHERE filter, but the
                        ' suffix below is based on this stored value.
                        If Not .IsDBNull(9) Then
                            vTipoLetto = .GetInt64(9)
                        Else
                            vTipoLetto = Nothing
                        End If

                        If Not .IsDBNull(10) Then
                            vUM = .GetString(10)
                        Else
                            vUM = Nothing
                        End If

                        If Not .IsDBNull(11) Then
                            vIdMisuraEnum = .GetInt64(11)
                        Else
                            vIdMisuraEnum = Nothing
                        End If

                        ' Unlike selectMisuraOffline, this adds the suffix even when the
                        ' description or short name is null. The & operator treats Nothing as an
                        ' empty string, so a null description with type 2 becomes " (MAX)". A Tipo
                        ' outside 0 to 3 matches no case and leaves both names unchanged.
                        If vTipoLetto IsNot Nothing AndAlso vTipoLetto.HasValue Then
                            Select Case vTipoLetto
                                Case EnumTypeOfMeasure.Istantaneo
                                Case EnumTypeOfMeasure.MedioPLC
                                    vDescrizione = vDescrizione & " (AVG)"
                                    vBreve = vBreve & " (AVG)"
                                Case EnumTypeOfMeasure.MassimoPLC
                                    vDescrizione = vDescrizione & " (MAX)"
                                    vBreve = vBreve & " (MAX)"
                                Case EnumTypeOfMeasure.MinimoPLC
                                    vDescrizione = vDescrizione & " (MIN)"
                                    vBreve = vBreve & " (MIN)"
                            End Select
                        End If

                        ' The IndiceMisura read from column 2 goes into the fourth argument, the
                        ' same position the first lookup fills from its indiceMisura parameter.
                        retValue = New MeasureOffline(idDispositivo, idMisura, vDescrizione, vId, vTipoLetto)

                        retValue.Formato = vFormato
                        retValue.Scala = vScala
                        retValue.Mask = vMask
                        retValue.Precisione = vPrecisione
                        retValue.UM = vUM
                        retValue.IdMisuraEnumeratore = vIdMisuraEnum

                        ' Only the first matching row is used; any further rows for the same
                        ' IdMisura and type are ignored.
                        Exit Do
                    End With
                Loop
            End If
        Catch ex As Exception
            ' This follows the same policy as the first lookup: the partial result is dropped and
            ' the error is logged with the method identity, message and stack trace.
            retValue = Nothing
            'errore nella lettura. Loggare
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If reader IsNot Nothing Then
                reader.Close()
            End If
            reader = Nothing

            If cmd IsNot Nothing Then
                cmd.Dispose()
            End If
            cmd = Nothing

            ' Close then Dispose releases the connection opened at the start of this call; no
            ' connection is shared between calls.
            If connection IsNot Nothing Then
                connection.Close()
                connection.Dispose()
            End If
            connection = Nothing
        End Try

        Return retValue

    End Function
End Class
