' Reads the measure definitions for one device from the SQLite database and turns each result row
' into a Measure. A Misura row can be tied to the device's model id, to the model's code, or to
' the model's family. Both queries join all three levels and, column by column, take the first
' non-NULL value in the order model id, model code, family. selectMisuraAll returns every measure
' reachable from the device, sorted by localized description, and selectMisura returns one
' requested measure. Each call opens and closes its own connection and logs any exception instead
' of throwing it; the culture string becomes part of a column name, so it is checked first.
Imports System.Collections.ObjectModel
Imports System.Data.Common
Imports System.Data.SQLite
Imports System.IO
Imports System.Reflection

Imports log4net
Imports System.Text.RegularExpressions

Partial Public Class Model

#Region "Misura"

    ''' <summary>
    ''' Seleziono un elenco di misure 
    ''' </summary>
    ''' <param name="idDispositivo">ID dispositivo</param>
    ''' <param name="culture">Lingua</param>
    ''' <returns>Elenco delle misure del dispositivo</returns>
    Public Shared Function selectMisuraAll(idDispositivo As Long, culture As String) As ObservableCollection(Of Measure)
        ' The connection, command and reader are declared before the Try and start as Nothing. The
        ' Finally block can then see them and release only those that were actually created before
        ' a failure.
        Dim cnSQLite As SQLiteConnection = Nothing
        Dim cmdSQLite As SQLiteCommand = Nothing
        Dim rdrSQLite As SQLiteDataReader = Nothing
        ' These locals hold one row's values at a time. They are declared once and overwritten on
        ' every row, so each field below is assigned on both its NULL and its non-NULL path;
        ' otherwise a value from the previous row would flow into the next Measure.
        Dim nodeAddress As Nullable(Of Long) = Nothing
        Dim modbusProtocol As Nullable(Of Long) = Nothing
        Dim idAddress As Nullable(Of Long) = Nothing
        Dim idMeasure As Nullable(Of Long) = Nothing
        Dim idMeasureMin As Nullable(Of Long) = Nothing
        Dim idMeasureMax As Nullable(Of Long) = Nothing
        Dim idMeasureAvg As Nullable(Of Long) = Nothing
        Dim modbusAddress As String = Nothing
        Dim length As Nullable(Of Short) = Nothing
        Dim mFormat As String = Nothing
        Dim access As String = Nothing
        ' allowScale is a plain Byte, so it cannot hold a NULL. If the ordinal it is read from
        ' is NULL, GetByte throws, and the whole call ends with Nothing instead of skipping the
        ' row.
        Dim allowScale As Byte = 0
        Dim scale As Nullable(Of Long) = Nothing
        Dim mask As String = Nothing
        Dim readFunction As Nullable(Of Short) = Nothing
        Dim precision As Nullable(Of Short) = Nothing
        Dim idMeasureMenu As Nullable(Of Short) = Nothing
        Dim defaultIndicator As String = Nothing
        Dim fsIndicator As Nullable(Of Long) = Nothing
        Dim description As String = Nothing
        Dim abbreviation As String = Nothing
        Dim um As String = Nothing
        Dim enumerator As Nullable(Of Long) = Nothing
        ' tipo is not assigned anywhere in this method, so every Measure built here receives
        ' Nothing as its last constructor argument.
        Dim tipo As Nullable(Of Short) = Nothing
        ' ris is created only once a reader exists, and the Catch sets it back to Nothing. So
        ' Nothing tells the caller the call failed, while an empty collection means the device has
        ' no reachable measures.
        Dim ris As ObservableCollection(Of Measure) = Nothing
        Dim m As Measure = Nothing
        Try
            ' La lingua viene usata come nome di colonna: deve essere un identificatore
            If Not Regex.IsMatch(If(culture, String.Empty), "^\w+$") Then
                ' This is thrown inside the Try, so the method's own Catch handles it: the caller
                ' gets Nothing and a log entry, not an exception. For example, "it" passes the
                ' pattern, while "it-IT" fails because the hyphen is not a word character.
                Throw New ArgumentException("culture")
            End If
            ' Connessione al database 
            cnSQLite = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            ' The connection string comes from application settings, and each call opens a fresh
            ' connection that Finally closes. If Open throws, control goes to Catch while the
            ' command and reader are still Nothing, and Finally only closes this connection.
            cnSQLite.Open()
            ' The command is bound to the open connection, so it must be disposed before the
            ' connection, as Finally does.
            cmdSQLite = New SQLiteCommand(cnSQLite)
            cmdSQLite.CommandType = System.Data.CommandType.Text
            ' The inner UNION M collects the distinct IdMisura values reachable from the device:
            ' rows matching the model id, the model code, or the family. Each branch requires the
            ' other two keys to be NULL, so a Misura row with two keys set is never picked. The
            ' join of Dispositivo ON M.IdMisura=M.IdMisura compares the column with itself, so the
            ' device row is fixed only by the final WHERE. {0} is the numeric device id and {1}
            ' the culture, used as a column name, as in the Descrizione and DescrizioneBreve
            ' cases.
            cmdSQLite.CommandText = String.Format("SELECT " &
                                                  "D.IdDispositivo," &
                                                  "D.IndirizzoNodo," &
                                                  "C.ProtocolloModbus," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IdIndirizzo IS NOT NULL THEN MM1.IdIndirizzo" &
                                                  vbTab & "WHEN MM2.IdIndirizzo IS NOT NULL THEN MM2.IdIndirizzo" &
                                                  vbTab & "WHEN MM3.IdIndirizzo IS NOT NULL THEN MM3.IdIndirizzo" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IdIndirizzo," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IdMisura IS NOT NULL THEN MM1.IdMisura" &
                                                  vbTab & "WHEN MM2.IdMisura IS NOT NULL THEN MM2.IdMisura" &
                                                  vbTab & "WHEN MM3.IdMisura IS NOT NULL THEN MM3.IdMisura" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IdMisura," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IdMisuraMin IS NOT NULL THEN MM1.IdMisuraMin" &
                                                  vbTab & "WHEN MM2.IdMisuraMin IS NOT NULL THEN MM2.IdMisuraMin" &
                                                  vbTab & "WHEN MM3.IdMisuraMin IS NOT NULL THEN MM3.IdMisuraMin" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IdMisuraMin," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IdMisuraMax IS NOT NULL THEN MM1.IdMisuraMax" &
                                                  vbTab & "WHEN MM2.IdMisuraMax IS NOT NULL THEN MM2.IdMisuraMax" &
                                                  vbTab & "WHEN MM3.IdMisuraMax IS NOT NULL THEN MM3.IdMisuraMax" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IdMisuraMax," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IdMisuraAvg IS NOT NULL THEN MM1.IdMisuraAvg" &
                                                  vbTab & "WHEN MM2.IdMisuraAvg IS NOT NULL THEN MM2.IdMisuraAvg" &
                                                  vbTab & "WHEN MM3.IdMisuraAvg IS NOT NULL THEN MM3.IdMisuraAvg" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IdMisuraAvg," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IndirizzoModbus IS NOT NULL THEN MM1.IndirizzoModbus" &
                                                  vbTab & "WHEN MM2.IndirizzoModbus IS NOT NULL THEN MM2.IndirizzoModbus" &
                                                  vbTab & "WHEN MM3.IndirizzoModbus IS NOT NULL THEN MM3.IndirizzoModbus" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IndirizzoModbus," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.Lunghezza IS NOT NULL THEN MM1.Lunghezza" &
                                                  vbTab & "WHEN MM2.Lunghezza IS NOT NULL THEN MM2.Lunghezza " & vbCrLf &
                                                  vbTab & "WHEN MM3.Lunghezza IS NOT NULL THEN MM3.Lunghezza" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Lunghezza," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.Formato IS NOT NULL THEN MM1.Formato" &
                                                  vbTab & "WHEN MM2.Formato IS NOT NULL THEN MM2.Formato" &
                                                  vbTab & "WHEN MM3.Formato IS NOT NULL THEN MM3.Formato " & vbCrLf &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Formato," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.Accesso IS NOT NULL THEN MM1.Accesso" &
                                                  vbTab & "WHEN MM2.Accesso IS NOT NULL THEN MM2.Accesso " & vbCrLf &
                                                  vbTab & "WHEN MM3.Accesso IS NOT NULL THEN MM3.Accesso" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Accesso," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.Scalabile IS NOT NULL THEN MM1.Scalabile" &
                                                  vbTab & "WHEN MM2.Scalabile IS NOT NULL THEN MM2.Scalabile" &
                                                  vbTab & "WHEN MM3.Scalabile IS NOT NULL THEN MM3.Scalabile" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Scalabile," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.Scala IS NOT NULL THEN MM1.Scala" &
                                                  vbTab & "WHEN MM2.Scala IS NOT NULL THEN MM2.Scala" &
                                                  vbTab & "WHEN MM3.Scala IS NOT NULL THEN MM3.Scala" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Scala," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.Mask IS NOT NULL THEN MM1.Mask" &
                                                  vbTab & "WHEN MM2.Mask IS NOT NULL THEN MM2.Mask" &
                                                  vbTab & "WHEN MM3.Mask IS NOT NULL THEN MM3.Mask" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Mask," &
                                                  "MD.FunzioneLettura," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.Precisione IS NOT NULL THEN MM1.Precisione" &
                                                  vbTab & "WHEN MM2.Precisione IS NOT NULL THEN MM2.Precisione" &
                                                  vbTab & "WHEN MM3.Precisione IS NOT NULL THEN MM3.Precisione" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Precisione," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IdMenuMisura IS NOT NULL THEN MM1.IdMenuMisura " & vbCrLf &
                                                  vbTab & "WHEN MM2.IdMenuMisura IS NOT NULL THEN MM2.IdMenuMisura " & vbCrLf &
                                                  vbTab & "WHEN MM3.IdMenuMisura IS NOT NULL THEN MM3.IdMenuMisura " & vbCrLf &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IdMenuMisura," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IndicatoreDefault IS NOT NULL THEN MM1.IndicatoreDefault " & vbCrLf &
                                                  vbTab & "WHEN MM2.IndicatoreDefault IS NOT NULL THEN MM2.IndicatoreDefault " & vbCrLf &
                                                  vbTab & "WHEN MM3.IndicatoreDefault IS NOT NULL THEN MM3.IndicatoreDefault  " & vbCrLf &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IndicatoreDefault, " & vbCrLf &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.FsIndicatore IS NOT NULL THEN MM1.FsIndicatore " & vbCrLf &
                                                  vbTab & "WHEN MM2.FsIndicatore IS NOT NULL THEN MM2.FsIndicatore " & vbCrLf &
                                                  vbTab & "WHEN MM3.FsIndicatore IS NOT NULL THEN MM3.FsIndicatore  " & vbCrLf &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS FsIndicatore, " & vbCrLf &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.{1} IS NOT NULL THEN MM1.{1}" &
                                                  vbTab & "WHEN MM2.{1} IS NOT NULL THEN MM2.{1}" &
                                                  vbTab & "WHEN MM3.{1} IS NOT NULL THEN MM3.{1}" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Descrizione," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.{1}Breve IS NOT NULL THEN MM1.{1}Breve " & vbCrLf &
                                                  vbTab & "WHEN MM2.{1}Breve IS NOT NULL THEN MM2.{1}Breve " & vbCrLf &
                                                  vbTab & "WHEN MM3.{1}Breve IS NOT NULL THEN MM3.{1}Breve " & vbCrLf &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS DescrizioneBreve, " & vbCrLf &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.UM IS NOT NULL THEN MM1.UM " & vbCrLf &
                                                  vbTab & "WHEN MM2.UM IS NOT NULL THEN MM2.UM " & vbCrLf &
                                                  vbTab & "WHEN MM3.UM IS NOT NULL THEN MM3.UM " & vbCrLf &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS UM, " & vbCrLf &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IdMisuraEnumeratore IS NOT NULL THEN MM1.IdMisuraEnumeratore " & vbCrLf &
                                                  vbTab & "WHEN MM2.IdMisuraEnumeratore IS NOT NULL THEN MM2.IdMisuraEnumeratore " & vbCrLf &
                                                  vbTab & "WHEN MM3.IdMisuraEnumeratore IS NOT NULL THEN MM3.IdMisuraEnumeratore " & vbCrLf &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IdMisuraEnumeratore " & vbCrLf &
                                                  "FROM " &
                                                  "(" &
                                                  "        Select M.IdMisura" &
                                                  vbTab & vbTab & "FROM Dispositivo AS D" &
                                                  vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello" &
                                                  vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS M ON MO.IdModello=M.IdModello" &
                                                  vbTab & vbTab & "WHERE D.IdDispositivo={0} " & vbCrLf &
                                                  "            UNION" &
                                                  "        Select M.IdMisura" &
                                                  vbTab & vbTab & "FROM Dispositivo AS D" &
                                                  vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello" &
                                                  vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS M ON MO.CodiceModello=M.CodiceModello" &
                                                  vbTab & vbTab & "WHERE D.IdDispositivo={0}" &
                                                  "            UNION" &
                                                  "        Select M.IdMisura" &
                                                  vbTab & vbTab & "FROM Dispositivo AS D" &
                                                  vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello" &
                                                  vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL) AS M ON MO.IdFamiglia=M.IdFamiglia" &
                                                  vbTab & vbTab & "WHERE D.IdDispositivo={0}) AS M" &
                                                  vbTab & "INNER JOIN Dispositivo AS D ON M.IdMisura=M.IdMisura" &
                                                  vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale" &
                                                  vbTab & "INNER JOIN Modello AS MD ON D.IdModello=MD.IdModello" &
                                                  vbTab & "LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS MM1 ON MD.IdModello=MM1.IdModello AND M.IdMisura=MM1.IdMisura" &
                                                  vbTab & "LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS MM2 ON MD.CodiceModello=MM2.CodiceModello AND M.IdMisura=MM2.IdMisura" &
                                                  vbTab & "LEFT JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL) AS MM3 ON MD.IdFamiglia=MM3.IdFamiglia AND M.IdMisura=MM3.IdMisura" &
                                                  " WHERE D.IdDispositivo={0} ORDER BY Descrizione", idDispositivo.ToString, culture)
            ' ExecuteReader runs the concatenated text. The vbTab and vbCrLf pieces are the only
            ' separators between many clauses, and dropping one would join tokens such as
            ' MM1.IdIndirizzo and WHEN so the statement fails to parse and the call ends in Catch.
            ' The reader is then read by ordinal, so the SELECT list order is part of the contract
            ' with the code below.
            rdrSQLite = cmdSQLite.ExecuteReader
            ' Without a reader, ris stays Nothing, which callers cannot tell apart from a failed
            ' call.
            If rdrSQLite IsNot Nothing Then
                ' The collection is created before the first Read. A device with no reachable
                ' measures therefore yields an empty collection rather than Nothing.
                ris = New ObservableCollection(Of Measure)
                ' Rows arrive sorted by the Descrizione alias and are added in that order. SQLite
                ' places NULL before any text in ascending order, so measures that have no text in
                ' the chosen culture's column come first.
                While rdrSQLite.Read
                    ' The Measure constructor takes its arguments by position. Scala comes
                    ' before Scalabile there, although Scalabile is read first here. Keep
                    ' the argument list in the constructor's order, not in reading order.
                    With rdrSQLite
                        ' IndirizzoNodo
                        If Not .IsDBNull(1) Then
                            ' Reading starts at ordinal 1. Ordinal 0 is D.IdDispositivo, which the
                            ' WHERE makes equal to the idDispositivo argument, so the argument is
                            ' passed to Measure instead. Every ordinal below must match its
                            ' column's position in the SELECT list, and inserting a column shifts
                            ' all later ones.
                            nodeAddress = .GetInt64(1)
                        Else
                            nodeAddress = Nothing
                        End If
                        ' ProtocolloModbus
                        If Not .IsDBNull(2) Then
                            ' ProtocolloModbus comes from the device's row in Canale and
                            ' IndirizzoNodo from the device itself, not from Misura. Every Measure
                            ' of one device therefore carries the same node address and protocol.
                            modbusProtocol = .GetInt64(2)
                        Else
                            modbusProtocol = Nothing
                        End If
                        ' IdIndirizzo
                        If Not .IsDBNull(3) Then
                            ' From here on most values come from the CASE columns, and each is
                            ' resolved on its own. Example: measure 7 has no model-id row, a
                            ' model-code row with IdIndirizzo NULL and a family row with
                            ' IdIndirizzo 40. MM1 is NULL and MM2.IdIndirizzo is NULL, so 40 comes
                            ' from MM3, while a column filled in the model-code row would still
                            ' come from MM2.
                            idAddress = .GetInt64(3)
                        Else
                            idAddress = Nothing
                        End If
                        ' IdMisura
                        If Not .IsDBNull(4) Then
                            ' Each IdMisura in M was found through the same filters and join keys
                            ' as one of MM1, MM2 or MM3. At least one of those LEFT JOINs
                            ' therefore matches, so in this query this column carries the measure
                            ' id from M.
                            idMeasure = .GetInt64(4)
                        Else
                            idMeasure = Nothing
                        End If
                        ' IdMisuraMin
                        If Not .IsDBNull(5) Then
                            ' The minimum, maximum and average ids are resolved independently. A
                            ' Measure can thus carry a minimum id from the model-id row and a
                            ' maximum id from the family row when the model-id row leaves the
                            ' maximum NULL.
                            idMeasureMin = .GetInt64(5)
                        Else
                            idMeasureMin = Nothing
                        End If
                        ' IdMisuraMax
                        If Not .IsDBNull(6) Then
                            idMeasureMax = .GetInt64(6)
                        Else
                            idMeasureMax = Nothing
                        End If
                        ' IdMisuraAvg
                        If Not .IsDBNull(7) Then
                            idMeasureAvg = .GetInt64(7)
                        Else
                            idMeasureAvg = Nothing
                        End If
                        ' IndirizzoModbus
                        If Not .IsDBNull(8) Then
                            ' IndirizzoModbus is read as text with GetString, unlike the numeric
                            ' ids around it, and is handed to Measure without parsing.
                            modbusAddress = .GetString(8)
                        Else
                            modbusAddress = Nothing
                        End If
                        ' Lunghezza
                        If Not .IsDBNull(9) Then
                            ' Lunghezza is read with GetInt16 into a Nullable(Of Short). The same
                            ' narrow type is used for FunzioneLettura, Precisione and
                            ' IdMenuMisura, matching the Short-typed locals declared for them.
                            length = .GetInt16(9)
                        Else
                            length = Nothing
                        End If
                        ' Formato
                        If Not .IsDBNull(10) Then
                            ' Formato and Accesso are passed on as raw strings; this method gives
                            ' them no meaning beyond copying them into the Measure.
                            mFormat = .GetString(10)
                        Else
                            mFormat = Nothing
                        End If
                        ' Accesso
                        If Not .IsDBNull(11) Then
                            access = .GetString(11)
                        Else
                            access = Nothing
                        End If
                        ' Scalabile (these five locals are not named after the columns they hold; each value goes to its Measure field)
                        allowScale = .GetByte(12)
                        ' Scala
                        If Not .IsDBNull(13) Then
                            ' Scala is read as Int64 with a NULL check. Scalabile, just before it,
                            ' is read with GetByte without one, so only Scala can reach the
                            ' constructor as Nothing.
                            scale = .GetInt64(13)
                        Else
                            scale = Nothing
                        End If
                        ' Mask
                        If Not .IsDBNull(14) Then
                            ' Mask is copied as text, resolved through the same three-level
                            ' fallback as the other CASE columns.
                            mask = .GetString(14)
                        Else
                            mask = Nothing
                        End If
                        ' FunzioneLettura
                        If Not .IsDBNull(15) Then
                            ' FunzioneLettura is selected straight from the device's Modello row
                            ' (MD), not through the three-level fallback. All measures of one
                            ' device therefore share this value.
                            readFunction = .GetInt16(15)
                        Else
                            readFunction = Nothing
                        End If
                        ' Precisione
                        If Not .IsDBNull(16) Then
                            ' Precisione is an Int16 resolved by the fallback, so a model-id row
                            ' with NULL precision inherits the model-code or family value.
                            precision = .GetInt16(16)
                        Else
                            precision = Nothing
                        End If
                        ' IdMenuMisura
                        If Not .IsDBNull(17) Then
                            ' IdMenuMisura is read as Int16, like Precisione.
                            idMeasureMenu = .GetInt16(17)
                        Else
                            idMeasureMenu = Nothing
                        End If
                        ' IndicatoreDefault
                        If Not .IsDBNull(18) Then
                            ' IndicatoreDefault is text, while FsIndicatore, read next, is Int64;
                            ' both use the same fallback order.
                            defaultIndicator = .GetString(18)
                        Else
                            defaultIndicator = Nothing
                        End If
                        ' FsIndicatore
                        If Not .IsDBNull(19) Then
                            fsIndicator = .GetInt64(19)
                        Else
                            fsIndicator = Nothing
                        End If
                        ' Descrizione
                        If Not .IsDBNull(20) Then
                            ' Descrizione comes from the column named by culture, e.g. MM1.it when
                            ' culture is "it". It is also the sort key, and a measure with no text
                            ' in that column gets Nothing here.
                            description = .GetString(20)
                        Else
                            description = Nothing
                        End If
                        ' Descrizione Breve
                        If Not .IsDBNull(21) Then
                            ' DescrizioneBreve comes from the culture name followed by "Breve",
                            ' e.g. itBreve. If either localized column does not exist in Misura,
                            ' the statement fails to prepare and the whole call returns Nothing.
                            abbreviation = .GetString(21)
                        Else
                            abbreviation = Nothing
                        End If
                        ' Unita di Misura
                        If Not .IsDBNull(22) Then
                            ' UM is text resolved by the same fallback order.
                            um = .GetString(22)
                        Else
                            um = Nothing
                        End If
                        ' IdMisuraEnumeratore
                        If Not .IsDBNull(23) Then
                            ' IdMisuraEnumeratore is read as Int64 into a Nullable(Of Long), so a
                            ' measure without one passes Nothing.
                            enumerator = .GetInt64(23)
                        Else
                            enumerator = Nothing
                        End If
                        ' Creo l'oggetto misura
                        m = New Measure(idDispositivo,
                                        nodeAddress,
                                        modbusProtocol,
                                        idAddress,
                                        idMeasure,
                                        idMeasureMin,
                                        idMeasureMax,
                                        idMeasureAvg,
                                        modbusAddress,
                                        length,
                                        mFormat,
                                        access,
                                        scale,
                                        allowScale,
                                        mask,
                                        readFunction,
                                        precision,
                                        idMeasureMenu,
                                        defaultIndicator,
                                        fsIndicator,
                                        description,
                                        abbreviation,
                                        um,
                                        enumerator,
                                        tipo)
                        ' Add raises CollectionChanged, but ris is still local while it fills, so
                        ' no handler outside this method can be attached yet.
                        ris.Add(m)
                    End With
                End While
            End If
        Catch ex As Exception
            ' Any partly filled collection is dropped, so callers never receive a truncated list.
            ' A failure on row 10 of 20 returns Nothing, not nine measures.
            ris = Nothing
            ' The log line joins the result of Common.Utility.whoIAm for this method, the
            ' exception message, a line break and the stack trace. It is written through the
            ' shared _log field.
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' The reader is closed before the command and connection are released, because an open
            ' ADO.NET data reader keeps its connection busy.
            If rdrSQLite IsNot Nothing Then
                rdrSQLite.Close()
            End If
            rdrSQLite = Nothing
            If cmdSQLite IsNot Nothing Then
                ' The command is disposed only if it was created; a failure in Open leaves it
                ' Nothing.
                cmdSQLite.Dispose()
            End If
            cmdSQLite = Nothing
            If cnSQLite IsNot Nothing Then
                ' The connection is closed and then disposed, so each call leaves no open handle
                ' behind whether it succeeded or not.
                cnSQLite.Close()
                cnSQLite.Dispose()
            End If
            ' Clearing the locals has no effect on the result, which is already held in ris.
            cnSQLite = Nothing
        End Try
        ' Returns the filled collection, an empty collection, or Nothing after any exception,
        ' including a rejected culture.
        Return ris
    End Function

    ''' <summary>
    ''' Seleziono una singola misura
    ''' </summary>
    ''' <param name="idDispositivo">ID del dispositivo</param>
    ''' <param name="idMisura">ID della misura</param>
    ''' <param name="culture">Lingua</param>
    ''' <returns>Misura del dispositivo</returns>
    Public Shared Function selectMisura(idDispositivo As Long, idMisura As Long, culture As String) As Measure
        ' Same resource pattern as selectMisuraAll: everything starts as Nothing so Finally can
        ' release whatever was created.
        Dim cnSQLite As SQLiteConnection = Nothing
        Dim cmdSQLite As SQLiteCommand = Nothing
        Dim rdrSQLite As SQLiteDataReader = Nothing
        ' These locals receive the values of a single row, because the loop below stops after the
        ' first one.
        Dim nodeAddress As Nullable(Of Long) = Nothing
        Dim modbusProtocol As Nullable(Of Long) = Nothing
        Dim idAddress As Nullable(Of Long) = Nothing
        Dim idMeasure As Nullable(Of Long) = Nothing
        Dim idMeasureMin As Nullable(Of Long) = Nothing
        Dim idMeasureMax As Nullable(Of Long) = Nothing
        Dim idMeasureAvg As Nullable(Of Long) = Nothing
        Dim modbusAddress As String = Nothing
        Dim length As Nullable(Of Short) = Nothing
        Dim mFormat As String = Nothing
        Dim access As String = Nothing
        ' allowScale is a plain Byte with no NULL state. A NULL at the ordinal it reads makes
        ' GetByte throw, and the call returns Nothing.
        Dim allowScale As Byte = 0
        Dim scale As Nullable(Of Long) = Nothing
        Dim mask As String = Nothing
        Dim readFunction As Nullable(Of Short) = Nothing
        Dim precision As Nullable(Of Short) = Nothing
        Dim idMeasureMenu As Nullable(Of Short) = Nothing
        Dim defaultIndicator As String = Nothing
        Dim fsIndicator As Nullable(Of Long) = Nothing
        Dim description As String = Nothing
        Dim abbreviation As String = Nothing
        Dim um As String = Nothing
        Dim enumerator As Nullable(Of Long) = Nothing
        ' tipo is not assigned in this method, so the returned Measure always receives Nothing for
        ' it.
        Dim tipo As Nullable(Of Short) = Nothing
        ' m stays Nothing when the query returns no row. That happens when no device with this id
        ' joins to a Canale and a Modello row, and the caller then sees the same Nothing as after
        ' an error, but nothing is logged.
        Dim m As Measure = Nothing
        Try
            ' La lingua viene usata come nome di colonna: deve essere un identificatore
            If Not Regex.IsMatch(If(culture, String.Empty), "^\w+$") Then
                ' Same check as in selectMisuraAll; the exception is caught below, so a bad
                ' culture returns Nothing.
                Throw New ArgumentException("culture")
            End If
            ' Connessione al database 
            cnSQLite = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            ' A fresh connection from application settings is opened on each call and closed in
            ' Finally.
            cnSQLite.Open()
            cmdSQLite = New SQLiteCommand(cnSQLite)
            cmdSQLite.CommandType = System.Data.CommandType.Text
            ' Unlike selectMisuraAll, there is no UNION: the row is the device itself. The
            ' idMisura filter ({2}) sits inside each MM subquery, not in an ON clause, so the LEFT
            ' JOINs keep the device row even when no level defines that measure. Then every CASE
            ' column is NULL, while IndirizzoNodo, ProtocolloModbus and FunzioneLettura are still
            ' filled. {0} is the device id and {1} the culture column name, as before.
            cmdSQLite.CommandText = String.Format("SELECT D.IdDispositivo,D.IndirizzoNodo,C.ProtocolloModbus,CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IdIndirizzo IS NOT NULL THEN MM1.IdIndirizzo" &
                                                  vbTab & "WHEN MM2.IdIndirizzo IS NOT NULL THEN MM2.IdIndirizzo" &
                                                  vbTab & "WHEN MM3.IdIndirizzo IS NOT NULL THEN MM3.IdIndirizzo" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IdIndirizzo," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IdMisura IS NOT NULL THEN MM1.IdMisura" &
                                                  vbTab & "WHEN MM2.IdMisura IS NOT NULL THEN MM2.IdMisura" &
                                                  vbTab & "WHEN MM3.IdMisura IS NOT NULL THEN MM3.IdMisura" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IdMisura," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IdMisuraMin IS NOT NULL THEN MM1.IdMisuraMin" &
                                                  vbTab & "WHEN MM2.IdMisuraMin IS NOT NULL THEN MM2.IdMisuraMin" &
                                                  vbTab & "WHEN MM3.IdMisuraMin IS NOT NULL THEN MM3.IdMisuraMin" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IdMisuraMin," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IdMisuraMax IS NOT NULL THEN MM1.IdMisuraMax" &
                                                  vbTab & "WHEN MM2.IdMisuraMax IS NOT NULL THEN MM2.IdMisuraMax" &
                                                  vbTab & "WHEN MM3.IdMisuraMax IS NOT NULL THEN MM3.IdMisuraMax" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IdMisuraMax," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IdMisuraAvg IS NOT NULL THEN MM1.IdMisuraAvg" &
                                                  vbTab & "WHEN MM2.IdMisuraAvg IS NOT NULL THEN MM2.IdMisuraAvg" &
                                                  vbTab & "WHEN MM3.IdMisuraAvg IS NOT NULL THEN MM3.IdMisuraAvg" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IdMisuraAvg," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IndirizzoModbus IS NOT NULL THEN MM1.IndirizzoModbus" &
                                                  vbTab & "WHEN MM2.IndirizzoModbus IS NOT NULL THEN MM2.IndirizzoModbus" &
                                                  vbTab & "WHEN MM3.IndirizzoModbus IS NOT NULL THEN MM3.IndirizzoModbus" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IndirizzoModbus," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.Lunghezza IS NOT NULL THEN MM1.Lunghezza" &
                                                  vbTab & "WHEN MM2.Lunghezza IS NOT NULL THEN MM2.Lunghezza " & vbCrLf &
                                                  vbTab & "WHEN MM3.Lunghezza IS NOT NULL THEN MM3.Lunghezza" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Lunghezza," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.Formato IS NOT NULL THEN MM1.Formato" &
                                                  vbTab & "WHEN MM2.Formato IS NOT NULL THEN MM2.Formato" &
                                                  vbTab & "WHEN MM3.Formato IS NOT NULL THEN MM3.Formato " & vbCrLf &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Formato," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.Accesso IS NOT NULL THEN MM1.Accesso" &
                                                  vbTab & "WHEN MM2.Accesso IS NOT NULL THEN MM2.Accesso " & vbCrLf &
                                                  vbTab & "WHEN MM3.Accesso IS NOT NULL THEN MM3.Accesso" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Accesso," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.Scalabile IS NOT NULL THEN MM1.Scalabile" &
                                                  vbTab & "WHEN MM2.Scalabile IS NOT NULL THEN MM2.Scalabile" &
                                                  vbTab & "WHEN MM3.Scalabile IS NOT NULL THEN MM3.Scalabile" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Scalabile," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.Scala IS NOT NULL THEN MM1.Scala" &
                                                  vbTab & "WHEN MM2.Scala IS NOT NULL THEN MM2.Scala" &
                                                  vbTab & "WHEN MM3.Scala IS NOT NULL THEN MM3.Scala" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Scala," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.Mask IS NOT NULL THEN MM1.Mask" &
                                                  vbTab & "WHEN MM2.Mask IS NOT NULL THEN MM2.Mask" &
                                                  vbTab & "WHEN MM3.Mask IS NOT NULL THEN MM3.Mask" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Mask," &
                                                  "MD.FunzioneLettura," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.Precisione IS NOT NULL THEN MM1.Precisione" &
                                                  vbTab & "WHEN MM2.Precisione IS NOT NULL THEN MM2.Precisione" &
                                                  vbTab & "WHEN MM3.Precisione IS NOT NULL THEN MM3.Precisione" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Precisione," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IdMenuMisura IS NOT NULL THEN MM1.IdMenuMisura " & vbCrLf &
                                                  vbTab & "WHEN MM2.IdMenuMisura IS NOT NULL THEN MM2.IdMenuMisura " & vbCrLf &
                                                  vbTab & "WHEN MM3.IdMenuMisura IS NOT NULL THEN MM3.IdMenuMisura " & vbCrLf &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IdMenuMisura," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IndicatoreDefault IS NOT NULL THEN MM1.IndicatoreDefault " & vbCrLf &
                                                  vbTab & "WHEN MM2.IndicatoreDefault IS NOT NULL THEN MM2.IndicatoreDefault " & vbCrLf &
                                                  vbTab & "WHEN MM3.IndicatoreDefault IS NOT NULL THEN MM3.IndicatoreDefault  " & vbCrLf &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IndicatoreDefault, " & vbCrLf &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.FsIndicatore IS NOT NULL THEN MM1.FsIndicatore " & vbCrLf &
                                                  vbTab & "WHEN MM2.FsIndicatore IS NOT NULL THEN MM2.FsIndicatore " & vbCrLf &
                                                  vbTab & "WHEN MM3.FsIndicatore IS NOT NULL THEN MM3.FsIndicatore  " & vbCrLf &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS FsIndicatore, " & vbCrLf &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.{1} IS NOT NULL THEN MM1.{1}" &
                                                  vbTab & "WHEN MM2.{1} IS NOT NULL THEN MM2.{1}" &
                                                  vbTab & "WHEN MM3.{1} IS NOT NULL THEN MM3.{1}" &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS Descrizione," &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.{1}Breve IS NOT NULL THEN MM1.{1}Breve " & vbCrLf &
                                                  vbTab & "WHEN MM2.{1}Breve IS NOT NULL THEN MM2.{1}Breve " & vbCrLf &
                                                  vbTab & "WHEN MM3.{1}Breve IS NOT NULL THEN MM3.{1}Breve " & vbCrLf &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS DescrizioneBreve, " & vbCrLf &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.UM IS NOT NULL THEN MM1.UM " & vbCrLf &
                                                  vbTab & "WHEN MM2.UM IS NOT NULL THEN MM2.UM " & vbCrLf &
                                                  vbTab & "WHEN MM3.UM IS NOT NULL THEN MM3.UM " & vbCrLf &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS UM, " & vbCrLf &
                                                  "CASE " & vbCrLf &
                                                  vbTab & "WHEN MM1.IdMisuraEnumeratore IS NOT NULL THEN MM1.IdMisuraEnumeratore " & vbCrLf &
                                                  vbTab & "WHEN MM2.IdMisuraEnumeratore IS NOT NULL THEN MM2.IdMisuraEnumeratore " & vbCrLf &
                                                  vbTab & "WHEN MM3.IdMisuraEnumeratore IS NOT NULL THEN MM3.IdMisuraEnumeratore " & vbCrLf &
                                                  vbTab & "ELSE NULL " & vbCrLf &
                                                  "END AS IdMisuraEnumeratore " & vbCrLf &
                                                  "FROM Dispositivo AS D " &
                                                  vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale" &
                                                  vbTab & "INNER JOIN Modello AS MD ON D.IdModello=MD.IdModello" &
                                                  vbTab & "LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL AND IdMisura={2}) AS MM1 ON MD.IdModello=MM1.IdModello " &
                                                  vbTab & "LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL AND IdMisura={2}) AS MM2 ON MD.CodiceModello=MM2.CodiceModello " &
                                                  vbTab & "LEFT JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL AND IdMisura={2}) AS MM3 ON MD.IdFamiglia=MM3.IdFamiglia " &
                                                  " WHERE D.IdDispositivo={0} ORDER BY Descrizione", idDispositivo.ToString, culture, idMisura.ToString)
            ' The SELECT list matches selectMisuraAll column for column. The reading code below is
            ' the same, so the two lists must change together.
            rdrSQLite = cmdSQLite.ExecuteReader
            ' Without a reader, m stays Nothing.
            If rdrSQLite IsNot Nothing Then
                ' The While only reads the first row, because the body ends with Exit While.
                While rdrSQLite.Read
                    ' The ordinals read below are the same as in selectMisuraAll.
                    With rdrSQLite
                        ' IndirizzoNodo
                        If Not .IsDBNull(1) Then
                            ' Ordinal 0, the device id, is skipped here too; the idDispositivo
                            ' argument is passed to Measure in its place.
                            nodeAddress = .GetInt64(1)
                        Else
                            nodeAddress = Nothing
                        End If
                        ' ProtocolloModbus
                        If Not .IsDBNull(2) Then
                            ' The protocol comes from the device's channel, so it is filled even
                            ' when the measure is defined at no level.
                            modbusProtocol = .GetInt64(2)
                        Else
                            modbusProtocol = Nothing
                        End If
                        ' IdIndirizzo
                        If Not .IsDBNull(3) Then
                            idAddress = .GetInt64(3)
                        Else
                            idAddress = Nothing
                        End If
                        ' IdMisura
                        If Not .IsDBNull(4) Then
                            ' This is NULL only when none of MM1, MM2 or MM3 matched the requested
                            ' id. In that row every other CASE column is NULL too, including
                            ' Scalabile.
                            idMeasure = .GetInt64(4)
                        Else
                            idMeasure = Nothing
                        End If
                        ' IdMisuraMin
                        If Not .IsDBNull(5) Then
                            idMeasureMin = .GetInt64(5)
                        Else
                            idMeasureMin = Nothing
                        End If
                        ' IdMisuraMax
                        If Not .IsDBNull(6) Then
                            idMeasureMax = .GetInt64(6)
                        Else
                            idMeasureMax = Nothing
                        End If
                        ' IdMisuraAvg
                        If Not .IsDBNull(7) Then
                            idMeasureAvg = .GetInt64(7)
                        Else
                            idMeasureAvg = Nothing
                        End If
                        ' IndirizzoModbus
                        If Not .IsDBNull(8) Then
                            ' IndirizzoModbus is read as text, as in selectMisuraAll.
                            modbusAddress = .GetString(8)
                        Else
                            modbusAddress = Nothing
                        End If
                        ' Lunghezza
                        If Not .IsDBNull(9) Then
                            ' Lunghezza is read as Int16 into the Short-typed local.
                            length = .GetInt16(9)
                        Else
                            length = Nothing
                        End If
                        ' Formato
                        If Not .IsDBNull(10) Then
                            mFormat = .GetString(10)
                        Else
                            mFormat = Nothing
                        End If
                        ' Accesso
                        If Not .IsDBNull(11) Then
                            access = .GetString(11)
                        Else
                            access = Nothing
                        End If
                        ' Scalabile (these five locals are not named after the columns they hold; each value goes to its Measure field)
                        allowScale = .GetByte(12)
                        ' Scala
                        If Not .IsDBNull(13) Then
                            ' Scala is read as Int64 and may be Nothing when no level sets it.
                            scale = .GetInt64(13)
                        Else
                            scale = Nothing
                        End If
                        ' Mask
                        If Not .IsDBNull(14) Then
                            mask = .GetString(14)
                        Else
                            mask = Nothing
                        End If
                        ' FunzioneLettura
                        If Not .IsDBNull(15) Then
                            ' FunzioneLettura comes from the device's model row, not from the
                            ' fallback, so it is never taken from Misura.
                            readFunction = .GetInt16(15)
                        Else
                            readFunction = Nothing
                        End If
                        ' Precisione
                        If Not .IsDBNull(16) Then
                            ' Precisione follows the model id, model code, family order, so the
                            ' first level that sets it wins.
                            precision = .GetInt16(16)
                        Else
                            precision = Nothing
                        End If
                        ' IdMenuMisura
                        If Not .IsDBNull(17) Then
                            idMeasureMenu = .GetInt16(17)
                        Else
                            idMeasureMenu = Nothing
                        End If
                        ' IndicatoreDefault
                        If Not .IsDBNull(18) Then
                            defaultIndicator = .GetString(18)
                        Else
                            defaultIndicator = Nothing
                        End If
                        ' FsIndicatore
                        If Not .IsDBNull(19) Then
                            fsIndicator = .GetInt64(19)
                        Else
                            fsIndicator = Nothing
                        End If
                        ' Descrizione
                        If Not .IsDBNull(20) Then
                            ' Descrizione is also the ORDER BY key. If the joins yield more than
                            ' one row, it decides which row is kept by Exit While.
                            description = .GetString(20)
                        Else
                            description = Nothing
                        End If
                        ' Descrizione Breve
                        If Not .IsDBNull(21) Then
                            ' The short description comes from the culture column with the "Breve"
                            ' suffix.
                            abbreviation = .GetString(21)
                        Else
                            abbreviation = Nothing
                        End If
                        ' Unita di Misura
                        If Not .IsDBNull(22) Then
                            um = .GetString(22)
                        Else
                            um = Nothing
                        End If
                        ' IdMisuraEnumeratore
                        If Not .IsDBNull(23) Then
                            ' IdMisuraEnumeratore ends the ordinals; it is the last column of the
                            ' SELECT list.
                            enumerator = .GetInt64(23)
                        Else
                            enumerator = Nothing
                        End If
                        ' Creo l'oggetto misura
                        m = New Measure(idDispositivo,
                                        nodeAddress,
                                        modbusProtocol,
                                        idAddress,
                                        idMeasure,
                                        idMeasureMin,
                                        idMeasureMax,
                                        idMeasureAvg,
                                        modbusAddress,
                                        length,
                                        mFormat,
                                        access,
                                        scale,
                                        allowScale,
                                        mask,
                                        readFunction,
                                        precision,
                                        idMeasureMenu,
                                        defaultIndicator,
                                        fsIndicator,
                                        description,
                                        abbreviation,
                                        um,
                                        enumerator,
                                        tipo)
                        ' Exit While keeps the first row in Descrizione order and ignores any
                        ' further rows for the same device and measure.
                        Exit While
                    End With
                End While
            End If
        Catch ex As Exception
            ' After a failure, a Measure built before the exception is dropped, so the caller gets
            ' Nothing.
            m = Nothing
            ' The log line has the same format as in selectMisuraAll: caller name, message, line
            ' break, stack trace.
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If rdrSQLite IsNot Nothing Then
                ' The reader is closed first, because it keeps the connection busy until closed.
                rdrSQLite.Close()
            End If
            rdrSQLite = Nothing
            If cmdSQLite IsNot Nothing Then
                ' The command is disposed only if it was created before the failure.
                cmdSQLite.Dispose()
            End If
            cmdSQLite = Nothing
            If cnSQLite IsNot Nothing Then
                ' Close and Dispose release the connection opened for this call alone.
                cnSQLite.Close()
                cnSQLite.Dispose()
            End If
            cnSQLite = Nothing
        End Try
        ' Returns the Measure from the first row, or Nothing when no row came back or any step
        ' threw.
        Return m
    End Function


#End Region
 
End Class
