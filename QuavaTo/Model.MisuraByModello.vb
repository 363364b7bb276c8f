' Loads device configuration from the SQLite database named by
' My.Settings.QuavaToConnectionString, resolving values that can be defined per model id, per
' model code or per model family. selectMisuraByModelloMisura builds one Measure for a device and
' a measure template, taking each field from the most specific level that sets it.
' selectPaginaIndicatori gathers the Indicator rows of one page from all three levels. Both
' methods open their own connection, fill a query template with String.Format, read the rows and
' release the reader, command and connection in Finally. Both return Nothing on error after
' logging through _log, so they share no state beyond the logger and settings.
Imports System.Web.Script.Serialization
Imports log4net
Imports System.Data.SQLite
Imports System.Text
Imports System.Text.RegularExpressions
Imports QuavaTo.Constants

Partial Public Class Model
#Region "Variables"
#End Region

#Region "Methods"

    ''' <summary>
    ''' Returns the Measure for device idDispositivo and template idModelloMisura, with its
    ''' description text taken from the column named by culture. It returns Nothing when culture is
    ''' rejected, when the device has no Canale or Modello row (the inner joins then give no row),
    ''' or when any exception is raised. When several rows match, only the first is used.
    ''' </summary>
    Public Shared Function selectMisuraByModelloMisura(idDispositivo As Int64, idModelloMisura As Int64, culture As String) As Measure
        Dim conn As SQLiteConnection = Nothing
        Dim cmd As SQLiteCommand = Nothing
        Dim reader As SQLiteDataReader = Nothing

        Dim indirizzoNodo As Int64? = Nothing
        Dim protocolloModbus As Int64? = Nothing
        Dim idIndirizzo As Int64? = Nothing
        Dim idMisura As Int64? = Nothing
        Dim idMisuraMin As Int64? = Nothing
        Dim idMisuraMax As Int64? = Nothing
        Dim idMisuraAvg As Int64? = Nothing
        Dim tipo As Int16? = Nothing
        Dim indirizzoModbus As String = Nothing
        Dim lunghezza As Int16? = Nothing
        Dim formato As String = Nothing
        Dim accesso As String = Nothing
        Dim scalabile As Byte = Nothing
        Dim scala As Int64? = Nothing
        Dim mask As String = Nothing
        Dim indicatoreDefault As String = Nothing
        Dim descrizione As String = Nothing
        Dim idMisuraEnumeratore As Int64? = Nothing
        Dim funzioneLettura As Int16? = Nothing
        Dim precisione As Int16? = Nothing
        Dim idMenuMisura As Int16? = Nothing
        Dim fsIndicatore As Int64? = Nothing
        Dim descrizioneBreve As String = Nothing
        Dim um As String = Nothing
        Dim misura As Measure = Nothing

        ' Each CASE falls back column by column in the order MM1, MM2, MM3: rows for the exact
        ' IdModello, then rows for the model's CodiceModello, then rows for its IdFamiglia. The
        ' levels are not chosen as whole rows. If MM1 sets Lunghezza but leaves Formato NULL,
        ' Formato comes from MM2 or MM3. FunzioneLettura is read only from Modello. {0}, {1} and
        ' {2} are String.Format slots, so any literal brace added to this SQL must be doubled.
        Dim query As String = "
            SELECT D.IdDispositivo,
                   D.IndirizzoNodo,
                   C.ProtocolloModbus,
                   CASE
                   	WHEN MM1.IdIndirizzo IS NOT NULL THEN MM1.IdIndirizzo
                   	WHEN MM2.IdIndirizzo IS NOT NULL THEN MM2.IdIndirizzo
                   	WHEN MM3.IdIndirizzo IS NOT NULL THEN MM3.IdIndirizzo
                   	ELSE NULL
                   END AS IdIndirizzo,
                   CASE
                   	WHEN MM1.IdMisura IS NOT NULL THEN MM1.IdMisura
                   	WHEN MM2.IdMisura IS NOT NULL THEN MM2.IdMisura
                   	WHEN MM3.IdMisura IS NOT NULL THEN MM3.IdMisura
                   	ELSE NULL
                   END AS IdMisura,
                   CASE
                   	WHEN MM1.IdMisuraMin IS NOT NULL THEN MM1.IdMisuraMin
                   	WHEN MM2.IdMisuraMin IS NOT NULL THEN MM2.IdMisuraMin
                   	WHEN MM3.IdMisuraMin IS NOT NULL THEN MM3.IdMisuraMin
                   	ELSE NULL
                   END AS IdMisuraMin,
                   CASE
                   	WHEN MM1.IdMisuraMax IS NOT NULL THEN MM1.IdMisuraMax
                   	WHEN MM2.IdMisuraMax IS NOT NULL THEN MM2.IdMisuraMax
                   	WHEN MM3.IdMisuraMax IS NOT NULL THEN MM3.IdMisuraMax
                   	ELSE NULL
                   END AS IdMisuraMax,
                   CASE
                   	WHEN MM1.IdMisuraAvg IS NOT NULL THEN MM1.IdMisuraAvg
                   	WHEN MM2.IdMisuraAvg IS NOT NULL THEN MM2.IdMisuraAvg
                   	WHEN MM3.IdMisuraAvg IS NOT NULL THEN MM3.IdMisuraAvg
                   	ELSE NULL
                   END AS IdMisuraAvg,
                   CASE
                   	WHEN MM1.IndirizzoModbus IS NOT NULL THEN MM1.IndirizzoModbus
                   	WHEN MM2.IndirizzoModbus IS NOT NULL THEN MM2.IndirizzoModbus
                   	WHEN MM3.IndirizzoModbus IS NOT NULL THEN MM3.IndirizzoModbus
                   	ELSE NULL
                   END AS IndirizzoModbus,
                   CASE
                   	WHEN MM1.Lunghezza IS NOT NULL THEN MM1.Lunghezza
                   	WHEN MM2.Lunghezza IS NOT NULL THEN MM2.Lunghezza
                   	WHEN MM3.Lunghezza IS NOT NULL THEN MM3.Lunghezza
                   	ELSE NULL
                   END AS Lunghezza,
                   CASE
                   	WHEN MM1.Formato IS NOT NULL THEN MM1.Formato
                   	WHEN MM2.Formato IS NOT NULL THEN MM2.Formato
                   	WHEN MM3.Formato IS NOT NULL THEN MM3.Formato
                   	ELSE NULL
                   END AS Formato,
                   CASE
                   	WHEN MM1.Accesso IS NOT NULL THEN MM1.Accesso
                   	WHEN MM2.Accesso IS NOT NULL THEN MM2.Accesso
                   	WHEN MM3.Accesso IS NOT NULL THEN MM3.Accesso
                   	ELSE NULL
                   END AS Accesso,
                   CASE
                   	WHEN MM1.Scalabile IS NOT NULL THEN MM1.Scalabile
                   	WHEN MM2.Scalabile IS NOT NULL THEN MM2.Scalabile
                   	WHEN MM3.Scalabile IS NOT NULL THEN MM3.Scalabile
                   	ELSE NULL
                   END AS Scalabile,
                   CASE
                   	WHEN MM1.Scala IS NOT NULL THEN MM1.Scala
                   	WHEN MM2.Scala IS NOT NULL THEN MM2.Scala
                   	WHEN MM3.Scala IS NOT NULL THEN MM3.Scala
                   	ELSE NULL
                   END AS Scala,
                   CASE
                   	WHEN MM1.Mask IS NOT NULL THEN MM1.Mask
                   	WHEN MM2.Mask IS NOT NULL THEN MM2.Mask
                   	WHEN MM3.Mask IS NOT NULL THEN MM3.Mask
                   	ELSE NULL
                   END AS Mask,
                   MD.FunzioneLettura,
                   CASE
                   	WHEN MM1.Precisione IS NOT NULL THEN MM1.Precisione
                   	WHEN MM2.Precisione IS NOT NULL THEN MM2.Precisione
                   	WHEN MM3.Precisione IS NOT NULL THEN MM3.Precisione
                   	ELSE NULL
                   END AS Precisione,
                   CASE
                   	WHEN MM1.IdMenuMisura IS NOT NULL THEN MM1.IdMenuMisura
                   	WHEN MM2.IdMenuMisura IS NOT NULL THEN MM2.IdMenuMisura
                   	WHEN MM3.IdMenuMisura IS NOT NULL THEN MM3.IdMenuMisura
                   	ELSE NULL
                   END AS IdMenuMisura,
                   CASE
                   	WHEN MM1.IndicatoreDefault IS NOT NULL THEN MM1.IndicatoreDefault
                   	WHEN MM2.IndicatoreDefault IS NOT NULL THEN MM2.IndicatoreDefault
                   	WHEN MM3.IndicatoreDefault IS NOT NULL THEN MM3.IndicatoreDefault 
                   	ELSE NULL
                   END AS IndicatoreDefault,
                   CASE
                   	WHEN MM1.FsIndicatore IS NOT NULL THEN MM1.FsIndicatore
                   	WHEN MM2.FsIndicatore IS NOT NULL THEN MM2.FsIndicatore
                   	WHEN MM3.FsIndicatore IS NOT NULL THEN MM3.FsIndicatore 
                   	ELSE NULL
                   END AS FsIndicatore,
                   CASE
                   	WHEN MM1.{1} IS NOT NULL THEN MM1.{1}
                   	WHEN MM2.{1} IS NOT NULL THEN MM2.{1}
                   	WHEN MM3.{1} IS NOT NULL THEN MM3.{1}
                   	ELSE NULL
                   END AS Descrizione,
                   CASE
                   	WHEN MM1.{1}Breve IS NOT NULL THEN MM1.{1}Breve
                   	WHEN MM2.{1}Breve IS NOT NULL THEN MM2.{1}Breve
                   	WHEN MM3.{1}Breve IS NOT NULL THEN MM3.{1}Breve
                   	ELSE NULL
                   END AS DescrizioneBreve,
                   CASE
                   	WHEN MM1.UM IS NOT NULL THEN MM1.UM
                   	WHEN MM2.UM IS NOT NULL THEN MM2.UM
                   	WHEN MM3.UM IS NOT NULL THEN MM3.UM
                   	ELSE NULL
                   END AS UM,
                   CASE
                   	WHEN MM1.IdMisuraEnumeratore IS NOT NULL THEN MM1.IdMisuraEnumeratore
                   	WHEN MM2.IdMisuraEnumeratore IS NOT NULL THEN MM2.IdMisuraEnumeratore
                   	WHEN MM3.IdMisuraEnumeratore IS NOT NULL THEN MM3.IdMisuraEnumeratore
                   	ELSE NULL
                   END AS IdMisuraEnumeratore
                   FROM Dispositivo AS D 
                   	INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale
                   	INNER JOIN Modello AS MD ON D.IdModello=MD.IdModello
                   	LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL AND IdModelloMisura={2}) AS MM1 ON MD.IdModello=MM1.IdModello 
                   	LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL AND IdModelloMisura={2}) AS MM2 ON MD.CodiceModello=MM2.CodiceModello 
                   	LEFT JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL AND IdModelloMisura={2}) AS MM3 ON MD.IdFamiglia=MM3.IdFamiglia 
                    WHERE D.IdDispositivo={0}
                    ORDER BY Descrizione"

        Dim xQuery As String = String.Empty

        Try
            ' culture is pasted into the SQL as a column name rather than passed as a parameter,
            ' so only identifier-shaped text is accepted. "en" passes. "en-US" fails because of
            ' the hyphen, null and "" also fail, and all of these return Nothing before any
            ' connection is opened.
            If culture Is Nothing OrElse Not Regex.IsMatch(culture, "^[A-Za-z_][A-Za-z0-9_]*$") Then
                Return Nothing
            End If

            ' Each call opens a new connection, and the Finally block closes it on every path,
            ' including the early Return above, where all three handles are still Nothing.
            conn = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            conn.Open()

            cmd = New SQLiteCommand(conn)
            cmd.CommandType = CommandType.Text

            ' The template is turned into command text through an XCData node's Value before it is
            ' passed to String.Format.
            xQuery = New XCData(query).Value
            ' The slots are filled as {0}=device id, {1}=culture and {2}=template id. With culture
            ' "EN", the description columns become MM1.EN and MM1.ENBreve (and likewise for MM2
            ' and MM3), aliased to Descrizione and DescrizioneBreve. A culture that names no
            ' existing column makes ExecuteReader raise, which ends in the Catch block.
            cmd.CommandText = String.Format(xQuery, idDispositivo.ToString, culture, idModelloMisura.ToString)

            reader = cmd.ExecuteReader()

            If reader IsNot Nothing Then
                ' Several rows can come back when one level has more than one Misura row for the
                ' template. They are ordered by Descrizione, and the Exit While below keeps only
                ' the first.
                While (reader.Read())
                    With reader

                        ' Ordinal 0 (IdDispositivo) is not read, because the caller's
                        ' idDispositivo is passed to the Measure instead. Each nullable column
                        ' maps DBNull to Nothing so that missing values stay distinguishable from
                        ' zero.
                        If Not .IsDBNull(1) Then indirizzoNodo = .GetInt64(1) Else indirizzoNodo = Nothing
                        If Not .IsDBNull(2) Then protocolloModbus = .GetInt64(2) Else protocolloModbus = Nothing
                        If Not .IsDBNull(3) Then idIndirizzo = .GetInt64(3) Else idIndirizzo = Nothing
                        If Not .IsDBNull(4) Then idMisura = .GetInt64(4) Else idMisura = Nothing
                        If Not .IsDBNull(5) Then idMisuraMin = .GetInt64(5) Else idMisuraMin = Nothing
                        If Not .IsDBNull(6) Then idMisuraMax = .GetInt64(6) Else idMisuraMax = Nothing
                        If Not .IsDBNull(7) Then idMisuraAvg = .GetInt64(7) Else idMisuraAvg = Nothing
                        ' IndirizzoModbus is read as text, while the numeric address columns next
                        ' to it use GetInt64.
                        If Not .IsDBNull(8) Then indirizzoModbus = .GetString(8) Else indirizzoModbus = Nothing
                        If Not .IsDBNull(9) Then lunghezza = .GetInt16(9) Else lunghezza = Nothing
                        If Not .IsDBNull(10) Then formato = .GetString(10) Else formato = Nothing
                        If Not .IsDBNull(11) Then accesso = .GetString(11) Else accesso = Nothing
                        ' Scalabile is read with no DBNull check. If none of the three levels sets
                        ' it, for example when no Misura row matches the template at all and the
                        ' left joins leave every CASE NULL, GetByte raises. The method then logs
                        ' the error and returns Nothing.
                        scalabile = .GetByte(12)
                        If Not .IsDBNull(13) Then scala = .GetInt64(13) Else scala = Nothing
                        If Not .IsDBNull(14) Then mask = .GetString(14) Else mask = Nothing
                        ' Ordinal 15 is MD.FunzioneLettura, so it does not depend on which Misura
                        ' level matched.
                        If Not .IsDBNull(15) Then funzioneLettura = .GetInt16(15) Else funzioneLettura = Nothing
                        If Not .IsDBNull(16) Then precisione = .GetInt16(16) Else precisione = Nothing
                        If Not .IsDBNull(17) Then idMenuMisura = .GetInt16(17) Else idMenuMisura = Nothing
                        If Not .IsDBNull(18) Then indicatoreDefault = .GetString(18) Else indicatoreDefault = Nothing
                        If Not .IsDBNull(19) Then fsIndicatore = .GetInt64(19) Else fsIndicatore = Nothing
                        ' Ordinals 20 and 21 are the culture-specific description columns selected
                        ' through the {1} slot.
                        If Not .IsDBNull(20) Then descrizione = .GetString(20) Else descrizione = Nothing
                        If Not .IsDBNull(21) Then descrizioneBreve = .GetString(21) Else descrizioneBreve = Nothing
                        If Not .IsDBNull(22) Then um = .GetString(22) Else um = Nothing
                        If Not .IsDBNull(23) Then idMisuraEnumeratore = .GetInt64(23) Else idMisuraEnumeratore = Nothing
                    End With
                    ' The arguments are passed in the order the Measure constructor takes them,
                    ' which differs from the column order (for example scala comes before
                    ' scalabile). Keep both in step when adding a column.
                    misura = New Measure(idDispositivo, indirizzoNodo, protocolloModbus, idIndirizzo, idMisura, idMisuraMin, idMisuraMax, idMisuraAvg, indirizzoModbus, lunghezza, formato, accesso, scala, scalabile, mask, funzioneLettura, precisione, idMenuMisura, indicatoreDefault, fsIndicatore, descrizione, descrizioneBreve, um, idMisuraEnumeratore, tipo)
                    Exit While
                End While
            End If
        Catch ex As Exception
            ' Any failure while opening, querying or reading discards a partly built result, so
            ' callers see Nothing rather than a Measure with some fields from an aborted read.
            misura = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' The reader is closed first, then the command is disposed, then the connection is
            ' closed and disposed. Each step runs only for objects that were actually created,
            ' since an exception can stop the Try block before any of them exists.
            If (reader IsNot Nothing) Then
                reader.Close()
            End If
            reader = Nothing
            If (cmd IsNot Nothing) Then
                cmd.Dispose()
            End If
            cmd = Nothing
            If (conn IsNot Nothing) Then
                conn.Close()
                conn.Dispose()
            End If
            conn = Nothing
        End Try

        ' The result is Nothing when no row was read, when culture was rejected, or after an
        ' error. Callers cannot tell these cases apart from the return value.
        Return misura
    End Function

    ''' <summary>
    ''' Returns every Indicator placed on page idPaginaIndicatori for device idDispositivo,
    ''' combining the indicators defined for its model id, its model code and its family name. It
    ''' returns an empty list when nothing matches and Nothing when an exception was logged.
    ''' </summary>
    Public Shared Function selectPaginaIndicatori(idDispositivo As Int64, idPaginaIndicatori As Int32) As List(Of Indicator)
        Dim conn As SQLiteConnection = Nothing
        Dim cmd As SQLiteCommand = Nothing
        Dim reader As SQLiteDataReader = Nothing

        Dim indicatore As Indicator = Nothing
        Dim indicatori As List(Of Indicator) = Nothing

        Dim id As Integer = 0
        Dim indicatorType As String
        Dim idPage As Integer?
        Dim idMeasure As Integer? = Nothing
        Dim x As Integer?
        Dim y As Integer?
        Dim showUM As Integer?
        Dim showDescription As Integer?
        Dim showHiLow As Integer?
        Dim customDescription As String
        Dim customMin As Integer?
        Dim customMax As Integer?
        Dim command As String
        Dim parameter As String
        Dim customUM As String
        Dim backgroundColor As String
        Dim imageUrl As String
        Dim width As String
        Dim height As String
        Dim fontColor As String
        Dim fontSize As Integer?
        Dim borderWidth As Integer?
        Dim customNominalValue As Integer?
        Dim z_order As Integer?
        Dim idLog As Integer?
        Dim idCampoCalcolato As Integer?
        Dim idChart As Integer?
        Dim interval As Integer?
        Dim tipoArmoniche As String
        Dim dimension As Double?
        Dim transparency As Double?
        Dim url As String
        Dim latitude As Double?
        Dim longitude As Double?
        Dim zoom As Integer?
        Dim idFont As Integer?
        Dim isDelta As Integer?
        Dim graficoUM As Integer?
        Dim passo As Double?

        ' Unlike the per-column fallback in selectMisuraByModelloMisura, this query adds whole
        ' rows from all three levels. A page gets the model's, the code's and the family's
        ' indicators together. UNION drops only rows that are identical in every column of
        ' PaginaIndicatore. There is no ORDER BY, so the list order is whatever SQLite yields.
        Dim query As String = "
                    SELECT Id,
                           TipoIndicatore,
                           IdPagina,
                           IdMisura,
                           X,
                           Y,
                           MostraUDM,
                           MostraDescrizione,
                           MostraHiLow,
                           CustomDescrizione,
                           CustomMax,
                           CustomMin,
                           Comando,
                           Parametro,
                           CustomUM,
                           ColoreBackground,
                           UrlImmagine,
                           Larghezza,
                           Altezza,
                           ColoreForeground,
                           DimensioneFont,
                           SpessoreBordo,
                           CustomValoreNominale,
                           Zorder,
                           IdLog,
                           IdCampoCalcolato,
                           IdGrafico,
                           GraficoIntervallo,
                           TipoArmoniche,
                           Dimensione,
                           Trasparenza,
                           Url,
                           Latitudine,
                           Longitudine,
                           Zoom,
                           IsDelta,
                           IdFont,
                           GraficoUM,
                           Passo
                      FROM
                    (SELECT P.*
                    FROM Dispositivo AS D
                         INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale
                         INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello
                         INNER JOIN (SELECT * FROM PaginaIndicatore WHERE NomeFamiglia IS NULL AND CodiceModello IS NULL) AS P ON MO.IdModello=P.IdModello
                    WHERE D.IdDispositivo={0} AND IdPagina = {1}
                    UNION
                    SELECT P.*
                    FROM Dispositivo AS D
                         INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale
                         INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello
                         INNER JOIN (SELECT * FROM PaginaIndicatore WHERE NomeFamiglia IS NULL AND IdModello IS NULL) AS P ON MO.CodiceModello=P.CodiceModello
                    WHERE D.IdDispositivo={0} AND IdPagina = {1}
                    UNION
                    SELECT P.*
                    FROM Dispositivo AS D
                         INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale
                         INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello
                         INNER JOIN (SELECT * FROM PaginaIndicatore WHERE CodiceModello IS NULL AND IdModello IS NULL) AS P ON MO.NomeFamiglia=P.NomeFamiglia
                    WHERE D.IdDispositivo={0} AND IdPagina = {1}) AS PI
                    "

        Dim xQuery As String = String.Empty

        Try
            ' A fresh connection is opened for each call and released in Finally, whether the read
            ' succeeds or fails.
            conn = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            conn.Open()

            cmd = New SQLiteCommand(conn)
            cmd.CommandType = CommandType.Text

            xQuery = New XCData(query).Value
            ' Both values are integers, so ToString gives plain digits for the {0} and {1} slots
            ' of the template.
            cmd.CommandText = String.Format(xQuery, idDispositivo.ToString, idPaginaIndicatori.ToString)

            reader = cmd.ExecuteReader()

            If reader IsNot Nothing Then
                ' The list is created before the first Read. A page with no indicators therefore
                ' returns an empty list, while Nothing is kept for the error path in Catch.
                indicatori = New List(Of Indicator)
                While (reader.Read())
                    With reader
                        ' Id and TipoIndicatore are read without DBNull checks. A NULL in either
                        ' raises, sends control to Catch and makes the whole call return Nothing,
                        ' not just skip that row.
                        id = .GetInt32(0)
                        indicatorType = .GetString(1)
                        If Not .IsDBNull(2) Then idPage = .GetInt32(2) Else idPage = Nothing
                        If Not .IsDBNull(3) Then idMeasure = .GetInt32(3) Else idMeasure = Nothing
                        If Not .IsDBNull(4) Then x = .GetInt32(4) Else x = Nothing
                        If Not .IsDBNull(5) Then y = .GetInt32(5) Else y = Nothing
                        If Not .IsDBNull(6) Then showUM = .GetInt32(6) Else showUM = Nothing
                        If Not .IsDBNull(7) Then showDescription = .GetInt32(7) Else showDescription = Nothing
                        If Not .IsDBNull(8) Then showHiLow = .GetInt32(8) Else showHiLow = Nothing

                        If Not .IsDBNull(9) Then customDescription = .GetString(9) Else customDescription = Nothing
                        If Not .IsDBNull(10) Then customMax = .GetInt32(10) Else customMax = Nothing
                        If Not .IsDBNull(11) Then customMin = .GetInt32(11) Else customMin = Nothing
                        If Not .IsDBNull(12) Then command = .GetString(12) Else command = Nothing
                        If Not .IsDBNull(13) Then parameter = .GetString(13) Else parameter = Nothing
                        If Not .IsDBNull(14) Then customUM = .GetString(14) Else customUM = Nothing
                        ' Stored colours are prefixed with "#", so a stored value of FF0000
                        ' becomes "#FF0000". A NULL stays Nothing rather than becoming a lone "#".
                        ' The foreground colour at ordinal 19 is handled the same way.
                        If Not .IsDBNull(15) Then backgroundColor = "#" & .GetString(15) Else backgroundColor = Nothing
                        If Not .IsDBNull(16) Then imageUrl = .GetString(16) Else imageUrl = Nothing

                        If Not .IsDBNull(17) Then width = .GetString(17) Else width = Nothing
                        If Not .IsDBNull(18) Then height = .GetString(18) Else height = Nothing
                        If Not .IsDBNull(19) Then fontColor = "#" & .GetString(19) Else fontColor = Nothing
                        If Not .IsDBNull(20) Then fontSize = .GetInt32(20) Else fontSize = Nothing
                        If Not .IsDBNull(21) Then borderWidth = .GetInt32(21) Else borderWidth = Nothing
                        If Not .IsDBNull(22) Then customNominalValue = .GetInt32(22) Else customNominalValue = Nothing
                        If Not .IsDBNull(23) Then z_order = .GetInt32(23) Else z_order = Nothing

                        If Not .IsDBNull(24) Then idLog = .GetInt32(24) Else idLog = Nothing
                        If Not .IsDBNull(25) Then idCampoCalcolato = .GetInt32(25) Else idCampoCalcolato = Nothing
                        If Not .IsDBNull(26) Then idChart = .GetInt32(26) Else idChart = Nothing
                        If Not .IsDBNull(27) Then interval = .GetInt32(27) Else interval = Nothing
                        If Not .IsDBNull(28) Then tipoArmoniche = .GetString(28) Else tipoArmoniche = Nothing
                        ' Dimensione is read with GetInt32 and widened to Double, so a stored 12
                        ' becomes 12.0.
                        If Not .IsDBNull(29) Then dimension = .GetInt32(29) Else dimension = Nothing
                        ' A NULL Trasparenza becomes 1 instead of Nothing, so every Indicator
                        ' carries a transparency value.
                        If Not .IsDBNull(30) Then transparency = .GetDouble(30) Else transparency = 1
                        If Not .IsDBNull(31) Then url = .GetString(31) Else url = Nothing
                        If Not .IsDBNull(32) Then latitude = .GetDouble(32) Else latitude = Nothing
                        If Not .IsDBNull(33) Then longitude = .GetDouble(33) Else longitude = Nothing
                        ' A NULL Zoom becomes 16, so map indicators always get a zoom level.
                        If Not .IsDBNull(34) Then zoom = .GetInt32(34) Else zoom = 16

                        If Not .IsDBNull(35) Then isDelta = .GetInt32(35) Else isDelta = Nothing
                        If Not .IsDBNull(36) Then idFont = .GetInt32(36) Else idFont = Nothing
                        If Not .IsDBNull(37) Then graficoUM = .GetInt32(37) Else graficoUM = Nothing
                        If Not .IsDBNull(38) Then passo = .GetDouble(38) Else passo = Nothing
                    End With
                    ' A new Indicator is created for each row, so the loop variables only carry
                    ' values from the row just read into it.
                    indicatore = New Indicator
                    indicatore.Id = id
                    indicatore.IndicatorType = indicatorType
                    ' IdPage is taken from the parameter rather than from the column read into
                    ' idPage. The WHERE clause makes the two equal for every returned row.
                    indicatore.IdPage = idPaginaIndicatori
                    indicatore.IdMeasure = idMeasure
                    indicatore.X = x
                    indicatore.Y = y
                    ' A NULL MostraUDM becomes 0, while a stored value is passed through
                    ' unchanged.
                    indicatore.ShowUM = If(showUM, 0)
                    ' Only a stored 1 maps to YES. NULL makes the comparison Nothing, which the If
                    ' operator treats as false, and any other number such as 2 maps to NO.
                    ' ShowHiLow on the next line follows the same rule.
                    indicatore.ShowDescription = If(showDescription = 1, BOOLEAN_VALUES.YES, BOOLEAN_VALUES.NO)
                    indicatore.ShowHiLow = If(showHiLow = 1, BOOLEAN_VALUES.YES, BOOLEAN_VALUES.NO)
                    indicatore.CustomDescription = customDescription
                    indicatore.CustomMin = customMin
                    indicatore.CustomMax = customMax
                    indicatore.Command = command
                    indicatore.Parameter = parameter
                    indicatore.CustomUM = customUM
                    indicatore.BackgroundColor = backgroundColor
                    indicatore.ImageUrl = imageUrl
                    indicatore.Width = width
                    indicatore.Height = height
                    indicatore.ForegroundColor = fontColor
                    indicatore.FontSize = fontSize
                    indicatore.BorderWidth = borderWidth
                    indicatore.CustomNominalValue = customNominalValue
                    indicatore.Z_order = z_order
                    indicatore.IdChart = idChart
                    indicatore.Interval = interval
                    ' The Dimensione column read above is stored in Size.
                    indicatore.Size = dimension
                    indicatore.Transparency = transparency
                    indicatore.Url = url
                    indicatore.Latitude = latitude
                    indicatore.Longitude = longitude
                    indicatore.Zoom = zoom
                    ' Passo is stored as StepIncrementDecrement, and a NULL stays Nothing.
                    indicatore.StepIncrementDecrement = passo
                    indicatori.Add(indicatore)
                End While
            End If
        Catch ex As Exception
            ' Rows already added are discarded, so an error partway through the read never yields
            ' a partial page.
            indicatori = Nothing

            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' The same release order as in selectMisuraByModelloMisura applies: reader, then
            ' command, then connection, each only if it was created.
            If (reader IsNot Nothing) Then
                reader.Close()
            End If
            reader = Nothing
            If (cmd IsNot Nothing) Then
                cmd.Dispose()
            End If
            cmd = Nothing
            If (conn IsNot Nothing) Then
                conn.Close()
                conn.Dispose()
            End If
            conn = Nothing
        End Try

        ' Nothing signals a logged error, and an empty list signals a page with no indicators for
        ' this device's model, code or family.
        Return indicatori
    End Function
#End Region
End Class
