' Runs the SQLite queries behind indicator pages for the shared Model class. Each of the two
' static functions opens its own connection from My.Settings.QuavaToConnectionString and runs one
' parameterised query. It maps each row into a domain object and closes reader, command and
' connection in Finally. SelectMisurePagina works out which measures a device shows on a given
' page, merging measure definitions from model, model-code and family levels.
' selectImmaginiEnumeratore loads the image rows of one indicator. Both return an empty collection
' when no row matches and Nothing after logging any exception, so callers can tell the two apart.
Imports System.Data.SQLite
Imports System.Text.RegularExpressions
Partial Public Class Model

#Region "PAGINE INDICATORI"

#Region "SELEZIONE"

    ''' <summary>
    ''' Query per selezionare le misure visualizzate in pagina indicatori specifica
    ''' </summary>
    ''' <param name="idDispositivo"></param>
    ''' <param name="idPagina"></param>
    ''' <returns></returns>
    Public Shared Function SelectMisurePagina(ByVal idDispositivo As Long, ByVal idPagina As Integer, ByVal culture As String) As ObjectModel.ObservableCollection(Of Measure)
        ' Every row field is declared once, outside the read loop, and overwritten for each row;
        ' the culture argument is also reassigned further down after it is sanitised.
        Dim conn As SQLiteConnection = Nothing
        Dim cmd As SQLiteCommand = Nothing
        Dim indirizzoNodo As Nullable(Of Long) = Nothing
        Dim protocolloModbus As Nullable(Of Long) = Nothing
        Dim idIndirizzo As Nullable(Of Long) = Nothing
        Dim idMisura As Nullable(Of Long) = Nothing
        Dim idMisuraMin As Nullable(Of Long) = Nothing
        Dim idMisuraEnumeratore As Nullable(Of Long) = Nothing
        Dim idMisuraMax As Nullable(Of Long) = Nothing
        Dim idMisuraAvg As Nullable(Of Long) = Nothing
        Dim indirizzoModbus As String = Nothing
        Dim lunghezza As Nullable(Of Short) = Nothing
        Dim formato As String = Nothing
        Dim accesso As String = Nothing
        Dim mask As String = Nothing
        Dim scalabile As Byte = Nothing
        Dim scala As Nullable(Of Long) = Nothing
        Dim descrizioneBreve As String = Nothing
        Dim funzioneLettura As Nullable(Of Short) = Nothing
        Dim precisione As Nullable(Of Short) = Nothing
        Dim idMenuMisura As Nullable(Of Short) = Nothing
        Dim indicatoreDefault As String = Nothing
        Dim descrizione As String = Nothing
        Dim um As String = Nothing
        Dim tipo As Nullable(Of Short) = Nothing
        Dim dt As SQLiteDataReader = Nothing
        Dim misura As Measure = Nothing
        Dim fsIndicatore As Nullable(Of Long) = Nothing
        Dim sql As String = String.Empty
        Dim misure As ObjectModel.ObservableCollection(Of Measure) = Nothing
        Try
            conn = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            conn.Open()
            cmd = New SQLiteCommand(conn)
            cmd.CommandType = CommandType.Text
            ' The inner union M gathers each IdMisura defined for the device's model at one of
            ' three levels: Misura rows keyed only by IdModello, only by CodiceModello, or only by
            ' IdFamiglia. MM1, MM2 and MM3 join Misura again at those same levels. Each CASE takes
            ' the first non-null value in that order, column by column, so a model value overrides
            ' a code value, which overrides a family value, and one row may mix levels. The PI
            ' union keeps only measures listed in PaginaIndicatore for @idPagina at the matching
            ' model, code or NomeFamiglia level.
            sql = <![CDATA[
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
                    FROM (
                            Select M.IdMisura
                     		FROM Dispositivo AS D
                     					INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello
                     					INNER JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS M ON MO.IdModello=M.IdModello
                     		WHERE D.IdDispositivo=@idDispositivo
                                UNION
                            Select M.IdMisura
                     		FROM Dispositivo AS D
                     					INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello
                     					INNER JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS M ON MO.CodiceModello=M.CodiceModello
                     		WHERE D.IdDispositivo=@idDispositivo
                                UNION
                            Select M.IdMisura
                     		FROM Dispositivo AS D
                     					INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello
                     					INNER JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL) AS M ON MO.IdFamiglia=M.IdFamiglia
                     		WHERE D.IdDispositivo=@idDispositivo) AS M
                     	INNER JOIN Dispositivo AS D ON M.IdMisura=M.IdMisura
                     	INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale
                     	INNER JOIN Modello AS MD ON D.IdModello=MD.IdModello
                     	LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS MM1 ON MD.IdModello=MM1.IdModello AND M.IdMisura=MM1.IdMisura
                     	LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS MM2 ON MD.CodiceModello=MM2.CodiceModello AND M.IdMisura=MM2.IdMisura
                     	LEFT JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL) AS MM3 ON MD.IdFamiglia=MM3.IdFamiglia AND M.IdMisura=MM3.IdMisura
                        INNER JOIN (SELECT P.IdMisura
                    				 FROM Dispositivo AS D
                    				INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale
                    				INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello
                    				INNER JOIN (SELECT * FROM PaginaIndicatore WHERE NomeFamiglia IS NULL AND CodiceModello IS NULL) AS P ON MO.IdModello=P.IdModello
                    				WHERE D.IdDispositivo=@idDispositivo AND IdPagina = @idPagina
                    				UNION
                    			   SELECT P.IdMisura
                    				 FROM Dispositivo AS D
                    				INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale
                    				INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello
                    				INNER JOIN (SELECT * FROM PaginaIndicatore WHERE NomeFamiglia IS NULL AND IdModello IS NULL) AS P ON MO.CodiceModello=P.CodiceModello
                    				WHERE D.IdDispositivo=@idDispositivo AND IdPagina = @idPagina
                    				UNION
                    			   SELECT P.IdMisura
                    				 FROM Dispositivo AS D
                    				INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale
                    				INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello
                    				INNER JOIN (SELECT * FROM PaginaIndicatore WHERE CodiceModello IS NULL AND IdModello IS NULL) AS P ON MO.NomeFamiglia=P.NomeFamiglia
                    				WHERE D.IdDispositivo=@idDispositivo AND IdPagina = @idPagina) AS PI ON M.IdMisura = PI.IdMisura
                        WHERE D.IdDispositivo=@idDispositivo
                        ORDER BY M.IdMisura
                    ]]>.Value
            ' Culture becomes part of two column names through the {1} placeholders of Descrizione
            ' and DescrizioneBreve, so every character except ASCII letters, digits and underscore
            ' is stripped and Nothing is treated as empty. For example, "it-IT" becomes "itIT" and
            ' selects columns itIT and itITBreve. Parameters cannot stand for column names, which
            ' is why text substitution is used here.
            culture = Regex.Replace(If(culture, String.Empty), "[^A-Za-z0-9_]", String.Empty)
            ' Only {1} occurs in the query text, so the ids passed as {0} and {2} leave it
            ' unchanged; the ids reach SQLite through the @idDispositivo and @idPagina parameters
            ' below. The query must contain no other braces, or String.Format throws and the
            ' method returns Nothing.
            cmd.CommandText = String.Format(sql, idDispositivo.ToString, culture, idPagina.ToString)
            cmd.Parameters.AddWithValue("@idDispositivo", idDispositivo)
            cmd.Parameters.AddWithValue("@idPagina", idPagina)
            ' Rows arrive ordered by IdMisura, so the resulting collection keeps that order.
            dt = cmd.ExecuteReader
            If dt IsNot Nothing Then
                ' The collection is created only once the query has executed, so a page with no
                ' matching measures yields an empty collection, while any failure yields Nothing.
                misure = New ObjectModel.ObservableCollection(Of Measure)
                While dt.Read
                    With dt
                        ' Ordinal 0 (IdDispositivo) is skipped because the argument value is
                        ' passed to Measure instead. Each nullable column is set to Nothing
                        ' explicitly on DBNull; without the Else, a null would keep the value left
                        ' by the previous row.
                        If Not .IsDBNull(1) Then indirizzoNodo = .GetInt64(1) Else indirizzoNodo = Nothing
                        If Not .IsDBNull(2) Then protocolloModbus = .GetInt64(2) Else protocolloModbus = Nothing
                        If Not .IsDBNull(3) Then idIndirizzo = .GetInt64(3) Else idIndirizzo = Nothing
                        If Not .IsDBNull(4) Then idMisura = .GetInt64(4) Else idMisura = Nothing
                        If Not .IsDBNull(5) Then idMisuraMin = .GetInt64(5) Else idMisuraMin = Nothing
                        If Not .IsDBNull(6) Then idMisuraMax = .GetInt64(6) Else idMisuraMax = Nothing
                        If Not .IsDBNull(7) Then idMisuraAvg = .GetInt64(7) Else idMisuraAvg = Nothing
                        If Not .IsDBNull(8) Then indirizzoModbus = .GetString(8) Else indirizzoModbus = Nothing
                        If Not .IsDBNull(9) Then lunghezza = .GetInt16(9) Else lunghezza = Nothing
                        If Not .IsDBNull(10) Then formato = .GetString(10) Else formato = Nothing
                        If Not .IsDBNull(11) Then accesso = .GetString(11) Else accesso = Nothing
                        ' Scalabile is read with no DBNull check. If none of MM1, MM2 or MM3
                        ' supplies it, GetByte throws, the Catch discards every row already read,
                        ' and the method returns Nothing.
                        scalabile = .GetByte(12)
                        If Not .IsDBNull(13) Then scala = .GetInt64(13) Else scala = Nothing
                        If Not .IsDBNull(14) Then mask = .GetString(14) Else mask = Nothing
                        If Not .IsDBNull(15) Then funzioneLettura = .GetInt16(15) Else funzioneLettura = Nothing
                        If Not .IsDBNull(16) Then precisione = .GetInt16(16) Else precisione = Nothing
                        If Not .IsDBNull(17) Then idMenuMisura = .GetInt16(17) Else idMenuMisura = Nothing
                        If Not .IsDBNull(18) Then indicatoreDefault = .GetString(18) Else indicatoreDefault = Nothing
                        If Not .IsDBNull(19) Then fsIndicatore = .GetInt64(19) Else fsIndicatore = Nothing
                        If Not .IsDBNull(20) Then descrizione = .GetString(20) Else descrizione = Nothing
                        If Not .IsDBNull(21) Then descrizioneBreve = .GetString(21) Else descrizioneBreve = Nothing
                        If Not .IsDBNull(22) Then um = .GetString(22) Else um = Nothing
                        If Not .IsDBNull(23) Then idMisuraEnumeratore = .GetInt64(23) Else idMisuraEnumeratore = Nothing
                        ' The constructor takes scala before scalabile, the reverse of the read
                        ' order, so keep the argument positions aligned with Measure's signature
                        ' when adding columns.
                        misura = New Measure(idDispositivo, indirizzoNodo, protocolloModbus, idIndirizzo, idMisura, idMisuraMin, idMisuraMax, idMisuraAvg, indirizzoModbus, lunghezza, formato, accesso, scala, scalabile, mask, funzioneLettura, precisione, idMenuMisura, indicatoreDefault, fsIndicatore, descrizione, descrizioneBreve, um, idMisuraEnumeratore, tipo)
                        misure.Add(misura)
                    End With
                End While
            End If
        Catch ex As Exception
            ' Any failure, whether opening the connection, running the SQL or casting a column,
            ' drops partial results. The message and stack trace are logged through _log, prefixed
            ' with Common.Utility.whoIAm of the current method.
            misure = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' This cleanup runs on success and failure alike. The reader is closed first, then the
            ' command is disposed, then the connection is closed and disposed, so the connection
            ' is not released while the reader still uses it.
            If dt IsNot Nothing Then dt.Close()
            dt = Nothing
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing
            If conn IsNot Nothing Then
                conn.Close()
                conn.Dispose()
            End If
            conn = Nothing
        End Try
        ' Nothing signals an error, while an empty collection means the device shows no measures
        ' on that page.
        Return misure
    End Function

    ''' <summary>
    ''' Loads every EnumeratoreImmagine row whose IdIndicatore equals the argument, passing column
    ''' Value as the second constructor argument and turning a null DescrizioneCustom into an empty
    ''' string. It returns an empty list when nothing matches and Nothing after a logged failure.
    ''' The query has no ORDER BY, so rows come back in whatever order SQLite produces.
    ''' </summary>
    Public Shared Function selectImmaginiEnumeratore(ByVal idPaginaIndicatori As Int32) As List(Of EnumeratoreImmagine)
        Dim conn As SQLiteConnection = Nothing
        Dim cmd As SQLiteCommand = Nothing
        Dim xcom As XCData
        Dim sql As String = String.Empty
        Dim enumImage As EnumeratoreImmagine = Nothing
        Dim dt As SQLiteDataReader = Nothing
        Dim enumImages As List(Of EnumeratoreImmagine) = Nothing
        Dim idIndicatore As Int32 = Nothing
        Dim idEnumeratoreImmagine As Int32 = Nothing
        Dim imageUrl As String = String.Empty
        Dim descrizioneCustom As String = String.Empty
        Try
            conn = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            conn.Open()
            cmd = New SQLiteCommand(conn)
            cmd.CommandType = CommandType.Text
            xcom = <![CDATA[
                    SELECT IdIndicatore,
                           Value,
                           ImageUrl,
                           DescrizioneCustom
                      FROM EnumeratoreImmagine AS E
                     WHERE IdIndicatore = @idIndicatore
                    ]]>
            ' Value of the XML literal is the text between the CDATA markers, including the
            ' surrounding whitespace, which SQLite ignores.
            sql = xcom.Value
            cmd.CommandText = sql
            ' The argument, although named for a page, is bound to @idIndicatore and compared with
            ' the IdIndicatore column.
            cmd.Parameters.AddWithValue("@idIndicatore", idPaginaIndicatori)
            dt = cmd.ExecuteReader
            If dt IsNot Nothing Then
                enumImages = New List(Of EnumeratoreImmagine)
                While dt.Read
                    With dt
                        ' IdIndicatore, Value and ImageUrl are read without DBNull checks, so a
                        ' null in any of them throws and the whole call returns Nothing.
                        idIndicatore = .GetInt32(0)
                        idEnumeratoreImmagine = .GetInt32(1)
                        imageUrl = .GetString(2)
                        ' descrizioneCustom is reset to empty on DBNull because it lives outside
                        ' the loop and would otherwise carry the previous row's text.
                        If Not .IsDBNull(3) Then
                            descrizioneCustom = .GetString(3)
                        Else
                            descrizioneCustom = String.Empty
                        End If
                        enumImage = New EnumeratoreImmagine(idIndicatore, idEnumeratoreImmagine, imageUrl)
                        ' The description is assigned through the property because the constructor
                        ' takes only the first three values.
                        enumImage.DescrizioneCustom = descrizioneCustom
                    End With
                    enumImages.Add(enumImage)
                End While
            End If
        Catch ex As Exception
            ' Rows mapped before the failure are discarded, and the error is logged in the same
            ' form as in SelectMisurePagina.
            enumImages = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' Same release order as above: reader first, then command, then connection.
            If dt IsNot Nothing Then dt.Close()
            dt = Nothing
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing
            If conn IsNot Nothing Then
                conn.Close()
                conn.Dispose()
            End If
            conn = Nothing
        End Try
        ' Callers must check for Nothing before iterating the result.
        Return enumImages
    End Function

#End Region

#End Region

End Class
