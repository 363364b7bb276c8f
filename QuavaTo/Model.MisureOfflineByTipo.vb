' Reads offline-measure definitions and the matching measure menus for a device from the local
' SQLite database, and answers yes/no checks about which measures a model or device has. Each
' method is independent: it opens its own connection from My.Settings.QuavaToConnectionString,
' runs one parameterized query, maps the rows and closes reader, command and connection in its
' Finally block. Measure attributes come from up to three layers of Misura rows (model-specific by
' IdModello, by CodiceModello, by IdFamiglia), and the most specific non-null value wins per
' column. Failures are logged through _log; list methods then return Nothing and check methods
' return False.
Imports System.Text
Imports System.Collections.ObjectModel
Imports log4net
Imports Common


Partial Public Class Model


#Region "MeasureOffline"

    ''' <summary>
    ''' Returns the offline measures of the given Tipo for the device, with text columns taken from
    ''' the culture-named column. The result is an empty collection when nothing matches, and
    ''' Nothing when any step fails, including a rejected culture.
    ''' </summary>
    Public Shared Function selectMisureOfflineByTipo(ByVal idDispositivo As Long, ByVal vTipo As Integer, ByVal culture As String) As ObservableCollection(Of MeasureOffline)

        Dim oConnection As SQLite.SQLiteConnection = Nothing
        Dim oCmd As SQLite.SQLiteCommand = Nothing
        Dim oReader As SQLite.SQLiteDataReader = Nothing

        ' These row buffers live outside the loop, so every column has an Else branch that resets
        ' it; without the reset a NULL column would keep the previous row's value.
        Dim _idMisura As Long? = Nothing
        Dim _strDescrizione As String = Nothing
        Dim _strDescrizioneErrore As String = Nothing

        Dim _strFormato As String = Nothing
        Dim _strMask As String = Nothing
        Dim _nScala As Long? = Nothing
        Dim _nPrecisione As Short? = Nothing
        Dim _tipo As Long? = Nothing
        Dim _indice As Long? = Nothing

        Dim _strUM As String = Nothing
        Dim _nLunghezza As Short? = Nothing
        Dim _idMisuraEnumeratore As Long? = Nothing

        Dim _misure As ObservableCollection(Of MeasureOffline) = Nothing
        Dim obj As MeasureOffline = Nothing

        Try
            oConnection = New SQLite.SQLiteConnection(My.Settings.QuavaToConnectionString)
            oConnection.Open()

            oCmd = New SQLite.SQLiteCommand(oConnection)
            oCmd.CommandType = CommandType.Text

            ' The culture is inserted into the SQL as a column name, because a parameter cannot
            ' stand for an identifier, so it must match ^\w+$ (letters, digits, underscore only).
            ' For example "en" passes and selects MM1.en and MM1.enBreve, while "en-US" fails on
            ' the hyphen. The exception is caught by this method's own Catch, so the caller gets
            ' Nothing and a log entry.
            If culture Is Nothing OrElse Not System.Text.RegularExpressions.Regex.IsMatch(culture, "^\w+$") Then
                Throw New ArgumentException("culture")
            End If

            ' Column order is fixed and the reader below depends on it: 0 IdDispositivo, 1
            ' IdMisura, 2 IndiceMisura, 3 Descrizione, 4 DescrizioneBreve, 5 Formato, 6 Scala, 7
            ' Mask, 8 Precisione, 9 Tipo, 10 UM, 11 Lunghezza, 12 IdMisuraEnumeratore. Each CASE
            ' tries MM1 (model), then MM2 (model code), then MM3 (family), column by column. If
            ' the model row has Formato NULL and the family row has a value, the family's Formato
            ' is used even when other columns come from the model row. The LEFT JOINs keep a
            ' ModelloMisuraOffline row that has no Misura definition, with its attributes NULL.
            oCmd.CommandText = String.Format("SELECT D.IdDispositivo,		MMO.IdMisura,       MMO.IndiceMisura,        CASE			WHEN MM1.{0} IS NOT NULL THEN MM1.{0}			WHEN MM2.{0} IS NOT NULL THEN MM2.{0}			WHEN MM3.{0} IS NOT NULL THEN MM3.{0}			ELSE NULL       END AS Descrizione,        CASE			WHEN MM1.{0}Breve IS NOT NULL THEN MM1.{0}Breve			WHEN MM2.{0}Breve IS NOT NULL THEN MM2.{0}Breve			WHEN MM3.{0}Breve IS NOT NULL THEN MM3.{0}Breve			ELSE NULL       END AS DescrizioneBreve,		CASE			WHEN MM1.Formato IS NOT NULL THEN MM1.Formato			WHEN MM2.Formato IS NOT NULL THEN MM2.Formato			WHEN MM3.Formato IS NOT NULL THEN MM3.Formato			ELSE NULL       END AS Formato,		CASE			WHEN MM1.Scala IS NOT NULL THEN MM1.Scala			WHEN MM2.Scala IS NOT NULL THEN MM2.Scala			WHEN MM3.Scala IS NOT NULL THEN MM3.Scala			ELSE NULL       END AS Scala,		CASE			WHEN MM1.Mask IS NOT NULL THEN MM1.Mask			WHEN MM2.Mask IS NOT NULL THEN MM2.Mask			WHEN MM3.Mask IS NOT NULL THEN MM3.Mask			ELSE NULL        END AS Mask,		CASE			WHEN MM1.Precisione IS NOT NULL THEN MM1.Precisione			WHEN MM2.Precisione IS NOT NULL THEN MM2.Precisione			WHEN MM3.Precisione IS NOT NULL THEN MM3.Precisione			ELSE NULL        END AS Precisione,        MMO.Tipo, " & vbCrLf &
                                             "		 CASE			WHEN MM1.UM IS NOT NULL THEN MM1.UM			WHEN MM2.UM IS NOT NULL THEN MM2.UM			WHEN MM3.UM IS NOT NULL THEN MM3.UM			ELSE NULL        END AS UM, " & vbCrLf &
                                             "        CASE" & vbCrLf &
                                             "	        WHEN MM1.Lunghezza IS NOT NULL THEN MM1.Lunghezza	        WHEN MM2.Lunghezza IS NOT NULL THEN MM2.Lunghezza 	        WHEN MM3.Lunghezza IS NOT NULL THEN MM3.Lunghezza	        ELSE NULL" & vbCrLf &
                                             "        END AS Lunghezza,         CASE " & vbCrLf &
                                             "	        WHEN MM1.IdMisuraEnumeratore IS NOT NULL THEN MM1.IdMisuraEnumeratore 	        WHEN MM2.IdMisuraEnumeratore IS NOT NULL THEN MM2.IdMisuraEnumeratore 	        WHEN MM3.IdMisuraEnumeratore IS NOT NULL THEN MM3.IdMisuraEnumeratore 	        ELSE NULL " & vbCrLf &
                                             "        END AS IdMisuraEnumeratore " & vbCrLf &
                                             "FROM Dispositivo AS D 	INNER JOIN Modello AS M ON D.IdModello=M.IdModello                        INNER JOIN ModelloMisuraOffline AS MMO ON M.IdModello=MMO.IdModello                        LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS MM1 ON M.IdModello=MM1.IdModello AND MMO.IdMisura=MM1.IdMisura                        LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS MM2 ON M.CodiceModello=MM2.CodiceModello AND MMO.IdMisura=MM2.IdMisura                        LEFT JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL) AS MM3 ON M.IdFamiglia=MM3.IdFamiglia AND MMO.IdMisura=MM3.IdMisura " & vbCrLf &
                                             "WHERE D.IdDispositivo=@idDispositivo AND MMO.Tipo=@tipo", culture)
            oCmd.Parameters.AddWithValue("@idDispositivo", idDispositivo)
            oCmd.Parameters.AddWithValue("@tipo", vTipo)

            oReader = oCmd.ExecuteReader()

            ' The collection is created before the first Read, so a query with no rows returns an
            ' empty collection, not Nothing.
            If Not (oReader Is Nothing) Then

                _misure = New ObservableCollection(Of MeasureOffline)
                Do While oReader.Read()

                    With oReader

                        ' Column 0 (device id) is never read, because the device id comes from the
                        ' argument.
                        If Not (.IsDBNull(1)) Then
                            _idMisura = .GetInt64(1)
                        Else
                            _idMisura = Nothing
                        End If

                        If Not (.IsDBNull(2)) Then
                            _indice = .GetInt64(2)
                        Else
                            _indice = Nothing
                        End If

                        If Not (.IsDBNull(3)) Then
                            _strDescrizione = .GetString(3)
                        Else
                            _strDescrizione = Nothing
                        End If

                        If Not (.IsDBNull(4)) Then
                            _strDescrizioneErrore = .GetString(4)
                        Else
                            _strDescrizioneErrore = Nothing
                        End If

                        If Not (.IsDBNull(5)) Then
                            _strFormato = .GetString(5)
                        Else
                            _strFormato = Nothing
                        End If

                        If Not (.IsDBNull(6)) Then
                            _nScala = .GetInt64(6)
                        Else
                            _nScala = Nothing
                        End If

                        If Not (.IsDBNull(7)) Then
                            _strMask = .GetString(7)
                        Else
                            _strMask = Nothing
                        End If

                        If Not (.IsDBNull(8)) Then
                            _nPrecisione = .GetInt16(8)
                        Else
                            _nPrecisione = Nothing
                        End If

                        If Not (.IsDBNull(9)) Then
                            _tipo = .GetInt64(9)
                        Else
                            _tipo = Nothing
                        End If

                        If Not (.IsDBNull(10)) Then
                            _strUM = .GetString(10)
                        Else
                            _strUM = Nothing
                        End If

                        If Not (.IsDBNull(11)) Then
                            _nLunghezza = .GetInt16(11)
                        Else
                            _nLunghezza = Nothing
                        End If

                        If Not (.IsDBNull(12)) Then
                            _idMisuraEnumeratore = .GetInt64(12)
                        Else
                            _idMisuraEnumeratore = Nothing
                        End If

                        ' Tipo adds a suffix to both descriptions: 0 adds nothing, 1 " (AVG)", 2 "
                        ' (MAX)", 3 " (MIN)", and any other value leaves them as they are. For
                        ' example "Pressione" with Tipo 2 becomes "Pressione (MAX)". String.Concat
                        ' treats Nothing as empty, so a NULL description becomes just " (MAX)".
                        ' The WHERE clause filters on MMO.Tipo=@tipo, so every row in one call
                        ' gets the same suffix.
                        If _tipo.HasValue Then

                            Select Case _tipo

                                Case 0

                                Case 1

                                    _strDescrizione = String.Concat(_strDescrizione, " (AVG)")
                                    _strDescrizioneErrore = String.Concat(_strDescrizioneErrore, " (AVG)")

                                Case 2

                                    _strDescrizione = String.Concat(_strDescrizione, " (MAX)")
                                    _strDescrizioneErrore = String.Concat(_strDescrizioneErrore, " (MAX)")

                                Case 3

                                    _strDescrizione = String.Concat(_strDescrizione, " (MIN)")
                                    _strDescrizioneErrore = String.Concat(_strDescrizioneErrore, " (MIN)")

                            End Select

                        End If


                        ' Only the device id, measure id, description, index and type go through
                        ' the constructor. The formatting attributes are set afterwards through
                        ' properties and may each be Nothing.
                        obj = New MeasureOffline(idDispositivo, _idMisura, _strDescrizione, _indice, _tipo)


                        obj.Formato = _strFormato
                        obj.Scala = _nScala
                        obj.Mask = _strMask
                        obj.Precisione = _nPrecisione

                        obj.UM = _strUM
                        obj.Lunghezza = _nLunghezza
                        obj.IdMisuraEnumeratore = _idMisuraEnumeratore

                        _misure.Add(obj)

                    End With

                Loop

            End If

        Catch ex As Exception

            ' Rows added before the failure are dropped, so callers never receive a partly filled
            ' list.
            _misure = Nothing

            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))

        Finally

            ' The Finally block runs on success and on failure. It closes the reader before
            ' disposing the command and closing the connection, and each step is guarded because
            ' an earlier failure can leave any of them Nothing.
            If Not (oReader Is Nothing) Then
                oReader.Close()
            End If
            oReader = Nothing

            If Not (oCmd Is Nothing) Then
                oCmd.Dispose()
            End If
            oCmd = Nothing

            If Not (oConnection Is Nothing) Then
                oConnection.Close()
                oConnection.Dispose()
            End If
            oConnection = Nothing

        End Try

        Return _misure

    End Function

    ''' <summary>
    ''' Returns True when ModelloMisuraOffline has at least one row for the model, whatever its
    ''' Tipo. A database error also yields False, so the caller cannot tell "none" from "failed".
    ''' </summary>
    Public Shared Function existModelloMisuraOffline(ByVal idModello As Long) As Boolean

        Dim oResult As Boolean = False

        Dim oConnection As SQLite.SQLiteConnection = Nothing
        Dim oCmd As SQLite.SQLiteCommand = Nothing
        Dim oReader As SQLite.SQLiteDataReader = Nothing

        Try
            oConnection = New SQLite.SQLiteConnection(My.Settings.QuavaToConnectionString)
            oConnection.Open()

            oCmd = New SQLite.SQLiteCommand(oConnection)
            oCmd.CommandType = CommandType.Text
            oCmd.CommandText = "SELECT COUNT(*) AS C FROM ModelloMisuraOffline WHERE IdModello=@idModello"
            oCmd.Parameters.AddWithValue("@idModello", idModello)

            ' COUNT(*) returns exactly one row. The loop reads it once and stops as soon as the
            ' count is above zero.
            oReader = oCmd.ExecuteReader()

            If Not (oReader Is Nothing) Then
                Do While oReader.Read()
                    If Not (oReader.IsDBNull(0)) AndAlso oReader.GetInt64(0) > 0 Then
                        oResult = True
                        Exit Do
                    End If
                Loop
            End If

        Catch ex As Exception
            oResult = False
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally

            If Not (oReader Is Nothing) Then
                oReader.Close()
            End If
            oReader = Nothing

            If Not (oCmd Is Nothing) Then
                oCmd.Dispose()
            End If
            oCmd = Nothing

            If Not (oConnection Is Nothing) Then
                oConnection.Close()
                oConnection.Dispose()
            End If
            oConnection = Nothing

        End Try

        Return oResult

    End Function

    ''' <summary>
    ''' Same check as existModelloMisuraOffline but limited to one Tipo. For example, a model with
    ''' only Tipo 1 rows gives True for tipo 1 and False for tipo 2.
    ''' </summary>
    Public Shared Function existModelloMisuraOfflineByTipo(ByVal idModello As Long, ByVal tipo As Integer) As Boolean

        Dim oResult As Boolean = False

        Dim oConnection As SQLite.SQLiteConnection = Nothing
        Dim oCmd As SQLite.SQLiteCommand = Nothing
        Dim oReader As SQLite.SQLiteDataReader = Nothing

        Try
            oConnection = New SQLite.SQLiteConnection(My.Settings.QuavaToConnectionString)
            oConnection.Open()

            oCmd = New SQLite.SQLiteCommand(oConnection)
            oCmd.CommandType = CommandType.Text
            oCmd.CommandText = "SELECT COUNT(*) AS C FROM ModelloMisuraOffline WHERE IdModello=@idModello AND Tipo=@tipo"
            oCmd.Parameters.AddWithValue("@idModello", idModello)
            oCmd.Parameters.AddWithValue("@tipo", tipo)

            oReader = oCmd.ExecuteReader()

            If Not (oReader Is Nothing) Then
                Do While oReader.Read()
                    If Not (oReader.IsDBNull(0)) AndAlso oReader.GetInt64(0) > 0 Then
                        oResult = True
                        Exit Do
                    End If
                Loop
            End If

        Catch ex As Exception
            oResult = False
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally

            If Not (oReader Is Nothing) Then
                oReader.Close()
            End If
            oReader = Nothing

            If Not (oCmd Is Nothing) Then
                oCmd.Dispose()
            End If
            oCmd = Nothing

            If Not (oConnection Is Nothing) Then
                oConnection.Close()
                oConnection.Dispose()
            End If
            oConnection = Nothing

        End Try

        Return oResult

    End Function

    ''' <summary>
    ''' Tells whether measure idMisura is defined for the device's model at any of the three Misura
    ''' layers (model, model code, family). It starts from a device id rather than a model id and
    ''' does not look at ModelloMisuraOffline. A device with no matching Dispositivo or Modello row
    ''' gives False.
    ''' </summary>
    Public Shared Function existModelloMisuraByMisura(ByVal idDispositivo As Long, ByVal idMisura As Long) As Boolean

        Dim oResult As Boolean = False

        Dim oConnection As SQLite.SQLiteConnection = Nothing
        Dim oCmd As SQLite.SQLiteCommand = Nothing
        Dim oReader As SQLite.SQLiteDataReader = Nothing

        Try
            oConnection = New SQLite.SQLiteConnection(My.Settings.QuavaToConnectionString)
            oConnection.Open()

            oCmd = New SQLite.SQLiteCommand(oConnection)
            oCmd.CommandType = CommandType.Text
            ' UNION removes duplicate ids, so a measure defined at both the model and family
            ' layers counts once; only "count greater than zero" matters here. The fragments are
            ' joined without explicit spaces, so the leading tabs and the vbCrLf are what separate
            ' the SQL keywords, and removing them would glue tokens together.
            oCmd.CommandText = "SELECT COUNT(1) " &
                               "FROM (Select M.IdMisura" &
                               "		FROM Dispositivo AS D" &
                               "					INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello" &
                               "					INNER JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS M ON MO.IdModello=M.IdModello" &
                               "		WHERE D.IdDispositivo=@idDispositivo " & vbCrLf &
                               "            UNION" &
                               "        Select M.IdMisura" &
                               "		FROM Dispositivo AS D" &
                               "					INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello" &
                               "					INNER JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS M ON MO.CodiceModello=M.CodiceModello" &
                               "		WHERE D.IdDispositivo=@idDispositivo" &
                               "            UNION" &
                               "        Select M.IdMisura" &
                               "		FROM Dispositivo AS D" &
                               "					INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello" &
                               "					INNER JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL) AS M ON MO.IdFamiglia=M.IdFamiglia" &
                               "		WHERE D.IdDispositivo=@idDispositivo) MM " &
                               " WHERE MM.IdMisura=@idMisura"
            ' The same @idDispositivo parameter is used by all three branches of the union, so it
            ' is bound once by name.
            oCmd.Parameters.AddWithValue("@idDispositivo", idDispositivo)
            oCmd.Parameters.AddWithValue("@idMisura", idMisura)

            oReader = oCmd.ExecuteReader()

            If Not (oReader Is Nothing) Then
                Do While oReader.Read()
                    If Not (oReader.IsDBNull(0)) AndAlso oReader.GetInt64(0) > 0 Then
                        oResult = True
                        Exit Do
                    End If
                Loop
            End If

        Catch ex As Exception
            oResult = False
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally

            If Not (oReader Is Nothing) Then
                oReader.Close()
            End If
            oReader = Nothing

            If Not (oCmd Is Nothing) Then
                oCmd.Dispose()
            End If
            oCmd = Nothing

            If Not (oConnection Is Nothing) Then
                oConnection.Close()
                oConnection.Dispose()
            End If
            oConnection = Nothing

        End Try

        Return oResult

    End Function

#End Region

#Region "MenuMeasureOffline"

    ''' <summary>
    ''' Returns the measure menus a device can show in offline mode, ordered by IdMenuMisura, with
    ''' the description taken from the culture-named column of MenuMisura. The result is an empty
    ''' collection when nothing matches and Nothing on any failure.
    ''' </summary>
    Public Shared Function selectMenuOffline(ByVal idDispositivo As Long, ByVal culture As String) As ObservableCollection(Of MenuMeasure)

        Dim oConnection As SQLite.SQLiteConnection = Nothing
        Dim oCmd As SQLite.SQLiteCommand = Nothing
        Dim oReader As SQLite.SQLiteDataReader = Nothing

        Dim oMenu As MenuMeasure = Nothing
        Dim _idMenuMisura As Long? = Nothing
        Dim _descrizione As String = Nothing
        Dim _nPsw As Integer = 0

        Dim oMenuMisure As ObservableCollection(Of MenuMeasure) = Nothing

        Try
            oConnection = New SQLite.SQLiteConnection(My.Settings.QuavaToConnectionString)
            oConnection.Open()


            oCmd = New SQLite.SQLiteCommand(oConnection)
            oCmd.CommandType = CommandType.Text

            ' The same identifier check as in selectMisureOfflineByTipo, because the culture
            ' becomes the column MU.{0}. A rejected value ends in the Catch block and returns
            ' Nothing.
            If culture Is Nothing OrElse Not System.Text.RegularExpressions.Regex.IsMatch(culture, "^\w+$") Then
                Throw New ArgumentException("culture")
            End If

            ' Each branch requires the device to join a Canale row and its model to have at least
            ' one ModelloMisuraOffline row (through the DISTINCT IdModello subquery). A device
            ' without offline measures therefore gets no menus. The three branches collect
            ' IdMenuMisura from the model, model-code and family layers, and UNION leaves each
            ' menu id once before it is joined to MenuMisura.
            oCmd.CommandText = String.Format("SELECT M.IdMenuMisura,MU.{0},MU.Psw " & vbCrLf &
                                             "FROM " & vbCrLf &
                                             "(SELECT M.IdMenuMisura " & vbCrLf &
                                             "	FROM Dispositivo AS D " & vbCrLf &
                                             "				INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf &
                                             "				INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf &
                                             "               INNER JOIN (SELECT DISTINCT IdModello FROM ModelloMisuraOffline) AS MMO ON MO.IdModello=MMO.IdModello " & vbCrLf &
                                             "				INNER JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS M ON MO.IdModello=M.IdModello " & vbCrLf &
                                             "         WHERE D.IdDispositivo=@idDispositivo " & vbCrLf &
                                             "          UNION " & vbCrLf &
                                             "       Select M.IdMenuMisura " & vbCrLf &
                                             "		FROM Dispositivo AS D " & vbCrLf &
                                             "					INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf &
                                             "					INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf &
                                             "                   INNER JOIN (SELECT DISTINCT IdModello FROM ModelloMisuraOffline) AS MMO ON MO.IdModello=MMO.IdModello " & vbCrLf &
                                             "					INNER JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS M ON MO.CodiceModello=M.CodiceModello " & vbCrLf &
                                             "		WHERE D.IdDispositivo=@idDispositivo " & vbCrLf &
                                             "		UNION " & vbCrLf &
                                             "		SELECT M.IdMenuMisura " & vbCrLf &
                                             "		FROM Dispositivo AS D " & vbCrLf &
                                             "					INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf &
                                             "					INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf &
                                             "                   INNER JOIN (SELECT DISTINCT IdModello FROM ModelloMisuraOffline) AS MMO ON MO.IdModello=MMO.IdModello " & vbCrLf &
                                             "					INNER JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL) AS M ON MO.IdFamiglia=M.IdFamiglia " & vbCrLf &
                                             "		WHERE D.IdDispositivo=@idDispositivo) AS M INNER JOIN MenuMisura AS MU ON M.IdMenuMisura=MU.IdMenuMisura " & vbCrLf &
                                             "ORDER BY M.IdMenuMisura", culture)
            oCmd.Parameters.AddWithValue("@idDispositivo", idDispositivo)

            oReader = oCmd.ExecuteReader()

            If Not (oReader Is Nothing) Then

                oMenuMisure = New ObservableCollection(Of MenuMeasure)

                ' The reader returns three columns: menu id, localized description and Psw.
                Do While oReader.Read()

                    With oReader

                        If Not (.IsDBNull(0)) Then
                            _idMenuMisura = .GetInt64(0)
                        Else
                            _idMenuMisura = Nothing
                        End If

                        If Not (.IsDBNull(1)) Then
                            _descrizione = .GetString(1)
                        Else
                            _descrizione = Nothing
                        End If

                        ' A NULL Psw is stored as 0. Because _nPsw is reset in both branches, no
                        ' value carries over between rows.
                        If Not (.IsDBNull(2)) Then
                            _nPsw = .GetInt32(2)
                        Else
                            _nPsw = 0
                        End If

                        oMenu = New MenuMeasure(_idMenuMisura, _descrizione, _nPsw, -1)
                        oMenuMisure.Add(oMenu)

                    End With

                Loop

            End If

        Catch ex As Exception
            ' As in the other list method, a failure discards the partial list and is only visible
            ' through the log.
            oMenuMisure = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally

            If Not (oReader Is Nothing) Then
                oReader.Close()
            End If
            oReader = Nothing

            If Not (oCmd Is Nothing) Then
                oCmd.Dispose()
            End If
            oCmd = Nothing

            If Not (oConnection Is Nothing) Then
                oConnection.Close()
                oConnection.Dispose()
            End If
            oConnection = Nothing

        End Try

        Return oMenuMisure

    End Function

#End Region

End Class
