' Loads the parameter list for one device from the SQLite database, turning each result row into a
' Parameter object. Each parameter's attributes can come from up to three definition levels. The
' single method builds the SQL text, runs it on a fresh connection, and maps the 28 result columns
' by position into constructor arguments. The culture picks the description column, and the code
' filter depends on whether a menu code is given. When a menu code is given, it also looks up that
' menu's group through selectMenuParametroByCodice and attaches it to each parameter, and any
' failure is logged and reported as Nothing rather than thrown.
Imports System.Collections.ObjectModel
Imports System.Data.SQLite
Imports System.Xml.Serialization
Imports QuavaTo.DBModel

Partial Public Class Model

    ''' <summary>
    ''' Returns the device's parameters ordered by CodiceParametro, an empty collection when no row
    ''' matches, or Nothing when any step throws, so callers must tell Nothing apart from empty.
    ''' culture names the description column to read, and codiceMenu narrows the result to one
    ''' menu's parameter codes.
    ''' </summary>
    Public Shared Function selectParametri(idDispositivo As Long, codiceMenu As String, culture As String) As ObservableCollection(Of Parameter)
        ' Connection, command and reader are declared outside the Try so the Finally block can
        ' release whichever of them was created before a failure.
        Dim sqlc As SQLiteConnection = Nothing
        Dim cmd As SQLiteCommand = Nothing
        Dim dr As SQLiteDataReader = Nothing
        Dim filter As String = String.Empty
        Dim response As ObservableCollection(Of Parameter) = Nothing
        ' These holders live outside the read loop and are reused for every row. Each column read
        ' below assigns its holder in both the value branch and the DBNull branch, so no value
        ' from an earlier row carries into the next Parameter.
        Dim IndirizzoNodoCol As Nullable(Of Long)
        Dim ProtocolloModbusCol As Nullable(Of Long)
        Dim DescrizioneParametroCol As String = Nothing
        Dim TipoCol As String = Nothing
        Dim PswCol As Integer = 0
        Dim UMCol As String = Nothing
        Dim FunzioneLetturaCol As Nullable(Of Short)
        Dim IndirizzoModbusParametroCol As String = Nothing
        Dim IndirizzoAbilitazioneAreaMemoriaModemCol As String = Nothing
        Dim ValoreAbilitazioneAreaMemoriaModemCol As Nullable(Of Long)
        Dim IndirizzoSelezioneAreaMemoriaModemCol As String = Nothing
        Dim ValoreSelezioneAreaMemoriaModemCol As Nullable(Of Long)
        Dim IdParametroCol As Nullable(Of Long)
        Dim CodiceParametroCol As String = Nothing
        Dim IndirizzoModbusCol As String = Nothing
        Dim LunghezzaCol As Nullable(Of Long)
        Dim FormatoCol As String = Nothing
        Dim IdParametroEnumeratoreCol As Nullable(Of Long)
        Dim ScalaCol As Nullable(Of Long)
        Dim ValoreMinCol As Nullable(Of Long)
        Dim ValoreMaxCol As Nullable(Of Long)
        Dim ValoreDefaultCol As String = Nothing
        Dim LivelloAccessoCol As String = Nothing
        Dim IndirizzoCol As String = Nothing
        Dim FunzioneScritturaCol As Nullable(Of Long)
        Dim InitialValue As Nullable(Of Double)
        Dim MaskCol As String = Nothing
        Dim IdMenuParametroCkbCol As Nullable(Of Long)
        Dim newParameter As Parameter = Nothing
        ' idGruppo is assigned only when a menu code is given, so without one it stays Nothing for
        ' every row.
        Dim idGruppo As Nullable(Of Long)

        Try
            ' With a menu code, only codes made of P followed by that code match. For codiceMenu
            ' "01" the pattern is P01%, which matches P0105 but not P0201. The code itself is
            ' bound as a parameter rather than pasted into the text.
            If codiceMenu IsNot Nothing AndAlso codiceMenu <> String.Empty Then
                filter = " AND P.CodiceParametro LIKE 'P' || @CodiceMenu || '%'"
            Else
                ' Without a menu code, characters two and three of the code are cast to an integer
                ' and must be below 95. For example, P42x gives 42 and is kept, while P96x gives
                ' 96 and is dropped; text with no leading digits casts to 0 in SQLite and so is
                ' kept.
                filter = String.Format(" AND cast(substr(P.CodiceParametro,2,2) as integer) < {0}", 95.ToString)
            End If

            ' A new connection is opened on each call and closed again in Finally.
            sqlc = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            sqlc.Open()

            ' The text is built with String.Format. {0} is the culture wrapped in square brackets
            ' as a column name, with any ] doubled so it stays one identifier: culture it gives
            ' [it], and Nothing gives []. {1} is the device id and {2} the filter above, which is
            ' repeated in each UNION branch.
            cmd = New SQLiteCommand(sqlc)
            cmd.CommandType = CommandType.Text
            ' Parameters are defined at three levels: P1 rows tied to the device's model by
            ' IdModello, P2 rows tied by the model's CodiceModello, and P3 rows tied by the
            ' model's IdFamiglia. The UNION subquery collects distinct IdParametro and
            ' CodiceParametro pairs from all three levels under the same filter, and the LEFT
            ' JOINs fetch each level's row for that pair. Each CASE then takes the first non-null
            ' value in P1, P2, P3 order, so a field set at model level overrides the same field at
            ' family level, column by column. Psw falls back to 0 instead of NULL.
            cmd.CommandText = String.Format("SELECT 	D.IdDispositivo, 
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
				WHERE D.IdDispositivo={1} {2} 
		            UNION 
				SELECT P.IdParametro,P.CodiceParametro 
				FROM Dispositivo AS D 
							INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello 
							INNER JOIN (SELECT * FROM Parametro WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS P ON MO.CodiceModello=P.CodiceModello 
				WHERE D.IdDispositivo={1} {2} 
		            UNION 
				SELECT P.IdParametro,P.CodiceParametro 
				FROM Dispositivo AS D 
							INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello 
							INNER JOIN (SELECT * FROM Parametro WHERE CodiceModello IS NULL AND IdModello IS NULL) AS P ON MO.IdFamiglia=P.IdFamiglia 
				WHERE D.IdDispositivo={1} {2}) AS P 
			INNER JOIN Dispositivo AS D ON P.IdParametro=P.IdParametro 
			INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale 
			INNER JOIN Modello AS MD ON D.IdModello=MD.IdModello 
			LEFT JOIN (SELECT * FROM Parametro WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS P1 ON MD.IdModello=P1.IdModello AND P.IdParametro=P1.IdParametro AND P.CodiceParametro=P1.CodiceParametro 
			LEFT JOIN (SELECT * FROM Parametro WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS P2 ON MD.CodiceModello=P2.CodiceModello AND P.IdParametro=P2.IdParametro AND P.CodiceParametro=P2.CodiceParametro 
			LEFT JOIN (SELECT * FROM Parametro WHERE CodiceModello IS NULL AND IdModello IS NULL) AS P3 ON MD.IdFamiglia=P3.IdFamiglia AND P.IdParametro=P3.IdParametro AND P.CodiceParametro=P3.CodiceParametro 
		 WHERE D.IdDispositivo={1} 
		 ORDER BY CodiceParametro", "[" & If(culture, String.Empty).Replace("]", "]]") & "]", idDispositivo.ToString, filter)

            ' The value is added only when the filter refers to it. The same @CodiceMenu name
            ' appears in all three UNION branches, and SQLite binds every occurrence to this one
            ' value.
            If codiceMenu IsNot Nothing AndAlso codiceMenu <> String.Empty Then
                cmd.Parameters.AddWithValue("@CodiceMenu", codiceMenu)
            End If
            ' Columns are read by position below, so the SELECT list order must stay in step with
            ' indices 1 to 27. Column 0, the device id, is not read, because the idDispositivo
            ' argument is passed on instead.
            dr = cmd.ExecuteReader
            If dr IsNot Nothing Then
                ' The collection is created before the loop, so a query with no rows still yields
                ' an empty collection rather than Nothing.
                response = New ObservableCollection(Of Parameter)
                While dr.Read()
                    With dr
                        ' Each nullable column follows the same pattern: a DBNull yields Nothing,
                        ' otherwise the typed getter reads the value. A getter that cannot convert
                        ' the stored value throws, and the whole result becomes Nothing.
                        If Not .IsDBNull(1) Then
                            IndirizzoNodoCol = .GetInt64(1)
                        Else
                            IndirizzoNodoCol = Nothing
                        End If
                        If Not .IsDBNull(2) Then
                            ProtocolloModbusCol = .GetInt64(2)
                        Else
                            ProtocolloModbusCol = Nothing
                        End If
                        ' DescrizioneParametro comes from the culture column chosen by {0}. A
                        ' culture with no matching column makes SQLite reject the query, so the
                        ' call returns Nothing.
                        If Not .IsDBNull(3) Then
                            DescrizioneParametroCol = .GetString(3)
                        Else
                            DescrizioneParametroCol = Nothing
                        End If
                        If Not .IsDBNull(4) Then
                            TipoCol = .GetString(4)
                        Else
                            TipoCol = Nothing
                        End If
                        If Not .IsDBNull(5) Then
                            UMCol = .GetString(5)
                        Else
                            UMCol = Nothing
                        End If
                        If Not .IsDBNull(6) Then
                            ' FunzioneLettura is read with GetInt16, so a stored value outside the
                            ' Short range fails the whole call.
                            FunzioneLetturaCol = .GetInt16(6)
                        Else
                            FunzioneLetturaCol = Nothing
                        End If
                        If Not .IsDBNull(7) Then
                            IndirizzoModbusParametroCol = .GetString(7)
                        Else
                            IndirizzoModbusParametroCol = Nothing
                        End If
                        If Not .IsDBNull(8) Then
                            IndirizzoAbilitazioneAreaMemoriaModemCol = .GetString(8)
                        Else
                            IndirizzoAbilitazioneAreaMemoriaModemCol = Nothing
                        End If
                        If Not .IsDBNull(9) Then
                            ValoreAbilitazioneAreaMemoriaModemCol = .GetInt64(9)
                        Else
                            ValoreAbilitazioneAreaMemoriaModemCol = Nothing
                        End If
                        If Not .IsDBNull(10) Then
                            IndirizzoSelezioneAreaMemoriaModemCol = .GetString(10)
                        Else
                            IndirizzoSelezioneAreaMemoriaModemCol = Nothing
                        End If
                        If Not .IsDBNull(11) Then
                            ValoreSelezioneAreaMemoriaModemCol = .GetInt64(11)
                        Else
                            ValoreSelezioneAreaMemoriaModemCol = Nothing
                        End If
                        If Not .IsDBNull(12) Then
                            IdParametroCol = .GetInt64(12)
                        Else
                            IdParametroCol = Nothing
                        End If
                        If Not .IsDBNull(13) Then
                            CodiceParametroCol = .GetString(13)
                        Else
                            CodiceParametroCol = Nothing
                        End If
                        If Not .IsDBNull(14) Then
                            IndirizzoModbusCol = .GetString(14)
                        Else
                            IndirizzoModbusCol = Nothing
                        End If
                        If Not .IsDBNull(15) Then
                            LunghezzaCol = .GetInt64(15)
                        Else
                            LunghezzaCol = Nothing
                        End If
                        If Not .IsDBNull(16) Then
                            FormatoCol = .GetString(16)
                        Else
                            FormatoCol = Nothing
                        End If
                        If Not .IsDBNull(17) Then
                            IdParametroEnumeratoreCol = .GetInt64(17)
                        Else
                            IdParametroEnumeratoreCol = Nothing
                        End If
                        If Not .IsDBNull(18) Then
                            ScalaCol = .GetInt64(18)
                        Else
                            ScalaCol = Nothing
                        End If
                        If Not .IsDBNull(19) Then
                            ValoreMinCol = .GetInt64(19)
                        Else
                            ValoreMinCol = Nothing
                        End If
                        If Not .IsDBNull(20) Then
                            ValoreMaxCol = .GetInt64(20)
                        Else
                            ValoreMaxCol = Nothing
                        End If
                        If Not .IsDBNull(21) Then
                            ValoreDefaultCol = .GetString(21)
                        Else
                            ValoreDefaultCol = Nothing
                        End If
                        If Not .IsDBNull(22) Then
                            LivelloAccessoCol = .GetString(22)
                        Else
                            LivelloAccessoCol = Nothing
                        End If
                        If Not .IsDBNull(23) Then
                            IndirizzoCol = .GetString(23)
                        Else
                            IndirizzoCol = Nothing
                        End If
                        If Not .IsDBNull(24) Then
                            FunzioneScritturaCol = .GetInt64(24)
                        Else
                            FunzioneScritturaCol = Nothing
                        End If
                        If Not .IsDBNull(25) Then
                            MaskCol = .GetString(25)
                        Else
                            MaskCol = Nothing
                        End If
                        If Not .IsDBNull(26) Then
                            IdMenuParametroCkbCol = .GetInt64(26)
                        Else
                            IdMenuParametroCkbCol = Nothing
                        End If
                        ' The query defaults Psw to 0, so this column is not NULL in practice.
                        ' CInt throws an OverflowException for a value outside the Integer range,
                        ' which ends the call with Nothing.
                        If Not .IsDBNull(27) Then
                            PswCol = CInt(.GetInt64(27))
                        Else
                            PswCol = 0
                        End If

                        ' The group depends only on the first two characters of the menu code, so
                        ' every row gets the same value. A menu code shorter than two characters
                        ' makes Substring throw, and the call returns Nothing.
                        If codiceMenu IsNot Nothing AndAlso codiceMenu <> String.Empty Then
                            idGruppo = selectMenuParametroByCodice(codiceMenu.Substring(0, 2)).Gruppo
                        End If

                        ' Arguments are positional and must follow the Parameter constructor's
                        ' order. The Nothing just before InitialValue fills a slot that this query
                        ' does not supply.
                        newParameter = New Parameter(idDispositivo,
                                                     IndirizzoNodoCol,
                            ProtocolloModbusCol,
                            DescrizioneParametroCol,
                            TipoCol,
                            UMCol,
                            FunzioneLetturaCol,
                            IndirizzoModbusParametroCol,
                            IndirizzoAbilitazioneAreaMemoriaModemCol,
                            ValoreAbilitazioneAreaMemoriaModemCol,
                            IndirizzoSelezioneAreaMemoriaModemCol,
                            ValoreSelezioneAreaMemoriaModemCol,
                            IdParametroCol,
                            CodiceParametroCol,
                            IndirizzoModbusCol,
                            LunghezzaCol,
                            FormatoCol,
                            IdParametroEnumeratoreCol,
                            ScalaCol,
                            ValoreMinCol,
                            ValoreMaxCol,
                            ValoreDefaultCol,
                            LivelloAccessoCol,
                            IndirizzoCol,
                            FunzioneScritturaCol,
                            MaskCol,
                            idGruppo,
                            Nothing,
                            InitialValue,
                            IdMenuParametroCkbCol,
                            PswCol)
                        response.Add(newParameter)
                    End With
                End While
            End If
        Catch ex As Exception
            ' Dropping the partly filled collection means a failure on any row returns Nothing,
            ' never a truncated list. The log line carries the method name from whoIAm, the
            ' message and the stack trace.
            response = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod),
                                               ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' The reader is closed first, then the command and connection are released. Each step
            ' is guarded because a failure may occur before that object was created.
            If dr IsNot Nothing Then
                dr.Close()
            End If
            dr = Nothing
            If cmd IsNot Nothing Then
                cmd.Dispose()
            End If
            cmd = Nothing
            If sqlc IsNot Nothing Then
                sqlc.Close()
                sqlc.Dispose()
            End If
            sqlc = Nothing
        End Try
        ' By this point Finally has released the reader, command and connection, so the returned
        ' collection no longer depends on any open database object.
        Return response
    End Function

End Class
