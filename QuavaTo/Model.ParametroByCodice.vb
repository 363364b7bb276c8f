' Looks up device parameter metadata, enumerated value lists and configuration addresses from the
' application's SQLite database and its typed DataSet. Every method is Shared and self-contained:
' it opens its own connection or table adapter, reads the rows it needs into plain objects, and
' releases reader, command and connection in a Finally block. The culture argument is written into
' the SQL as a column name, so localized text comes from whichever column it names. On any
' exception each method logs through _log with the calling method's name and returns Nothing, so
' callers must treat Nothing as "not available" rather than expect an exception.
Imports System.Data.SQLite
Imports System.Text
Imports Common.Structures
Imports log4net
Imports System.Reflection
Imports Common.Extensions
Imports Common
Imports QuavaTo.DataSet

Imports OxyPlot
Imports System.Windows
Imports System.Data.SqlClient

Imports System.Collections.ObjectModel

Partial Public Class Model


#Region "Shared Fields"

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Select di un Parametro dato l'Id del Dispositivo e il CodiceParametro
    ''' </summary>
    ''' <param name="idDispositivo"></param>
    ''' <returns></returns>
    Public Shared Function selectParametroByCodiceParametro(idDispositivo As Long, codiceParametro As String, culture As String) As Parameter

        ' Stays Nothing when the query returns no row or when anything throws; the caller cannot
        ' tell these two cases apart from the return value.
        Dim res As Parameter = Nothing
        Dim cn As SQLiteConnection = Nothing
        Dim cmd As SQLiteCommand = Nothing
        Dim r As SQLiteDataReader = Nothing

        Try

            ' A fresh connection per call; nothing is kept open between calls, so the Finally
            ' block below must close it on every path.
            cn = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            cn.Open()

            cmd = New SQLiteCommand(cn)
            cmd.CommandType = CommandType.Text

            ' The inner UNION finds parameters with the requested code that reach the device's
            ' model in one of three ways: by IdModello, by the model's CodiceModello or by its
            ' IdFamiglia; each way is a Parametro subset where the other two keys are NULL. The
            ' outer LEFT JOINs P1, P2, P3 fetch the full row through the same three ways, and each
            ' CASE takes the first non-null of P1, P2, P3. {0} becomes the culture column used for
            ' the description, {1} the device id as text.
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
				WHERE D.IdDispositivo={1} AND P.CodiceParametro=@codiceParametro 
		            UNION 
				SELECT P.IdParametro,P.CodiceParametro 
				FROM Dispositivo AS D 
							INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello 
							INNER JOIN (SELECT * FROM Parametro WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS P ON MO.CodiceModello=P.CodiceModello 
				WHERE D.IdDispositivo={1} AND P.CodiceParametro=@codiceParametro 
		            UNION 
				SELECT P.IdParametro,P.CodiceParametro 
				FROM Dispositivo AS D 
							INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello 
							INNER JOIN (SELECT * FROM Parametro WHERE CodiceModello IS NULL AND IdModello IS NULL) AS P ON MO.IdFamiglia=P.IdFamiglia 
				WHERE D.IdDispositivo={1} AND P.CodiceParametro=@codiceParametro) AS P 
			INNER JOIN Dispositivo AS D ON P.IdParametro=P.IdParametro 
			INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale 
			INNER JOIN Modello AS MD ON D.IdModello=MD.IdModello 
			LEFT JOIN (SELECT * FROM Parametro WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS P1 ON MD.IdModello=P1.IdModello AND P.IdParametro=P1.IdParametro AND P.CodiceParametro=P1.CodiceParametro 
			LEFT JOIN (SELECT * FROM Parametro WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS P2 ON MD.CodiceModello=P2.CodiceModello AND P.IdParametro=P2.IdParametro AND P.CodiceParametro=P2.CodiceParametro 
			LEFT JOIN (SELECT * FROM Parametro WHERE CodiceModello IS NULL AND IdModello IS NULL) AS P3 ON MD.IdFamiglia=P3.IdFamiglia AND P.IdParametro=P3.IdParametro AND P.CodiceParametro=P3.CodiceParametro 
		 WHERE D.IdDispositivo={1} AND P.CodiceParametro=@codiceParametro 
		 ORDER BY CodiceParametro", culture, idDispositivo.ToString)
            ' Only the parameter code is bound as a SQL parameter; the device id and the culture
            ' column are already formatted into the text above, and this one value serves all four
            ' places where @codiceParametro appears.
            cmd.Parameters.AddWithValue("@codiceParametro", codiceParametro)

            ' The ordinals read below follow the SELECT list exactly, so adding or moving a column
            ' in the query shifts every index after it.
            r = cmd.ExecuteReader()
            If r IsNot Nothing Then
                ' These locals hold one row's values; Nullable types let a NULL column reach the
                ' Parameter constructor as Nothing instead of a default number.
                Dim indirizzoNodo As Nullable(Of Long) = Nothing
                Dim protocolloModbus As Nullable(Of Long) = Nothing
                Dim descrizioneParametro As String = Nothing
                Dim tipo As String = Nothing
                Dim um As String = Nothing
                Dim funzioneLettura As Nullable(Of Short) = Nothing
                Dim indirizzoModbusParametro As String = Nothing
                Dim indirizzoAbilitazioneAreaMemoriaModem As String = Nothing
                Dim valoreAbilitazioneAreaMemoriaModem As Nullable(Of Long) = Nothing
                Dim indirizzoSelezioneAreaMemoriaModem As String = Nothing
                Dim valoreSelezioneAreaMemoriaModem As Nullable(Of Long) = Nothing
                Dim idParametro As Nullable(Of Long) = Nothing
                Dim indirizzoModbus As String = Nothing
                Dim lunghezza As Nullable(Of Long) = Nothing
                Dim idParametroEnumeratore As Nullable(Of Long) = Nothing
                Dim formato As String = Nothing
                Dim scala As Nullable(Of Long) = Nothing
                Dim valoreMin As Nullable(Of Long) = Nothing
                Dim valoreMax As Nullable(Of Long) = Nothing
                Dim valoreDefault As String = Nothing
                Dim livelloAccesso As String = Nothing
                Dim indirizzo As String = Nothing
                Dim funzioneScrittura As Nullable(Of Long) = Nothing
                Dim mask As String = Nothing
                Dim idMenuParametroCkb As Nullable(Of Long) = Nothing
                Dim gruppo As Nullable(Of Long) = Nothing
                Dim valore As Nullable(Of Double) = Nothing
                ' Assigning Nothing to an Integer yields 0, matching the 0 that the query's Psw
                ' CASE returns when no scope supplies a value.
                Dim psw As Integer = Nothing


                ' Column 0 (IdDispositivo) is never read; the Parameter receives the idDispositivo
                ' argument instead, which the WHERE clause makes equal to it.
                While r.Read()
                    With r
                        ' Each column follows the same pattern: test IsDBNull first, because the
                        ' typed Get methods throw on a NULL value, and otherwise set the local
                        ' explicitly to Nothing.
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

                        ' Column 3 carries the text from the column named by culture, taken from
                        ' P1 if present there, else from P2, else from P3.
                        If Not .IsDBNull(3) Then
                            descrizioneParametro = .GetString(3)
                        Else
                            descrizioneParametro = Nothing
                        End If
                        If Not .IsDBNull(4) Then
                            tipo = .GetString(4)
                        Else
                            tipo = Nothing
                        End If
                        If Not .IsDBNull(5) Then
                            um = .GetString(5)
                        Else
                            um = Nothing
                        End If
                        If Not .IsDBNull(6) Then
                            ' FunzioneLettura is read as a 16-bit integer, unlike the other
                            ' numeric columns, which are read as 64-bit.
                            funzioneLettura = .GetInt16(6)
                        Else
                            funzioneLettura = Nothing
                        End If
                        If Not .IsDBNull(7) Then
                            indirizzoModbusParametro = .GetString(7)
                        Else
                            indirizzoModbusParametro = Nothing
                        End If
                        If Not .IsDBNull(8) Then
                            indirizzoAbilitazioneAreaMemoriaModem = .GetString(8)
                        Else
                            indirizzoAbilitazioneAreaMemoriaModem = Nothing
                        End If
                        If Not .IsDBNull(9) Then
                            valoreAbilitazioneAreaMemoriaModem = .GetInt64(9)
                        Else
                            valoreAbilitazioneAreaMemoriaModem = Nothing
                        End If
                        If Not .IsDBNull(10) Then
                            indirizzoSelezioneAreaMemoriaModem = .GetString(10)
                        Else
                            indirizzoSelezioneAreaMemoriaModem = Nothing
                        End If
                        If Not .IsDBNull(11) Then
                            valoreSelezioneAreaMemoriaModem = .GetInt64(11)
                        Else
                            valoreSelezioneAreaMemoriaModem = Nothing
                        End If
                        If Not .IsDBNull(12) Then
                            idParametro = .GetInt64(12)
                        Else
                            idParametro = Nothing
                        End If
                        If Not .IsDBNull(14) Then
                            indirizzoModbus = .GetString(14)
                        Else
                            indirizzoModbus = Nothing
                        End If
                        If Not .IsDBNull(15) Then
                            lunghezza = .GetInt64(15)
                        Else
                            lunghezza = Nothing
                        End If
                        If Not .IsDBNull(16) Then
                            formato = .GetString(16)
                        Else
                            formato = Nothing
                        End If
                        If Not .IsDBNull(17) Then
                            idParametroEnumeratore = .GetInt64(17)
                        Else
                            idParametroEnumeratore = Nothing
                        End If
                        If Not .IsDBNull(18) Then
                            ' Scala, ValoreMin and ValoreMax are read as whole 64-bit numbers, so
                            ' the Parameter only receives integral scale and bounds from this
                            ' method.
                            scala = .GetInt64(18)
                        Else
                            scala = Nothing
                        End If
                        If Not .IsDBNull(19) Then
                            valoreMin = .GetInt64(19)
                        Else
                            valoreMin = Nothing
                        End If
                        If Not .IsDBNull(20) Then
                            valoreMax = .GetInt64(20)
                        Else
                            valoreMax = Nothing
                        End If
                        If Not .IsDBNull(21) Then
                            valoreDefault = .GetString(21)
                        Else
                            valoreDefault = Nothing
                        End If
                        If Not .IsDBNull(22) Then
                            livelloAccesso = .GetString(22)
                        Else
                            livelloAccesso = Nothing
                        End If
                        If Not .IsDBNull(23) Then
                            indirizzo = .GetString(23)
                        Else
                            indirizzo = Nothing
                        End If
                        If Not .IsDBNull(24) Then
                            funzioneScrittura = .GetInt64(24)
                        Else
                            funzioneScrittura = Nothing
                        End If
                        If Not .IsDBNull(25) Then
                            mask = .GetString(25)
                        Else
                            mask = Nothing
                        End If
                        If Not .IsDBNull(26) Then
                            idMenuParametroCkb = .GetInt64(26)
                        Else
                            idMenuParametroCkb = Nothing
                        End If
                        ' The query's CASE for Psw ends in ELSE 0, so this column is not NULL and
                        ' the Else branch would give the same 0 anyway; CInt narrows the 64-bit
                        ' value and throws OverflowException outside the Integer range, which
                        ' sends the method to the Catch.
                        If Not .IsDBNull(27) Then
                            psw = CInt(.GetInt64(27))
                        Else
                            psw = 0
                        End If

                        ' The requested code is passed as CodiceParametro; column 13 is not
                        ' read. gruppo and valore are never assigned here and reach the
                        ' constructor as Nothing.
                        res = New Parameter(idDispositivo, indirizzoNodo, protocolloModbus, descrizioneParametro, tipo, um, funzioneLettura, indirizzoModbusParametro, indirizzoAbilitazioneAreaMemoriaModem, valoreAbilitazioneAreaMemoriaModem, indirizzoSelezioneAreaMemoriaModem, valoreSelezioneAreaMemoriaModem, idParametro, codiceParametro, indirizzoModbus, lunghezza, formato, idParametroEnumeratore, scala, valoreMin, valoreMax, valoreDefault, livelloAccesso, indirizzo, funzioneScrittura, mask, gruppo, Nothing, valore, idMenuParametroCkb, psw)


                    End With

                    ' New always yields an object, so the loop exits after the first row; if the
                    ' code resolves through more than one scope, only the first row the database
                    ' returns is used, since ORDER BY CodiceParametro does not rank rows sharing
                    ' the same code.
                    If res IsNot Nothing Then
                        Exit While
                    End If
                End While
            End If


        Catch ex As Exception
            ' Any failure, from opening the connection to reading a column, yields Nothing; the
            ' log line carries the method name, message and stack trace.
            res = Nothing

            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        Finally
            ' Release order is reader, command, then connection, since the reader depends on both;
            ' each is checked for Nothing because the Try may have failed before it was created.
            If r IsNot Nothing Then
                r.Close()
            End If
            r = Nothing
            If cmd IsNot Nothing Then
                cmd.Dispose()
            End If
            cmd = Nothing
            If cn IsNot Nothing Then
                cn.Close()
                cn.Dispose()
            End If
            cn = Nothing
        End Try
        ' Returns the first matching Parameter, or Nothing when there was no row or an error
        ' occurred.
        Return res
    End Function

    ''' <summary>
    ''' Loads every value of every enumerator in one pass, keyed by "IdParametroEnumeratore_Valore"
    ''' so a caller can look up one label directly; for example, enumerator 5 with value 2 gives the
    ''' key "5_2". The description is read from the column named by culture.
    ''' </summary>
    Public Shared Function selectParametroEnumeratore(culture As String) As Dictionary(Of String, MeasureEnumerator)

        Dim res As Dictionary(Of String, MeasureEnumerator) = Nothing
        Dim cn As SQLiteConnection = Nothing
        Dim cmd As SQLiteCommand = Nothing
        Dim r As SQLiteDataReader = Nothing

        Try

            cn = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            cn.Open()

            cmd = New SQLiteCommand(cn)
            cmd.CommandType = CommandType.Text
            ' There is no WHERE clause: the whole ParametroEnumeratore table is read.
            cmd.CommandText = String.Format("SELECT IdParametroEnumeratore,Valore,{0} 
FROM ParametroEnumeratore 
ORDER BY IdParametroEnumeratore,Valore", culture)

            r = cmd.ExecuteReader()
            If r IsNot Nothing Then
                Dim idParametroEnumeratore As Long
                Dim enumeratore As Long
                Dim descrizione As String

                ' Created only once the reader exists, so an empty table returns an empty
                ' dictionary while a failure returns Nothing.
                res = New Dictionary(Of String, MeasureEnumerator)

                While r.Read()
                    With r
                        idParametroEnumeratore = .GetInt64(0)
                        enumeratore = .GetInt64(1)
                        descrizione = .GetString(2)

                        ' Add throws on a repeated key, and GetString throws on a NULL
                        ' description, so either case makes the Catch discard the whole dictionary
                        ' rather than skip the one row.
                        res.Add(String.Format("{0}_{1}", idParametroEnumeratore.ToString, enumeratore.ToString), New MeasureEnumerator(idParametroEnumeratore, enumeratore, descrizione))

                    End With
                End While
            End If
        Catch ex As Exception
            ' Partial results are dropped: a dictionary filled up to the failing row is replaced
            ' by Nothing.
            res = Nothing

            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        Finally
            If r IsNot Nothing Then
                r.Close()
            End If
            r = Nothing
            If cmd IsNot Nothing Then
                cmd.Dispose()
            End If
            cmd = Nothing
            If cn IsNot Nothing Then
                cn.Close()
                cn.Dispose()
            End If
            cn = Nothing
        End Try
        Return res
    End Function

    ''' <summary>
    ''' Builds the choices for one enumerator as value/description pairs ready for binding,
    ''' optionally limited to the inclusive range valoreMin..valoreMax; rows come back in ascending
    ''' Valore order.
    ''' </summary>
    Public Shared Function selectParametroEnumeratore(idParametroEnumeratore As Long, culture As String, valoreMin As Nullable(Of Long), valoreMax As Nullable(Of Long)) As ObservableCollection(Of ComboboxListValue)

        Dim res As ObservableCollection(Of ComboboxListValue) = Nothing
        Dim cn As SQLiteConnection = Nothing
        Dim cmd As SQLiteCommand = Nothing
        Dim r As SQLiteDataReader = Nothing
        ' Holds the extra SQL condition that follows the IdParametroEnumeratore test; it stays
        ' empty when neither bound is given, leaving values unfiltered.
        Dim filter As String = String.Empty

        Try

            cn = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            cn.Open()

            cmd = New SQLiteCommand(cn)
            cmd.CommandType = CommandType.Text
            ' For a Nullable, IsNot Nothing and HasValue test the same thing, so either check
            ' alone decides whether the bound applies.
            If valoreMin IsNot Nothing AndAlso valoreMin.HasValue Then
                filter = String.Format("Valore>={0}", valoreMin.Value.ToString)
            End If
            If valoreMax IsNot Nothing AndAlso valoreMax.HasValue Then
                ' Worked cases: min 1 and max 10 give "AND Valore>=1 AND Valore<=10"; only max 10
                ' gives "AND Valore<=10"; only min 1 falls to the ElseIf and gives "AND
                ' Valore>=1". IIf evaluates both branches and returns Object, which is converted
                ' back to String on assignment.
                filter = IIf(filter = String.Empty, String.Format("AND {0}", String.Format("Valore<={0}", valoreMax.Value.ToString)), String.Format("AND {0} AND {1}", filter, String.Format("Valore<={0}", valoreMax.Value.ToString)))
            ElseIf filter <> String.Empty Then
                filter = String.Format("AND {0}", filter)
            End If
            ' For enumerator 7 with min 1 and max 10, the condition reads "WHERE
            ' IdParametroEnumeratore=7 AND Valore>=1 AND Valore<=10", so both bounds are
            ' inclusive.
            cmd.CommandText = String.Format("SELECT IdParametroEnumeratore,Valore,{0} 
FROM ParametroEnumeratore 
WHERE IdParametroEnumeratore={1} {2}
ORDER BY IdParametroEnumeratore,Valore", culture, idParametroEnumeratore.ToString, filter)

            r = cmd.ExecuteReader()
            If r IsNot Nothing Then
                Dim enumeratore As Long
                Dim descrizione As String

                ' An enumerator with no values in range yields an empty collection; Nothing comes
                ' back only on error.
                res = New ObservableCollection(Of ComboboxListValue)

                While r.Read()
                    With r
                        ' Column 0 is skipped because every row has the requested
                        ' IdParametroEnumeratore.
                        enumeratore = .GetInt64(1)
                        descrizione = .GetString(2)

                        res.Add(New ComboboxListValue(enumeratore, descrizione))

                    End With
                End While
            End If
        Catch ex As Exception
            ' A NULL description makes GetString throw, so the whole list is dropped and Nothing
            ' is returned rather than a list with a gap.
            res = Nothing

            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        Finally
            If r IsNot Nothing Then
                r.Close()
            End If
            r = Nothing
            If cmd IsNot Nothing Then
                cmd.Dispose()
            End If
            cmd = Nothing
            If cn IsNot Nothing Then
                cn.Close()
                cn.Dispose()
            End If
            cn = Nothing
        End Try
        Return res
    End Function

    ''' <summary>
    ''' Reads the Modbus address and length of one configuration entry for a device through the
    ''' typed DataSet's table adapter and returns them as a two-element string array: index 0 holds
    ''' the address and index 1 the length as text.
    ''' </summary>
    Public Shared Function selectCfg(idDispositivo As Long, idConfigurazione As String) As String()

        Dim res() As String
        Dim ta As DataSetTableAdapters.TabellaConfigurazione_TableAdapter = Nothing
        Dim r As DataSet.TabellaConfigurazioneDataTable = Nothing

        Try
            ' String(1) declares the upper bound, so the array has two slots, 0 and 1.
            res = New String(1) {}

            ta = New DataSetTableAdapters.TabellaConfigurazione_TableAdapter
            r = ta.GetDataByIdDispositivoAndIdConfigurazione(idDispositivo, idConfigurazione)

            ' Only the first matching row is used; any further rows are ignored.
            If r IsNot Nothing AndAlso r.Count > 0 Then
                res(0) = r.Item(0).IndirizzoModbus
                res(1) = r.Item(0).Len.ToString
            Else
                res(0) = Nothing
                ' The integer 0 is converted to the string "0", so with no match the caller gets
                ' {Nothing, "0"}, which differs from the Nothing returned on error.
                res(1) = 0
            End If

        Catch ex As Exception
            ' An exception from the adapter or from reading the row returns Nothing instead of the
            ' array.
            res = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        Finally
            ' The data table and the adapter are both disposed here; the values already copied
            ' into res stay valid because they are strings.
            If r IsNot Nothing Then
                r.Dispose()
            End If
            r = Nothing
            If ta IsNot Nothing Then
                ta.Dispose()
            End If
            ta = Nothing
        End Try
        Return res
    End Function

#End Region

End Class
