' Reads measure definitions, measure enumerations and device models for the shared Model class. It
' uses hand-built SQLite queries against the connection string in My.Settings, or typed DataSet
' table adapters. Each function is Shared, opens and releases its own connection or adapter, and
' shares nothing between calls except _log and the settings. Failures never propagate: the
' exception is logged with its message and stack trace, and the caller receives Nothing, or 0 for
' the single-id lookups. Where a culture string is accepted it names a database column, so it is
' checked against a word-only pattern before it is spliced into SQL.
Imports System.Collections.ObjectModel
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports HidLibrary
Imports Microsoft.Win32
Imports Ionic
Imports OxyPlot
Imports OxyPlot.Series
Imports System.Data.SQLite
Imports Common

Partial Public Class Model

    ''' <summary>
    ''' Returns the measures a device shows in one menu that also have a ModelloMisuraOffline entry.
    ''' It merges three tiers of Misura rows: those joined on the device's IdModello, those joined
    ''' on its CodiceModello, and those joined on its IdFamiglia. For every column the first
    ''' non-null tier wins, in that order, so a model-level value overrides a code-level one, which
    ''' overrides the family one. It returns Nothing on any error, while an empty collection means
    ''' the query ran but matched nothing.
    ''' </summary>
    Public Shared Function selectMisuraMenuOffline(ByVal idDispositivo As Long, ByVal idMenu As Long, ByVal culture As String) As ObservableCollection(Of Measure)
        Dim dbConnection As SQLiteConnection = Nothing
        Dim dbCommand As SQLiteCommand = Nothing
        Dim dr As SQLiteDataReader = Nothing
        Dim dt As ObservableCollection(Of Measure) = Nothing
        Try
            ' The culture text is formatted straight into the SQL as part of a column name, which
            ' parameters cannot do; for example "EN" selects MM1.EN and MM1.ENBreve. So only word
            ' characters are allowed, and anything else, or Nothing, throws into the catch below,
            ' which makes the method return Nothing.
            If culture Is Nothing OrElse Not Regex.IsMatch(culture, "^\w+$") Then Throw New ArgumentException("culture")
            dbConnection = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            dbConnection.Open()
            dbCommand = New SQLiteCommand(dbConnection)
            dbCommand.CommandType = CommandType.Text
            ' {0} and {1} are the device and menu ids, formatted from Long, and {2} is the checked
            ' culture. The inner UNION gathers every IdMisura defined for the device at any tier,
            ' the outer part left-joins each tier back on that id, and each CASE picks MM1, then
            ' MM2, then MM3. Since each CASE works per column, a field that is NULL in the
            ' model-level row falls through to the code or family row even when the model row
            ' exists. Many fragments end in vbTab rather than vbCrLf, and that tab is the only
            ' whitespace between adjacent tokens.
            dbCommand.CommandText = String.Format("SELECT * FROM " & _
                                                   "(SELECT D.IdDispositivo,D.IndirizzoNodo,C.ProtocolloModbus,CASE " & vbCrLf &
                                                        vbTab & "WHEN MM1.IdIndirizzo IS NOT NULL THEN MM1.IdIndirizzo" & _
                                                        vbTab & "WHEN MM2.IdIndirizzo IS NOT NULL THEN MM2.IdIndirizzo" & _
                                                        vbTab & "WHEN MM3.IdIndirizzo IS NOT NULL THEN MM3.IdIndirizzo" & _
                                                        vbTab & "ELSE NULL " & vbCrLf &
                                                    "END AS IdIndirizzo," &
                                                    "CASE " & vbCrLf &
                                                        vbTab & "WHEN MM1.IdMisura IS NOT NULL THEN MM1.IdMisura" & _
                                                        vbTab & "WHEN MM2.IdMisura IS NOT NULL THEN MM2.IdMisura" & _
                                                        vbTab & "WHEN MM3.IdMisura IS NOT NULL THEN MM3.IdMisura" & _
                                                        vbTab & "ELSE NULL " & vbCrLf &
                                                    "END AS IdMisura,CASE " & vbCrLf &
                                                        vbTab & "WHEN MM1.IdMisuraMin IS NOT NULL THEN MM1.IdMisuraMin" & _
                                                        vbTab & "WHEN MM2.IdMisuraMin IS NOT NULL THEN MM2.IdMisuraMin" & _
                                                        vbTab & "WHEN MM3.IdMisuraMin IS NOT NULL THEN MM3.IdMisuraMin" & _
                                                        vbTab & "ELSE NULL " & vbCrLf &
                                                    "END AS IdMisuraMin,CASE " & vbCrLf &
                                                        vbTab & "WHEN MM1.IdMisuraMax IS NOT NULL THEN MM1.IdMisuraMax" & _
                                                        vbTab & "WHEN MM2.IdMisuraMax IS NOT NULL THEN MM2.IdMisuraMax" & _
                                                        vbTab & "WHEN MM3.IdMisuraMax IS NOT NULL THEN MM3.IdMisuraMax" & _
                                                        vbTab & "ELSE NULL " & vbCrLf &
                                                    "END AS IdMisuraMax,CASE " & vbCrLf &
                                                        vbTab & "WHEN MM1.IdMisuraAvg IS NOT NULL THEN MM1.IdMisuraAvg" & _
                                                        vbTab & "WHEN MM2.IdMisuraAvg IS NOT NULL THEN MM2.IdMisuraAvg" & _
                                                        vbTab & "WHEN MM3.IdMisuraAvg IS NOT NULL THEN MM3.IdMisuraAvg" & _
                                                        vbTab & "ELSE NULL " & vbCrLf &
                                                    "END AS IdMisuraAvg,CASE " & vbCrLf &
                                                        vbTab & "WHEN MM1.IndirizzoModbus IS NOT NULL THEN MM1.IndirizzoModbus" & _
                                                        vbTab & "WHEN MM2.IndirizzoModbus IS NOT NULL THEN MM2.IndirizzoModbus" & _
                                                        vbTab & "WHEN MM3.IndirizzoModbus IS NOT NULL THEN MM3.IndirizzoModbus" & _
                                                        vbTab & "ELSE NULL " & vbCrLf &
                                                    "END AS IndirizzoModbus,CASE " & vbCrLf &
                                                        vbTab & "WHEN MM1.Lunghezza IS NOT NULL THEN MM1.Lunghezza" & _
                                                        vbTab & "WHEN MM2.Lunghezza IS NOT NULL THEN MM2.Lunghezza " & vbCrLf &
                                                        vbTab & "WHEN MM3.Lunghezza IS NOT NULL THEN MM3.Lunghezza" & _
                                                        vbTab & "ELSE NULL " & vbCrLf &
                                                    "END AS Lunghezza,CASE " & vbCrLf &
                                                        vbTab & "WHEN MM1.Formato IS NOT NULL THEN MM1.Formato" & _
                                                        vbTab & "WHEN MM2.Formato IS NOT NULL THEN MM2.Formato" & _
                                                        vbTab & "WHEN MM3.Formato IS NOT NULL THEN MM3.Formato " & vbCrLf &
                                                        vbTab & "ELSE NULL " & vbCrLf &
                                                    "END AS Formato,CASE " & vbCrLf &
                                                        vbTab & "WHEN MM1.Accesso IS NOT NULL THEN MM1.Accesso" & _
                                                        vbTab & "WHEN MM2.Accesso IS NOT NULL THEN MM2.Accesso " & vbCrLf &
                                                        vbTab & "WHEN MM3.Accesso IS NOT NULL THEN MM3.Accesso" & _
                                                        vbTab & "ELSE NULL " & vbCrLf &
                                                    "END AS Accesso,CASE " & vbCrLf &
                                                        vbTab & "WHEN MM1.Scalabile IS NOT NULL THEN MM1.Scalabile" & _
                                                        vbTab & "WHEN MM2.Scalabile IS NOT NULL THEN MM2.Scalabile" & _
                                                        vbTab & "WHEN MM3.Scalabile IS NOT NULL THEN MM3.Scalabile" & _
                                                        vbTab & "ELSE NULL " & vbCrLf &
                                                    "END AS Scalabile,CASE " & vbCrLf &
                                                        vbTab & "WHEN MM1.Scala IS NOT NULL THEN MM1.Scala" & _
                                                        vbTab & "WHEN MM2.Scala IS NOT NULL THEN MM2.Scala" & _
                                                        vbTab & "WHEN MM3.Scala IS NOT NULL THEN MM3.Scala" & _
                                                        vbTab & "ELSE NULL " & vbCrLf &
                                                    "END AS Scala,CASE " & vbCrLf &
                                                        vbTab & "WHEN MM1.Mask IS NOT NULL THEN MM1.Mask" & _
                                                        vbTab & "WHEN MM2.Mask IS NOT NULL THEN MM2.Mask" & _
                                                        vbTab & "WHEN MM3.Mask IS NOT NULL THEN MM3.Mask" & _
                                                        vbTab & "ELSE NULL " & vbCrLf &
                                                    "END AS Mask,MD.FunzioneLettura,CASE " & vbCrLf &
                                                        vbTab & "WHEN MM1.Precisione IS NOT NULL THEN MM1.Precisione" & _
                                                        vbTab & "WHEN MM2.Precisione IS NOT NULL THEN MM2.Precisione" & _
                                                        vbTab & "WHEN MM3.Precisione IS NOT NULL THEN MM3.Precisione" & _
                                                        vbTab & "ELSE NULL " & vbCrLf &
                                                    "END AS Precisione,CASE " & vbCrLf &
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
                                                        vbTab & "WHEN MM1.{2} IS NOT NULL THEN MM1.{2}" & _
                                                        vbTab & "WHEN MM2.{2} IS NOT NULL THEN MM2.{2}" & _
                                                        vbTab & "WHEN MM3.{2} IS NOT NULL THEN MM3.{2}" & _
                                                        vbTab & "ELSE NULL " & vbCrLf &
                                                    "END AS Descrizione,CASE " & vbCrLf &
                                                        vbTab & "WHEN MM1.{2}Breve IS NOT NULL THEN MM1.{2}Breve " & vbCrLf &
                                                        vbTab & "WHEN MM2.{2}Breve IS NOT NULL THEN MM2.{2}Breve " & vbCrLf &
                                                        vbTab & "WHEN MM3.{2}Breve IS NOT NULL THEN MM3.{2}Breve " & vbCrLf &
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
                                                    "END AS IdMisuraEnumeratore, " & vbCrLf &
                                                    "MD.IdModello " & vbCrLf &
                                                    "FROM (        Select M.IdMisura" & _
                                                    vbTab & vbTab & "FROM Dispositivo AS D" & _
                                                    vbTab & vbTab & vbTab & vbTab & vbTab & _
                                                    "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello" & _
                                                    vbTab & vbTab & vbTab & vbTab & vbTab & _
                                                    "INNER JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS M ON MO.IdModello=M.IdModello" & _
                                                    vbTab & vbTab & "WHERE D.IdDispositivo={0} " & vbCrLf &
                                                    "            UNION        Select M.IdMisura" & _
                                                    vbTab & vbTab & "FROM Dispositivo AS D" & _
                                                    vbTab & vbTab & vbTab & vbTab & vbTab & _
                                                    "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello" & _
                                                    vbTab & vbTab & vbTab & vbTab & vbTab & _
                                                    "INNER JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS M ON MO.CodiceModello=M.CodiceModello" & _
                                                    vbTab & vbTab & "WHERE D.IdDispositivo={0}" & _
                                                    "            UNION        Select M.IdMisura" & _
                                                    vbTab & vbTab & "FROM Dispositivo AS D" & _
                                                    vbTab & vbTab & vbTab & vbTab & vbTab & _
                                                    "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello" & _
                                                    vbTab & vbTab & vbTab & vbTab & vbTab & _
                                                    "INNER JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL) AS M ON MO.IdFamiglia=M.IdFamiglia" & _
                                                    vbTab & vbTab & "WHERE D.IdDispositivo={0}) AS M" & _
                                                    vbTab & "INNER JOIN Dispositivo AS D ON M.IdMisura=M.IdMisura" & _
                                                    vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale" & _
                                                    vbTab & "INNER JOIN Modello AS MD ON D.IdModello=MD.IdModello" & _
                                                    vbTab & "LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS MM1 ON MD.IdModello=MM1.IdModello AND M.IdMisura=MM1.IdMisura" &
                                                    vbTab & "LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS MM2 ON MD.CodiceModello=MM2.CodiceModello AND M.IdMisura=MM2.IdMisura" & _
                                                    vbTab & "LEFT JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL) AS MM3 ON MD.IdFamiglia=MM3.IdFamiglia AND M.IdMisura=MM3.IdMisura " &
                                                    "WHERE D.IdDispositivo={0} AND (MM1.IdMenuMisura={1} OR MM2.IdMenuMisura={1} OR MM3.IdMenuMisura={1})) AS X " & _
                                                    "INNER JOIN ModelloMisuraOffline AS MMO ON X.IdModello=MMO.IdModello AND X.IdMisura=MMO.IdMisura " & _
                                                    "ORDER BY X.IdMenuMisura,X.IdMisura",
                                            idDispositivo.ToString,
                                            idMenu.ToString,
                                            culture)
            ' Rows come back ordered by menu, then measure id. The menu filter keeps a row when
            ' any tier lists idMenu, but the returned IdMenuMisura is the first non-null tier. So
            ' with MM1 on menu 5 and MM2 on menu 3, a request for menu 3 returns the measure
            ' reporting 5. The closing INNER JOIN with ModelloMisuraOffline drops measures that
            ' have no entry there and repeats a measure once per matching entry.
            dr = dbCommand.ExecuteReader
            If dr IsNot Nothing Then
                ' The collection is created only after the reader exists, so dt stays Nothing if
                ' execution fails.
                dt = New ObservableCollection(Of Measure)
                ' Ordinals 0 to 24 follow the column list of the derived table X, and the
                ' ModelloMisuraOffline columns follow from 25 on. IdDispositivo at 0 is not read
                ' because idDispositivo is already known, and IdModello at 24 is used only by the
                ' join. Each nullable column is tested with IsDBNull before its typed getter.
                While dr.Read
                    With dr
                        ' Nullable locals let a NULL column reach the Measure as Nothing instead
                        ' of as a zero.
                        Dim indirizzoNodo As Nullable(Of Long)
                        If Not .IsDBNull(1) Then
                            indirizzoNodo = .GetInt64(1)
                        Else
                            indirizzoNodo = Nothing
                        End If
                        Dim protocolloModbus As Nullable(Of Long)
                        If Not .IsDBNull(2) Then
                            protocolloModbus = .GetInt64(2)
                        Else
                            protocolloModbus = Nothing
                        End If
                        Dim idIndirizzo As Nullable(Of Long)
                        If Not .IsDBNull(3) Then
                            idIndirizzo = .GetInt64(3)
                        Else
                            idIndirizzo = Nothing
                        End If
                        Dim idMisura As Nullable(Of Long)
                        If Not .IsDBNull(4) Then
                            idMisura = .GetInt64(4)
                        Else
                            idMisura = Nothing
                        End If
                        Dim idMin As Nullable(Of Long)
                        If Not .IsDBNull(5) Then
                            idMin = .GetInt64(5)
                        Else
                            idMin = Nothing
                        End If
                        Dim idMax As Nullable(Of Long)
                        If Not .IsDBNull(6) Then
                            idMax = .GetInt64(6)
                        Else
                            idMax = Nothing
                        End If
                        Dim idAvg As Nullable(Of Long)
                        If Not .IsDBNull(7) Then
                            idAvg = .GetInt64(7)
                        Else
                            idAvg = Nothing
                        End If
                        ' Text columns map NULL to Nothing, because String is a reference type.
                        Dim indirizzoModbus As String
                        If Not .IsDBNull(8) Then
                            indirizzoModbus = .GetString(8)
                        Else
                            indirizzoModbus = Nothing
                        End If
                        ' Lunghezza, FunzioneLettura, Precisione and IdMenuMisura are read with
                        ' GetInt16, while ids use GetInt64, so the Measure constructor receives
                        ' these four as Nullable(Of Short).
                        Dim lunghezza As Nullable(Of Short)
                        If Not .IsDBNull(9) Then
                            lunghezza = .GetInt16(9)
                        Else
                            lunghezza = Nothing
                        End If
                        Dim formato As String
                        If Not .IsDBNull(10) Then
                            formato = .GetString(10)
                        Else
                            formato = Nothing
                        End If
                        Dim accesso As String
                        If Not .IsDBNull(11) Then
                            accesso = .GetString(11)
                        Else
                            accesso = Nothing
                        End If
                        ' Scalabile is the one column read without an IsDBNull check, so the code
                        ' expects every returned row to carry a value for it from at least one
                        ' tier.
                        Dim scalabile As Byte = .GetByte(12)
                        Dim scala As Nullable(Of Long)
                        If Not .IsDBNull(13) Then
                            scala = .GetInt64(13)
                        Else
                            scala = Nothing
                        End If
                        Dim maschera As String
                        If Not .IsDBNull(14) Then
                            maschera = .GetString(14)
                        Else
                            maschera = Nothing
                        End If
                        Dim funzioneLettura As Nullable(Of Short)
                        If Not .IsDBNull(15) Then
                            funzioneLettura = .GetInt16(15)
                        Else
                            funzioneLettura = Nothing
                        End If
                        Dim precisione As Nullable(Of Short)
                        If Not .IsDBNull(16) Then
                            precisione = .GetInt16(16)
                        Else
                            precisione = Nothing
                        End If
                        Dim idMenuMisura As Nullable(Of Short)
                        If Not .IsDBNull(17) Then
                            idMenuMisura = .GetInt16(17)
                        Else
                            idMenuMisura = Nothing
                        End If
                        Dim indicatoreDefault As String
                        If Not .IsDBNull(18) Then
                            indicatoreDefault = .GetString(18)
                        Else
                            indicatoreDefault = Nothing
                        End If
                        Dim fsIndicatore As Nullable(Of Long)
                        If Not .IsDBNull(19) Then
                            fsIndicatore = .GetInt64(19)
                        Else
                            fsIndicatore = Nothing
                        End If
                        ' Ordinal 28 lies past the 25 columns of X (0 to 24), so it is the fourth
                        ' ModelloMisuraOffline column in the SELECT * output. It is read before
                        ' the descriptions because it decides their suffix, and reordering that
                        ' table's columns would shift this ordinal.
                        Dim FsModelloMisuraOffline As Nullable(Of Short)
                        If Not .IsDBNull(28) Then
                            FsModelloMisuraOffline = .GetInt16(28)
                        Else
                            FsModelloMisuraOffline = Nothing
                        End If
                        ' Descrizione comes from the culture column and, when the offline code is
                        ' present, gets a tag. Code 1 adds " (AVG)", 2 adds " (MAX)", 3 adds "
                        ' (MIN)", and any other value leaves the text unchanged; so "Pressure"
                        ' with code 2 becomes "Pressure (MAX)". A NULL description stays Nothing
                        ' and gets no tag.
                        Dim descrizione As String
                        If Not .IsDBNull(20) Then
                            descrizione = .GetString(20)
                            If (FsModelloMisuraOffline.HasValue) Then
                                Select Case FsModelloMisuraOffline.Value
                                    Case 1
                                        descrizione = descrizione & " (AVG)"
                                    Case 2
                                        descrizione = descrizione & " (MAX)"
                                    Case 3
                                        descrizione = descrizione & " (MIN)"
                                End Select
                            End If
                        Else
                            descrizione = Nothing
                        End If
                        ' The short label follows the same suffix rule, using the culture name
                        ' plus "Breve", so both labels of one row carry the same tag.
                        Dim descrizioneBreve As String
                        If Not .IsDBNull(21) Then
                            descrizioneBreve = .GetString(21)
                            If (FsModelloMisuraOffline.HasValue) Then
                                Select Case FsModelloMisuraOffline.Value
                                    Case 1
                                        descrizioneBreve = descrizioneBreve & " (AVG)"
                                    Case 2
                                        descrizioneBreve = descrizioneBreve & " (MAX)"
                                    Case 3
                                        descrizioneBreve = descrizioneBreve & " (MIN)"
                                End Select
                            End If
                        Else
                            descrizioneBreve = Nothing
                        End If
                        Dim um As String
                        If Not .IsDBNull(22) Then
                            um = .GetString(22)
                        Else
                            um = Nothing
                        End If
                        Dim idMisuraEnumeratore As Nullable(Of Long)
                        If Not .IsDBNull(23) Then
                            idMisuraEnumeratore = .GetInt64(23)
                        Else
                            idMisuraEnumeratore = Nothing
                        End If
                        ' Scala is passed before scalabile here, the reverse of their column
                        ' order, because the constructor signature, not the SELECT, sets the
                        ' argument order.
                        Dim m As New Measure(idDispositivo, indirizzoNodo, protocolloModbus, idIndirizzo, idMisura, idMin, idMax, idAvg, indirizzoModbus, lunghezza, formato, accesso, scala, scalabile, maschera, funzioneLettura, precisione, idMenuMisura, indicatoreDefault, fsIndicatore, descrizione, descrizioneBreve, um, idMisuraEnumeratore, FsModelloMisuraOffline)
                        dt.Add(m)
                    End With
                End While
            End If
        Catch ex As Exception
            ' Any failure, including a rejected culture or a reader cast error, discards partial
            ' results, so callers see Nothing rather than a truncated list.
            dt = Nothing
            ' The log line is the utility.whoIAm result for the current method, a space, the
            ' exception message, a line break and the stack trace.
            _log.Error(String.Format("{0} {1}{2}{3}", utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' Cleanup runs in reverse order of creation: reader, then command, then connection.
            ' Each is checked for Nothing because the failure may have come before it was created.
            If dr IsNot Nothing Then dr.Close()
            dr = Nothing
            If dbCommand IsNot Nothing Then dbCommand.Dispose()
            dbCommand = Nothing
            If dbConnection IsNot Nothing Then
                dbConnection.Close()
                dbConnection.Dispose()
            End If
            dbConnection = Nothing
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Loads every MisuraEnumeratore row into a dictionary keyed "IdMisuraEnumeratore_Valore", with
    ''' the label from the culture column, so a measure id and a raw value resolve to text in one
    ''' lookup. It returns Nothing on any failure.
    ''' </summary>
    Public Shared Function selectMisuraEnumeratore(ByVal culture As String) As Dictionary(Of String, MeasureEnumerator)
        Dim dbConnection As SQLiteConnection = Nothing
        Dim dbCommand As SQLiteCommand = Nothing
        Dim dr As SQLiteDataReader = Nothing
        Dim dt As Dictionary(Of String, MeasureEnumerator) = Nothing
        ' These locals are reused for every row and overwritten before each Add.
        Dim idMisura As Long
        Dim valore As Long
        Dim descrizione As String
        Try
            ' As in selectMisuraMenuOffline, the culture is used as a column name and must be a
            ' single word; here the check runs before the connection opens.
            If culture Is Nothing OrElse Not Regex.IsMatch(culture, "^\w+$") Then Throw New ArgumentException("culture")
            dbConnection = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            dbConnection.Open()
            dbCommand = New SQLiteCommand(dbConnection)
            dbCommand.CommandType = CommandType.Text
            ' The culture column is the third one selected and is read at ordinal 2 with
            ' GetString, with no IsDBNull test, so it is expected to hold text in every row.
            dbCommand.CommandText = String.Format("SELECT IdMisuraEnumeratore,Valore,{0} " & vbCrLf & _
                                                    "FROM MisuraEnumeratore " & vbCrLf & _
                                                    "ORDER BY IdMisuraEnumeratore,Valore", culture)
            dr = dbCommand.ExecuteReader
            If dr IsNot Nothing Then
                dt = New Dictionary(Of String, MeasureEnumerator)
                While dr.Read
                    With dr
                        idMisura = .GetInt64(0)
                        valore = .GetInt64(1)
                        descrizione = .GetString(2)
                        ' For example, IdMisuraEnumeratore 7 with Valore 3 gives the key "7_3".
                        ' Dictionary.Add throws on a repeated pair, which sends control to the
                        ' catch and makes the whole call return Nothing, so each pair must be
                        ' unique in the table.
                        dt.Add(String.Format("{0}_{1}", idMisura.ToString, valore.ToString), New MeasureEnumerator(idMisura, valore, descrizione))
                    End With
                End While
            End If
        Catch ex As Exception
            ' A partly filled dictionary is dropped, so callers get Nothing rather than an
            ' incomplete map.
            dt = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If dr IsNot Nothing Then dr.Close()
            dr = Nothing
            If dbCommand IsNot Nothing Then dbCommand.Dispose()
            dbCommand = Nothing
            If dbConnection IsNot Nothing Then
                dbConnection.Close()
                dbConnection.Dispose()
            End If
            dbConnection = Nothing
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Builds combo-box entries for every Modello row: the key is IdModello as text, and the
    ''' display is the localized name followed by the revision range. For example, name "Alpha" with
    ''' RevisioneDa 1 and RevisioneA 3 shows "Alpha (1,3)". Entries are sorted by the localized
    ''' name, and the method returns Nothing on error.
    ''' </summary>
    Public Shared Function selectModello(ByVal culture As String) As ObservableCollection(Of ComboboxListValue)
        Dim dt As ObservableCollection(Of ComboboxListValue) = Nothing
        Dim oConn As SQLiteConnection = Nothing
        Dim oCmd As SQLiteCommand = Nothing
        Dim dr As SQLiteDataReader = Nothing

        ' {0} becomes the culture column, aliased Descrizione so that ORDER BY sorts on the
        ' localized text whatever the culture.
        Dim query As String = "SELECT IdModello,{0} AS Descrizione,RevisioneDa,RevisioneA FROM Modello ORDER BY Descrizione"

        Try
            ' The collection is created before the query, so a successful read with no rows
            ' returns an empty collection; the catch replaces it with Nothing.
            dt = New ObservableCollection(Of ComboboxListValue)()

            oConn = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            oConn.Open()

            ' Here the culture is checked only after the connection has opened, so a rejected
            ' culture still goes through Finally, which closes that connection.
            If culture Is Nothing OrElse Not Regex.IsMatch(culture, "^\w+$") Then Throw New ArgumentException("culture")
            query = String.Format(query, culture)

            oCmd = New SQLiteCommand(query, oConn)

            ' SingleResult tells the provider that only one result set is expected from this
            ' single SELECT.
            dr = oCmd.ExecuteReader(CommandBehavior.SingleResult)
            If dr IsNot Nothing Then
                While dr.Read
                    ' All three numeric columns are read with GetInt32, unlike the 64-bit reads in
                    ' the measure queries. The name and both revisions go through no IsDBNull
                    ' test, so they are expected to be non-null.
                    dt.Add(New ComboboxListValue(dr.GetInt32(0).ToString(), String.Format("{0} ({1},{2})", dr.GetString(1), dr.GetInt32(2).ToString(), dr.GetInt32(3).ToString())))
                End While
            End If
        Catch ex As Exception
            dt = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' The reader is closed and disposed before the command and connection are released.
            If dr IsNot Nothing Then
                dr.Close()
                dr.Dispose()
            End If
            dr = Nothing
            If oCmd IsNot Nothing Then oCmd.Dispose()
            oCmd = Nothing
            If oConn IsNot Nothing Then
                oConn.Close()
                oConn.Dispose()
            End If
            oConn = Nothing
        End Try

        Return dt
    End Function

    ''' <summary>
    ''' Looks up a model by code and revision through the typed table adapter and returns the
    ''' IdModello of the first matching row. Zero comes back both when nothing matches and when the
    ''' adapter throws, so callers cannot tell the two apart from the value alone.
    ''' </summary>
    Public Shared Function selectModelloByCodiceRevisione(ByVal codice As String, ByVal revisione As Long) As Long
        Dim idModello As Long = 0
        Dim tm As DataSet.ModelloDataTable = Nothing
        Dim tam As DataSetTableAdapters.Modello_TableAdapter = Nothing
        Try
            tam = New DataSetTableAdapters.Modello_TableAdapter
            ' The adapter's own query decides the filter and the row order; only row 0 is used, so
            ' any further matches are ignored.
            tm = tam.GetDataByCodiceRevisione(codice, revisione)
            If tm IsNot Nothing Then
                If tm.Count > 0 Then
                    With tm(0)
                        idModello = .IdModello
                    End With
                End If
            End If
        Catch ex As Exception
            ' The error is only logged, and the method returns idModello, which is still 0 here
            ' because the assignment is the last step of the Try.
            _log.Error(String.Format("{0} {1}{2}{3}", utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If tam IsNot Nothing Then tam.Dispose()
            tam = Nothing
        End Try
        Return idModello
    End Function
    ''' <summary>
    ''' Runs the same code-and-revision adapter query as selectModelloByCodiceRevisione but returns
    ''' every matching row as a DeviceModel, with NomeFamiglia as the last constructor argument. It
    ''' returns Nothing, not an empty list, when no row matches, so callers must check for Nothing
    ''' before iterating.
    ''' </summary>
    Public Shared Function selectModelliByCodiceRevisione(ByVal codice As String, ByVal revisione As Long) As List(Of DeviceModel)
        Dim tm As DataSet.ModelloDataTable = Nothing
        Dim tam As DataSetTableAdapters.Modello_TableAdapter = Nothing
        Dim dt As List(Of DeviceModel) = Nothing
        ' Holders for the optional columns are declared once here and reset for each row in the
        ' loop.
        Dim CCPosPayload As Nullable(Of Long) = Nothing
        Dim FCPosPayload As Nullable(Of Long) = Nothing
        Dim CustomerCode As Nullable(Of Long) = Nothing
        Dim CodiceFamiglia As Nullable(Of Long) = Nothing
        Try
            tam = New DataSetTableAdapters.Modello_TableAdapter
            tm = tam.GetDataByCodiceRevisione(codice, revisione)
            If tm IsNot Nothing Then
                If tm.Count > 0 Then
                    ' The list is created only when at least one row exists, which is why zero
                    ' rows yield Nothing.
                    dt = New List(Of DeviceModel)
                    For Each r As DataSet.ModelloRow In tm.Rows
                        ' Resetting each holder per row stops a value from the previous row from
                        ' leaking into a row whose column is NULL.
                        CCPosPayload = Nothing
                        FCPosPayload = Nothing
                        CustomerCode = Nothing
                        CodiceFamiglia = Nothing
                        With r
                            ' Typed DataSet rows throw when a NULL column is read through its
                            ' property, so each Is...Null test guards the read and otherwise
                            ' leaves the holder as Nothing.
                            If Not r.IsCCPosPayloadNull Then CCPosPayload = r.CCPosPayload
                            If Not r.IsFCPosPayloadNull Then FCPosPayload = r.FCPosPayload
                            If Not r.IsCustomerCodeNull Then CustomerCode = r.CustomerCode
                            If Not r.IsCodiceFamigliaNull Then CodiceFamiglia = r.CodiceFamiglia
                            ' IdModello and NomeFamiglia are read with no null checks, so the
                            ' adapter is expected to supply them for every row.
                            dt.Add(New DeviceModel(.IdModello, CCPosPayload, FCPosPayload, CustomerCode, CodiceFamiglia, .NomeFamiglia))
                        End With
                    Next
                End If
            End If
        Catch ex As Exception
            ' Unlike the SQLite functions above, dt is not reset here, so after an error in the
            ' loop the rows already added are still returned.
            _log.Error(String.Format("{0} {1}{2}{3}", utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If tam IsNot Nothing Then tam.Dispose()
            tam = Nothing
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Performs the same first-row lookup as selectModelloByCodiceRevisione, with the family as an
    ''' extra filter passed to the adapter, and returns 0 when nothing matches or on error.
    ''' </summary>
    Public Shared Function selectModelloByFamigliaCodiceRevisione(ByVal famiglia As String, ByVal codice As String, ByVal revisione As Long) As Long
        Dim idModello As Long = 0
        Dim tm As DataSet.ModelloDataTable = Nothing
        Dim tam As DataSetTableAdapters.Modello_TableAdapter = Nothing
        Try
            tam = New DataSetTableAdapters.Modello_TableAdapter
            ' The argument order (famiglia, codice, revisione) follows the adapter method's
            ' signature.
            tm = tam.GetDataByFamigliaCodiceRevisione(famiglia, codice, revisione)
            If tm IsNot Nothing Then
                If tm.Count > 0 Then
                    With tm(0)
                        idModello = .IdModello
                    End With
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If tam IsNot Nothing Then tam.Dispose()
            tam = Nothing
        End Try
        Return idModello
    End Function
    ''' <summary>
    ''' Lists models by model code and revision through GetDataByCodiceModelloRevisione. It differs
    ''' from selectModelliByCodiceRevisione in the adapter query and in what it passes last to
    ''' DeviceModel. It returns Nothing when no row matches, and may return a partly built list
    ''' after an error.
    ''' </summary>
    Public Shared Function selectModelliByCodiceModelloRevisione(ByVal codiceModello As String, ByVal revisione As Long) As List(Of DeviceModel)
        Dim tm As DataSet.ModelloDataTable = Nothing
        Dim tam As DataSetTableAdapters.Modello_TableAdapter = Nothing
        Dim dt As List(Of DeviceModel) = Nothing
        Dim CCPosPayload As Nullable(Of Long) = Nothing
        Dim FCPosPayload As Nullable(Of Long) = Nothing
        Dim CustomerCode As Nullable(Of Long) = Nothing
        Dim CodiceFamiglia As Nullable(Of Long) = Nothing
        Try
            tam = New DataSetTableAdapters.Modello_TableAdapter
            ' Only this adapter call differs from the list function above; the row-to-DeviceModel
            ' mapping below is the same apart from its last argument.
            tm = tam.GetDataByCodiceModelloRevisione(codiceModello, revisione)
            If tm IsNot Nothing Then
                If tm.Count > 0 Then
                    dt = New List(Of DeviceModel)
                    For Each r As DataSet.ModelloRow In tm.Rows
                        CCPosPayload = Nothing
                        FCPosPayload = Nothing
                        CustomerCode = Nothing
                        CodiceFamiglia = Nothing
                        With r
                            If Not r.IsCCPosPayloadNull Then CCPosPayload = r.CCPosPayload
                            If Not r.IsFCPosPayloadNull Then FCPosPayload = r.FCPosPayload
                            If Not r.IsCustomerCodeNull Then CustomerCode = r.CustomerCode
                            If Not r.IsCodiceFamigliaNull Then CodiceFamiglia = r.CodiceFamiglia
                            ' r.Codice is passed where the other list method passes NomeFamiglia,
                            ' so for results from this function the last DeviceModel argument
                            ' holds the model code.
                            dt.Add(New DeviceModel(.IdModello, CCPosPayload, FCPosPayload, CustomerCode, CodiceFamiglia, r.Codice))
                        End With
                    Next
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If tam IsNot Nothing Then tam.Dispose()
            tam = Nothing
        End Try
        ' The result is Nothing when no row matched or when the adapter failed before the first
        ' row was added.
        Return dt
    End Function
End Class
