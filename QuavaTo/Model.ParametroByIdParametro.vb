' Looks up one parameter definition for one device in the SQLite database and builds a Parameter
' from it, or returns Nothing when no row matches or the query fails. One SQL statement gathers
' the parameter from up to three definition levels of the device's model record and merges them
' column by column. A value at the model-id level wins over the model-code level, which wins over
' the family level. The reader copies each column into a nullable local and passes them all to the
' Parameter constructor. Connection, command and reader are created and released inside each call.
Imports System.Data.SQLite
Imports Common
Imports Common.Utility

Partial Public Class Model

#Region "select"

#Region ""
    ''' <summary>
    ''' Returns the first merged row for the device and parameter ids, with the description taken
    ''' from the column named by culture. The idParametro argument is reused to hold the id read
    ''' from the result; being ByVal, the caller's variable is untouched.
    ''' </summary>
    Shared Function selectParametroByIdParametro(ByVal idDispositivo As Long, ByVal idParametro As Long, ByVal culture As String) As Parameter

        Dim cOpen As SQLiteConnection = Nothing
        Dim cmdSQL As SQLiteCommand = Nothing

        Dim dr As SQLiteDataReader = Nothing

        ' Each _Idx local receives one result column; nullable types let a database NULL reach the
        ' constructor as Nothing rather than as a default number.
        Dim indirizzoNodo_Idx As Long? = Nothing
        Dim protocolloModbus_Idx As Long? = Nothing
        Dim descrizioneParametro_Idx As String = Nothing
        Dim tipo_Idx As String = Nothing
        Dim um_Idx As String = Nothing
        Dim funzioneLettura_Idx As Int16? = Nothing
        Dim indirizzoModbusParametro_Idx As String = Nothing
        Dim indirizzoAbilitazioneAreaMemoriaModem_Idx As String = Nothing
        Dim valoreAbilitazioneAreaMemoriaModem_Idx As Long? = Nothing
        Dim indirizzoSelezioneAreaMemoriaModem_Idx As String = Nothing
        Dim valoreSelezioneAreaMemoriaModem_Idx As Long? = Nothing
        Dim codiceParametro_Idx As String = Nothing
        Dim indirizzoModbus_Idx As String = Nothing
        Dim lunghezza_Idx As Long? = Nothing
        Dim formato_Idx As String = Nothing
        Dim idParametroEnumeratore_Idx As Long? = Nothing
        Dim scala_Idx As Long? = Nothing
        Dim valoreMin_Idx As Long? = Nothing
        Dim valoreMax_Idx As Long? = Nothing
        Dim valoreDefault_Idx As String = Nothing
        Dim livelloAccesso_Idx As String = Nothing
        Dim indirizzo_Idx As String = Nothing
        Dim funzionescrittura_Idx As Long? = Nothing
        Dim mask_Idx As String = Nothing
        ' valoreLetto_Idx and valoreScalato_Idx are never assigned below, so the constructor
        ' always receives Nothing for them.
        Dim valoreLetto_Idx As Long? = Nothing
        Dim valoreScalato_Idx As Double? = Nothing
        Dim idMenuParametroCkb_Idx As Long? = Nothing
        ' Starts at 0 to match the query's ELSE 0 for Psw, the only CASE whose fallback is not
        ' NULL.
        Dim psw_Idx As Integer = 0

        ' Remains Nothing when the query returns no rows and is reset to Nothing on any exception,
        ' so Nothing is both the not-found and the failure result.
        Dim parametro As Parameter = Nothing

        Try
            ' A new connection is opened for every call from the application settings string and
            ' is closed again in Finally.
            cOpen = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            cOpen.Open()

            cmdSQL = New SQLiteCommand(cOpen)

            cmdSQL.CommandType = CommandType.Text

            ' {0} is the culture name wrapped in square brackets with any ] doubled, so SQLite
            ' reads it as one quoted column identifier of Parametro; for culture "en" the
            ' description CASE reads P1.[en], P2.[en], P3.[en]. {1} and {2} come from Long values,
            ' so they expand to plain integers. The inner UNION finds the (IdParametro,
            ' CodiceParametro) pairs defined for the device at the model-id, model-code and family
            ' levels; each outer LEFT JOIN fetches that pair from one level, and every CASE takes
            ' the first non-NULL of P1, P2, P3.
            cmdSQL.CommandText = String.Format("SELECT 	D.IdDispositivo, 
		D.IndirizzoNodo, 
		C.ProtocolloModbus, 
		CASE  
			WHEN P1.{0} IS NOT NULL THEN P1.{0} 
			WHEN P2.{0} IS NOT NULL THEN P2.{0} 
			WHEN P3.{0} IS NOT NULL THEN P3.{0} 
			ELSE NULL  
		END AS DescrizioneParametro, 
		CASE  
			WHEN P1.Tipo IS NOT NULL THEN P1.Tipo 
			WHEN P2.Tipo IS NOT NULL THEN P2.Tipo 
			WHEN P3.Tipo IS NOT NULL THEN P3.Tipo 
			ELSE NULL  
		END AS Tipo, 
		CASE  
			WHEN P1.UM IS NOT NULL THEN P1.UM 
			WHEN P2.UM IS NOT NULL THEN P2.UM 
			WHEN P3.UM IS NOT NULL THEN P3.UM 
			ELSE NULL  
		END AS UM, 
		MD.FunzioneLettura, 
		MD.IndirizzoModbusParametro, 
		MD.IndirizzoAbilitazioneAreaMemoriaModem, 
		MD.ValoreAbilitazioneAreaMemoriaModem, 
		MD.IndirizzoSelezioneAreaMemoriaModem, 
		MD.ValoreSelezioneAreaMemoriaModem, 
		CASE  
			WHEN P1.IdParametro IS NOT NULL THEN P1.IdParametro 
			WHEN P2.IdParametro IS NOT NULL THEN P2.IdParametro 
			WHEN P3.IdParametro IS NOT NULL THEN P3.IdParametro 
			ELSE NULL  
		END AS IdParametro, 
		CASE  
			WHEN P1.CodiceParametro IS NOT NULL THEN P1.CodiceParametro 
			WHEN P2.CodiceParametro IS NOT NULL THEN P2.CodiceParametro 
			WHEN P3.CodiceParametro IS NOT NULL THEN P3.CodiceParametro 
			ELSE NULL  
		END AS CodiceParametro, 
		CASE  
			WHEN P1.IndirizzoModbus IS NOT NULL THEN P1.IndirizzoModbus 
			WHEN P2.IndirizzoModbus IS NOT NULL THEN P2.IndirizzoModbus 
			WHEN P3.IndirizzoModbus IS NOT NULL THEN P3.IndirizzoModbus 
			ELSE NULL  
		END AS IndirizzoModbus, 
		CASE  
			WHEN P1.Lunghezza IS NOT NULL THEN P1.Lunghezza 
			WHEN P2.Lunghezza IS NOT NULL THEN P2.Lunghezza 
			WHEN P3.Lunghezza IS NOT NULL THEN P3.Lunghezza 
			ELSE NULL  
		END AS Lunghezza, 
		CASE  
			WHEN P1.Formato IS NOT NULL THEN P1.Formato 
			WHEN P2.Formato IS NOT NULL THEN P2.Formato 
			WHEN P3.Formato IS NOT NULL THEN P3.Formato 
			ELSE NULL  
		END AS Formato, 
		CASE  
			WHEN P1.IdParametroEnumeratore IS NOT NULL THEN P1.IdParametroEnumeratore 
			WHEN P2.IdParametroEnumeratore IS NOT NULL THEN P2.IdParametroEnumeratore 
			WHEN P3.IdParametroEnumeratore IS NOT NULL THEN P3.IdParametroEnumeratore 
			ELSE NULL  
		END AS IdParametroEnumeratore, 
		CASE  
			WHEN P1.Scala IS NOT NULL THEN P1.Scala 
			WHEN P2.Scala IS NOT NULL THEN P2.Scala 
			WHEN P3.Scala IS NOT NULL THEN P3.Scala 
			ELSE NULL  
		END AS Scala, 
		CASE  
			WHEN P1.ValoreMin IS NOT NULL THEN P1.ValoreMin 
			WHEN P2.ValoreMin IS NOT NULL THEN P2.ValoreMin 
			WHEN P3.ValoreMin IS NOT NULL THEN P3.ValoreMin 
			ELSE NULL  
		END AS ValoreMin, 
		CASE  
			WHEN P1.ValoreMax IS NOT NULL THEN P1.ValoreMax 
			WHEN P2.ValoreMax IS NOT NULL THEN P2.ValoreMax 
			WHEN P3.ValoreMax IS NOT NULL THEN P3.ValoreMax 
			ELSE NULL  
		END AS ValoreMax, 
		CASE  
			WHEN P1.ValoreDefault IS NOT NULL THEN P1.ValoreDefault 
			WHEN P2.ValoreDefault IS NOT NULL THEN P2.ValoreDefault 
			WHEN P3.ValoreDefault IS NOT NULL THEN P3.ValoreDefault 
			ELSE NULL  
		END AS ValoreDefault, 
		CASE  
			WHEN P1.LivelloAccesso IS NOT NULL THEN P1.LivelloAccesso 
			WHEN P2.LivelloAccesso IS NOT NULL THEN P2.LivelloAccesso 
			WHEN P3.LivelloAccesso IS NOT NULL THEN P3.LivelloAccesso 
			ELSE NULL  
		END AS LivelloAccesso, 
		CASE  
			WHEN P1.Indirizzo IS NOT NULL THEN P1.Indirizzo 
			WHEN P2.Indirizzo IS NOT NULL THEN P2.Indirizzo 
			WHEN P3.Indirizzo IS NOT NULL THEN P3.Indirizzo 
			ELSE NULL  
		END AS Indirizzo, 
		CASE  
			WHEN P1.FunzioneScrittura IS NOT NULL THEN P1.FunzioneScrittura 
			WHEN P2.FunzioneScrittura IS NOT NULL THEN P2.FunzioneScrittura 
			WHEN P3.FunzioneScrittura IS NOT NULL THEN P3.FunzioneScrittura 
			ELSE NULL  
		END AS FunzioneScrittura, 
		CASE  
			WHEN P1.Mask IS NOT NULL THEN P1.Mask 
			WHEN P2.Mask IS NOT NULL THEN P2.Mask 
			WHEN P3.Mask IS NOT NULL THEN P3.Mask 
			ELSE NULL  
		END AS Mask, 
		CASE  
			WHEN P1.IdMenuParametroCkb IS NOT NULL THEN P1.IdMenuParametroCkb 
			WHEN P2.IdMenuParametroCkb IS NOT NULL THEN P2.IdMenuParametroCkb 
			WHEN P3.IdMenuParametroCkb IS NOT NULL THEN P3.IdMenuParametroCkb 
			ELSE NULL  
		END AS IdMenuParametroCkb, 
		CASE  
			WHEN P1.Psw IS NOT NULL THEN P1.Psw 
			WHEN P2.Psw IS NOT NULL THEN P2.Psw 
			WHEN P3.Psw IS NOT NULL THEN P3.Psw 
			ELSE 0  
		END AS Psw 
		FROM ( 
		        SELECT P.IdParametro,P.CodiceParametro 
				FROM Dispositivo AS D 
							INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello 
							INNER JOIN (SELECT * FROM Parametro WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS P ON MO.IdModello=P.IdModello 
				WHERE D.IdDispositivo={1} AND P.IdParametro={2} 
		            UNION 
				SELECT P.IdParametro,P.CodiceParametro 
				FROM Dispositivo AS D 
							INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello 
							INNER JOIN (SELECT * FROM Parametro WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS P ON MO.CodiceModello=P.CodiceModello 
				WHERE D.IdDispositivo={1} AND P.IdParametro={2} 
		            UNION 
				SELECT P.IdParametro,P.CodiceParametro 
				FROM Dispositivo AS D 
							INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello 
							INNER JOIN (SELECT * FROM Parametro WHERE CodiceModello IS NULL AND IdModello IS NULL) AS P ON MO.IdFamiglia=P.IdFamiglia 
				WHERE D.IdDispositivo={1} AND P.IdParametro={2}) AS P 
			INNER JOIN Dispositivo AS D ON P.IdParametro=P.IdParametro 
			INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale 
			INNER JOIN Modello AS MD ON D.IdModello=MD.IdModello 
			LEFT JOIN (SELECT * FROM Parametro WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS P1 ON MD.IdModello=P1.IdModello AND P.IdParametro=P1.IdParametro AND P.CodiceParametro=P1.CodiceParametro 
			LEFT JOIN (SELECT * FROM Parametro WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS P2 ON MD.CodiceModello=P2.CodiceModello AND P.IdParametro=P2.IdParametro AND P.CodiceParametro=P2.CodiceParametro 
			LEFT JOIN (SELECT * FROM Parametro WHERE CodiceModello IS NULL AND IdModello IS NULL) AS P3 ON MD.IdFamiglia=P3.IdFamiglia AND P.IdParametro=P3.IdParametro AND P.CodiceParametro=P3.CodiceParametro 
		 WHERE D.IdDispositivo={1} AND P.IdParametro={2} 
		 ORDER BY CodiceParametro", "[" & culture.Replace("]", "]]") & "]", idDispositivo.ToString, idParametro.ToString)

            ' The outer rows are tied to the requested device by the final WHERE on
            ' D.IdDispositivo. More than one row can come back when the levels hold the same
            ' IdParametro with different CodiceParametro values; ORDER BY CodiceParametro puts the
            ' lowest code first, and only that row is used. UNION already drops pairs repeated
            ' across levels.
            dr = cmdSQL.ExecuteReader

            If dr IsNot Nothing Then

                While dr.Read

                    With dr

                        ' Ordinals follow the SELECT list: 0 is IdDispositivo, which is not read
                        ' because the idDispositivo argument is passed on instead, and 1 to 27
                        ' follow the select order.
                        If Not .IsDBNull(1) Then
                            indirizzoNodo_Idx = .GetInt64(1)
                        Else
                            indirizzoNodo_Idx = Nothing
                        End If

                        If Not .IsDBNull(2) Then
                            protocolloModbus_Idx = .GetInt64(2)
                        Else
                            protocolloModbus_Idx = Nothing
                        End If

                        ' This is the culture-specific column chosen through {0}; it is Nothing
                        ' when that column is NULL at every level.
                        If Not .IsDBNull(3) Then
                            descrizioneParametro_Idx = .GetString(3)
                        Else
                            descrizioneParametro_Idx = Nothing
                        End If

                        If Not .IsDBNull(4) Then
                            tipo_Idx = .GetString(4)
                        Else
                            tipo_Idx = Nothing
                        End If

                        ' UM is already merged in SQL: with P1.UM NULL, P2.UM 'bar' and P3.UM
                        ' 'kPa', the value read here is 'bar'.
                        If Not .IsDBNull(5) Then
                            um_Idx = .GetString(5)
                        Else
                            um_Idx = Nothing
                        End If

                        ' FunzioneLettura is read with GetInt16, unlike the other integer columns,
                        ' which use GetInt64.
                        If Not .IsDBNull(6) Then
                            funzioneLettura_Idx = .GetInt16(6)
                        Else
                            funzioneLettura_Idx = Nothing
                        End If

                        If Not .IsDBNull(7) Then
                            indirizzoModbusParametro_Idx = .GetString(7)
                        Else
                            indirizzoModbusParametro_Idx = Nothing
                        End If

                        If Not .IsDBNull(8) Then
                            indirizzoAbilitazioneAreaMemoriaModem_Idx = .GetString(8)
                        Else
                            indirizzoAbilitazioneAreaMemoriaModem_Idx = Nothing
                        End If

                        If Not .IsDBNull(9) Then
                            valoreAbilitazioneAreaMemoriaModem_Idx = .GetInt64(9)
                        Else
                            valoreAbilitazioneAreaMemoriaModem_Idx = Nothing
                        End If

                        If Not .IsDBNull(10) Then
                            indirizzoSelezioneAreaMemoriaModem_Idx = .GetString(10)
                        Else
                            indirizzoSelezioneAreaMemoriaModem_Idx = Nothing
                        End If

                        If Not .IsDBNull(11) Then
                            valoreSelezioneAreaMemoriaModem_Idx = .GetInt64(11)
                        Else
                            valoreSelezioneAreaMemoriaModem_Idx = Nothing
                        End If

                        ' A NULL id, which only happens when no level row joined, is stored as 0
                        ' rather than Nothing because idParametro is a plain Long.
                        If Not .IsDBNull(12) Then
                            idParametro = .GetInt64(12)
                        Else
                            idParametro = 0
                        End If

                        If Not .IsDBNull(13) Then
                            codiceParametro_Idx = .GetString(13)
                        Else
                            codiceParametro_Idx = Nothing
                        End If

                        If Not .IsDBNull(14) Then
                            indirizzoModbus_Idx = .GetString(14)
                        Else
                            indirizzoModbus_Idx = Nothing
                        End If

                        If Not .IsDBNull(15) Then
                            lunghezza_Idx = .GetInt64(15)
                        Else
                            lunghezza_Idx = Nothing
                        End If

                        If Not .IsDBNull(16) Then
                            formato_Idx = .GetString(16)
                        Else
                            formato_Idx = Nothing
                        End If

                        If Not .IsDBNull(17) Then
                            idParametroEnumeratore_Idx = .GetInt64(17)
                        Else
                            idParametroEnumeratore_Idx = Nothing
                        End If

                        If Not .IsDBNull(18) Then
                            scala_Idx = .GetInt64(18)
                        Else
                            scala_Idx = Nothing
                        End If

                        If Not .IsDBNull(19) Then
                            valoreMin_Idx = .GetInt64(19)
                        Else
                            valoreMin_Idx = Nothing
                        End If

                        If Not .IsDBNull(20) Then
                            valoreMax_Idx = .GetInt64(20)
                        Else
                            valoreMax_Idx = Nothing
                        End If

                        If Not .IsDBNull(21) Then
                            valoreDefault_Idx = .GetString(21)
                        Else
                            valoreDefault_Idx = Nothing
                        End If

                        If Not .IsDBNull(22) Then
                            livelloAccesso_Idx = .GetString(22)
                        Else
                            livelloAccesso_Idx = Nothing
                        End If

                        If Not .IsDBNull(23) Then
                            indirizzo_Idx = .GetString(23)
                        Else
                            indirizzo_Idx = Nothing
                        End If

                        If Not .IsDBNull(24) Then
                            funzionescrittura_Idx = .GetInt64(24)
                        Else
                            funzionescrittura_Idx = Nothing
                        End If

                        If Not .IsDBNull(25) Then
                            mask_Idx = .GetString(25)
                        Else
                            mask_Idx = Nothing
                        End If

                        If Not .IsDBNull(26) Then
                            idMenuParametroCkb_Idx = .GetInt64(26)
                        Else
                            idMenuParametroCkb_Idx = Nothing
                        End If

                        ' Psw is read as Int64 and narrowed with CInt; a stored value outside the
                        ' Integer range throws OverflowException, which the Catch turns into a
                        ' Nothing result.
                        If Not .IsDBNull(27) Then
                            psw_Idx = CInt(.GetInt64(27))
                        Else
                            psw_Idx = 0
                        End If

                        ' Arguments are positional, so their order must match the Parameter
                        ' constructor; the literal Nothing sits between valoreLetto_Idx and
                        ' valoreScalato_Idx.
                        parametro = New Parameter(idDispositivo, indirizzoNodo_Idx, protocolloModbus_Idx, descrizioneParametro_Idx, tipo_Idx, um_Idx, funzioneLettura_Idx, indirizzoModbusParametro_Idx,
                                      indirizzoAbilitazioneAreaMemoriaModem_Idx, valoreAbilitazioneAreaMemoriaModem_Idx, indirizzoSelezioneAreaMemoriaModem_Idx, valoreSelezioneAreaMemoriaModem_Idx, idParametro,
                                      codiceParametro_Idx, indirizzoModbus_Idx, lunghezza_Idx, formato_Idx, idParametroEnumeratore_Idx, scala_Idx, valoreMin_Idx, valoreMax_Idx,
                                      valoreDefault_Idx, livelloAccesso_Idx, indirizzo_Idx, funzionescrittura_Idx, mask_Idx, valoreLetto_Idx, Nothing, valoreScalato_Idx, idMenuParametroCkb_Idx, psw_Idx)

                        ' The constructor result is never Nothing here, so this leaves the loop
                        ' after the first row and later rows are ignored.
                        If parametro IsNot Nothing Then
                            Exit While
                        End If

                    End With

                End While

            End If

        Catch ex As Exception

            ' Any failure, including a culture value that names no existing column and so makes
            ' the SQL invalid, yields Nothing after the method identity, message and stack trace
            ' are logged.
            parametro = Nothing

            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))

        Finally

            ' Released in dependency order, reader before command and command before connection;
            ' each Nothing check covers an exception thrown before that object was created.
            If dr IsNot Nothing Then
                dr.Close()
            End If

            dr = Nothing


            If cmdSQL IsNot Nothing Then
                cmdSQL.Dispose()
            End If

            cmdSQL = Nothing


            If cOpen IsNot Nothing Then
                cOpen.Close()
                cOpen.Dispose()
            End If

            cOpen = Nothing

        End Try

        ' Returns the Parameter built from the first row, or Nothing when no row matched or an
        ' error occurred.
        Return parametro

    End Function

#End Region

#End Region


End Class
