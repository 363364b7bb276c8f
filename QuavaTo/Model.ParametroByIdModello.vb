' Loads every parameter that applies to one device model from the SQLite database, optionally only
' those under a given menu code, with the description taken from a column named after the
' requested culture. The single query gathers parameters attached to the model itself, to its
' model code and to its family, and merges each field with that order of precedence. Each row
' becomes a Parameter in an observable collection. The connection is opened and closed within the
' one call, and any failure is logged and yields Nothing instead of a collection.
Imports System.Collections.ObjectModel
Imports System.Data.SQLite
Imports log4net

Partial Public Class Model

    ''' <summary>
    ''' Returns an empty collection when no rows match, and Nothing when anything throws, so callers
    ''' must tell these two cases apart. culture must name an existing column of Parametro, or the
    ''' query fails and the method returns Nothing.
    ''' </summary>
    Public Shared Function selectParametroByIdModello(ByVal idModello As Long, ByVal codiceMenu As String, ByVal culture As String) As ObservableCollection(Of Parameter)
        Dim _conn As SQLiteConnection = Nothing
        Dim _cmd As SQLiteCommand = Nothing
        ' Remains Nothing unless the reader is obtained. The Catch block also resets it, so a
        ' partly filled list is never returned.
        Dim result As ObservableCollection(Of Parameter) = Nothing
        Dim IndirizzoNodo As Long?
        Dim ProtocolloModbus As Long?
        Dim DescrizioneParametro As String
        Dim Tipo As String = Nothing
        Dim UM As String = Nothing
        Dim FunzioneLettura As Short?
        Dim IndirizzoModbusParametro As String = Nothing
        Dim IndirizzoAbilitazioneAreaMemoriaModem As String = Nothing
        Dim ValoreAbilitazioneAreaMemoriaModem As Long?
        Dim IndirizzoSelezioneAreaMemoriaModem As String = Nothing
        Dim ValoreSelezioneAreaMemoriaModem As Long?
        Dim IdParametro As Long?
        Dim CodiceParametro As String = Nothing
        Dim IndirizzoModbus As String = Nothing
        Dim Lunghezza As Long?
        Dim Formato As String = Nothing
        Dim IdParametroEnumeratore As Long?
        Dim Scala As Long?
        Dim ValoreMin As Long?
        Dim ValoreMax As Long?
        Dim ValoreDefault As String = Nothing
        Dim LivelloAccesso As String = Nothing
        Dim Indirizzo As String = Nothing
        Dim FunzioneScrittura As Long?
        Dim Mask As String = Nothing
        Dim IdMenuParametroCkb As Long?
        ' Starts at 0 and falls back to 0 for a null column, matching the ELSE 0 branch of the
        ' query.
        Dim Psw As Integer = 0
        Dim Gruppo As Long?
        Dim Value As Double?
        ' Stays empty when there is no menu code, so {2} adds nothing and all the model's
        ' parameters are returned.
        Dim whereCodiceMenu As String = String.Empty
        Dim _dr As SQLiteDataReader = Nothing

        Dim _par As Parameter

        IndirizzoNodo = Nothing
        ProtocolloModbus = Nothing
        DescrizioneParametro = Nothing

        Try
            ' The LIKE pattern prefixes "P" to the menu code: for the code "0102", only parameter
            ' codes beginning with "P0102" match.
            If codiceMenu IsNot Nothing AndAlso codiceMenu <> String.Empty Then
                whereCodiceMenu = " AND P.CodiceParametro LIKE 'P' || @codiceMenu || '%'"
            End If

            ' The culture is used as a column name, not a value, so it cannot be bound as a
            ' parameter. It is wrapped in double quotes and any embedded double quote is doubled:
            ' "it-IT" becomes the identifier "it-IT", and a"b becomes "a""b".
            Dim cultureColumn As String = """" & Replace(culture, """", """""") & """"

            ' The connection, command and reader live outside the Try so that Finally can release
            ' whatever was created before a failure.
            _conn = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            _conn.Open()
            _cmd = New SQLiteCommand(_conn)

            _cmd.CommandType = CommandType.Text
            ' The parameter is added only when the filter text that uses it is present. The same
            ' @codiceMenu is referenced three times, once in each UNION branch.
            If codiceMenu IsNot Nothing AndAlso codiceMenu <> String.Empty Then
                _cmd.Parameters.AddWithValue("@codiceMenu", codiceMenu)
            End If
            ' {0} is the quoted culture column, {1} the model id written as digits, and {2} the
            ' optional menu filter. The inner UNION collects (IdParametro, CodiceParametro) pairs
            ' from three groups: rows bound by IdModello, by the model's CodiceModello, or by its
            ' IdFamiglia, with the other two keys null. UNION drops duplicate pairs. P1, P2 and P3
            ' then rejoin those same groups. Each CASE takes the first non-null value in the order
            ' P1, P2, P3, so a model-level value overrides a model-code value, which overrides a
            ' family value.
            _cmd.CommandText = String.Format("SELECT 	0 AS IdDispositivo, 
		0 AS IndirizzoNodo, 
		0 AS ProtocolloModbus, 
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
				FROM Modello AS MO 
							INNER JOIN (SELECT * FROM Parametro WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS P ON MO.IdModello=P.IdModello 
				WHERE MO.IdModello={1} {2} 
		            UNION 
				SELECT P.IdParametro,P.CodiceParametro 
				FROM Modello AS MO 
							INNER JOIN (SELECT * FROM Parametro WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS P ON MO.CodiceModello=P.CodiceModello 
				WHERE MO.IdModello={1} {2} 
		            UNION 
				SELECT P.IdParametro,P.CodiceParametro 
				FROM Modello AS MO 
							INNER JOIN (SELECT * FROM Parametro WHERE CodiceModello IS NULL AND IdModello IS NULL) AS P ON MO.IdFamiglia=P.IdFamiglia 
				WHERE MO.IdModello={1} {2}) AS P 
			INNER JOIN Modello AS MD ON P.IdParametro=P.IdParametro 
			LEFT JOIN (SELECT * FROM Parametro WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS P1 ON MD.IdModello=P1.IdModello AND P.IdParametro=P1.IdParametro AND P.CodiceParametro=P1.CodiceParametro 
			LEFT JOIN (SELECT * FROM Parametro WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS P2 ON MD.CodiceModello=P2.CodiceModello AND P.IdParametro=P2.IdParametro AND P.CodiceParametro=P2.CodiceParametro 
			LEFT JOIN (SELECT * FROM Parametro WHERE CodiceModello IS NULL AND IdModello IS NULL) AS P3 ON MD.IdFamiglia=P3.IdFamiglia AND P.IdParametro=P3.IdParametro AND P.CodiceParametro=P3.CodiceParametro 
		 WHERE MD.IdModello={1} 
		 ORDER BY CodiceParametro", cultureColumn, idModello.ToString, whereCodiceMenu)
            ' The reader is closed in Finally, before the connection is closed.
            _dr = _cmd.ExecuteReader()

            If _dr IsNot Nothing Then

                ' Created before the first Read, so a query with no rows still returns an empty
                ' collection rather than Nothing.
                result = New ObservableCollection(Of Parameter)
                While _dr.Read()
                    With _dr
                        ' Columns are read by ordinal, so the SELECT list order must stay in step
                        ' with these indexes. Ordinal 0 (IdDispositivo) is never read, and the
                        ' constructor receives a literal 0 instead. Ordinals 1 and 2 are constant
                        ' 0 in the query.
                        If Not .IsDBNull(1) Then IndirizzoNodo = .GetInt64(1) Else IndirizzoNodo = Nothing
                        If Not .IsDBNull(2) Then ProtocolloModbus = .GetInt64(2) Else ProtocolloModbus = Nothing
                        If Not .IsDBNull(3) Then DescrizioneParametro = .GetString(3) Else DescrizioneParametro = Nothing
                        If Not .IsDBNull(4) Then Tipo = .GetString(4) Else Tipo = Nothing
                        If Not .IsDBNull(5) Then UM = .GetString(5) Else UM = Nothing
                        ' FunzioneLettura is the only column read as a 16-bit value, which matches
                        ' its Short? variable.
                        If Not .IsDBNull(6) Then FunzioneLettura = .GetInt16(6) Else FunzioneLettura = Nothing
                        If Not .IsDBNull(7) Then IndirizzoModbusParametro = .GetString(7) Else IndirizzoModbusParametro = Nothing
                        If Not .IsDBNull(8) Then IndirizzoAbilitazioneAreaMemoriaModem = .GetString(8) Else IndirizzoAbilitazioneAreaMemoriaModem = Nothing
                        If Not .IsDBNull(9) Then ValoreAbilitazioneAreaMemoriaModem = .GetInt64(9) Else ValoreAbilitazioneAreaMemoriaModem = Nothing
                        If Not .IsDBNull(10) Then IndirizzoSelezioneAreaMemoriaModem = .GetString(10) Else IndirizzoSelezioneAreaMemoriaModem = Nothing
                        If Not .IsDBNull(11) Then ValoreSelezioneAreaMemoriaModem = .GetInt64(11) Else ValoreSelezioneAreaMemoriaModem = Nothing
                        If Not .IsDBNull(12) Then IdParametro = .GetInt64(12) Else IdParametro = Nothing
                        If Not .IsDBNull(13) Then CodiceParametro = .GetString(13) Else CodiceParametro = Nothing
                        If Not .IsDBNull(14) Then IndirizzoModbus = .GetString(14) Else IndirizzoModbus = Nothing
                        If Not .IsDBNull(15) Then Lunghezza = .GetInt64(15) Else Lunghezza = Nothing
                        If Not .IsDBNull(16) Then Formato = .GetString(16) Else Formato = Nothing
                        If Not .IsDBNull(17) Then IdParametroEnumeratore = .GetInt64(17) Else IdParametroEnumeratore = Nothing
                        If Not .IsDBNull(18) Then Scala = .GetInt64(18) Else Scala = Nothing
                        If Not .IsDBNull(19) Then ValoreMin = .GetInt64(19) Else ValoreMin = Nothing
                        If Not .IsDBNull(20) Then ValoreMax = .GetInt64(20) Else ValoreMax = Nothing
                        If Not .IsDBNull(21) Then ValoreDefault = .GetString(21) Else ValoreDefault = Nothing
                        If Not .IsDBNull(22) Then LivelloAccesso = .GetString(22) Else LivelloAccesso = Nothing
                        If Not .IsDBNull(23) Then Indirizzo = .GetString(23) Else Indirizzo = Nothing
                        If Not .IsDBNull(24) Then FunzioneScrittura = .GetInt64(24) Else FunzioneScrittura = Nothing
                        If Not .IsDBNull(25) Then Mask = .GetString(25) Else Mask = Nothing
                        If Not .IsDBNull(26) Then IdMenuParametroCkb = .GetInt64(26) Else IdMenuParametroCkb = Nothing
                        ' The query's ELSE 0 means this column is not null whenever the row
                        ' exists. The Int64 is narrowed to Integer for the Parameter constructor.
                        If Not .IsDBNull(27) Then Psw = CInt(.GetInt64(27)) Else Psw = 0

                        ' Without a menu code, Gruppo keeps its initial Nothing for every row.
                        If codiceMenu IsNot Nothing AndAlso codiceMenu <> String.Empty Then
                            ' The group is looked up from the first two characters of the menu
                            ' code, so every row gets the same value. A one-character code makes
                            ' Substring throw, and the Catch block then returns Nothing.
                            Gruppo = selectMenuParametroByCodice(codiceMenu.Substring(0, 2)).Gruppo
                        End If

                        ' Arguments are positional and mirror the column order above. Value is
                        ' passed as declared, and the argument after Gruppo is Nothing.
                        _par = New Parameter(0, IndirizzoNodo, ProtocolloModbus, DescrizioneParametro, Tipo, UM, FunzioneLettura, IndirizzoModbusParametro, IndirizzoAbilitazioneAreaMemoriaModem, ValoreAbilitazioneAreaMemoriaModem, IndirizzoSelezioneAreaMemoriaModem, ValoreSelezioneAreaMemoriaModem, IdParametro, CodiceParametro, IndirizzoModbus, Lunghezza, Formato, IdParametroEnumeratore, Scala, ValoreMin, ValoreMax, ValoreDefault, LivelloAccesso, Indirizzo, FunzioneScrittura, Mask, Gruppo, Nothing, Value, IdMenuParametroCkb, Psw)

                        result.Add(_par)
                    End With
                End While

            End If

        Catch ex As Exception
            ' Discards any rows already added, so an error never returns partial data.
            result = Nothing
            ' Logs the calling method's identity, the exception message and the stack trace on
            ' separate lines.
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' Each object is released only if it was created, since the failure may have happened
            ' before the connection, command or reader existed.
            If Not _dr Is Nothing Then _dr.Close()
            _dr = Nothing

            If Not _cmd Is Nothing Then _cmd.Dispose()
            _cmd = Nothing

            ' Close followed by Dispose releases the connection even when the query failed
            ' partway.
            If Not _conn Is Nothing Then
                _conn.Close()
                _conn.Dispose()
            End If
            _conn = Nothing

        End Try

        ' The value is either the filled or empty collection, or Nothing after an error.
        Return result

    End Function

End Class
