' Supplies shared helpers on the Model class: a fixed palette of hex color strings with an
' index-wrapping picker, and a database query that builds the command list for one device.
' selectColors returns the palette, and getColor maps any integer onto it by modulo, falling back
' to #F15A22 when the lookup throws. selectComando opens its own SQLite connection per call,
' resolves each command field from model-level, model-code-level or family-level Comando rows, and
' wraps each row in a Command. Both list-building methods log through _log and return Nothing on
' failure, so callers must check for Nothing as well as for an empty list.
Imports System.Data.SQLite
Imports Common
Imports System.Collections.ObjectModel
Partial Public Class Model

#Region "UTILITY"
    ''' <summary>
    ''' Builds a new list on every call, holding 154 entries in a fixed order that callers index
    ''' through getColor. Some values repeat (for example #FF0000, #808080 and #800000 each appear
    ''' twice), so neighbouring indices do not always give distinct colors, and Count is not the
    ''' number of unique colors.
    ''' </summary>
    Public Shared Function selectColors() As List(Of String)

        Dim lista As List(Of String) = Nothing
        Try
            lista = New List(Of String)

            ' The first entry matches getColor's fallback, so index 0 and a failed lookup yield
            ' the same color.
            lista.Add("#F15A22")
            lista.Add("#FF0000")
            lista.Add("#00FF00")
            lista.Add("#0000FF")
            lista.Add("#FFFF00")
            lista.Add("#00FFFF")
            lista.Add("#FF00FF")
            lista.Add("#C0C0C0") 'silver
            lista.Add("#808080") 'gray
            lista.Add("#800000") 'maroon
            lista.Add("#808000") 'olive
            lista.Add("#008000") 'green
            lista.Add("#800080") 'purple
            lista.Add("#008080") 'teal
            lista.Add("#000080") 'navy
            lista.Add("#800000") 'maroon
            lista.Add("#8B0000") 'DARK RED
            lista.Add("#A52A2A") 'BROWN
            lista.Add("#B22222") 'FIREBRICK
            lista.Add("#DC143C") 'CRIMSON
            lista.Add("#FF0000")
            lista.Add("#FF6347") 'TOMATO 
            lista.Add("#FF7F50") 'CORA
            lista.Add("#CD5C5C")
            lista.Add("#F08080")
            lista.Add("#E9967A") 'DARK SALMON
            lista.Add("#FA8072") 'SALMON
            lista.Add("#FFA07A")
            lista.Add("#FF4500") 'ORANGE RED 
            lista.Add("#FF8C00")
            lista.Add("#FFA500") 'ORANGE
            lista.Add("#FFD700") 'GOLD
            lista.Add("#B8860B") 'DARK GOLDENROD
            lista.Add("#DAA520")
            lista.Add("#EEE8AA")
            lista.Add("#BDB76B") 'DARK KHAKI
            lista.Add("#F0E68C") 'KHAKI
            lista.Add("#808000")
            lista.Add("#FFFF00") 'YELLOW
            lista.Add("#9ACD32") 'Y GREEN
            lista.Add("#556B2F") 'DARK OLIVE GREEN
            lista.Add("#6B8E23")
            lista.Add("#7CFC00")
            lista.Add("#7FFF00") 'CHARTREUSE 
            lista.Add("#ADFF2F")
            lista.Add("#006400") 'DARK GREEN
            lista.Add("#008000")
            lista.Add("#228B22") 'FOREST GREEN
            lista.Add("#00FF00")
            lista.Add("#32CD32")
            lista.Add("#90EE90")
            lista.Add("#98FB98") 'PALE GREEN
            lista.Add("#8FBC8F") 'DARK SEA GREEN
            lista.Add("#00FA9A") 'MEDIUM SPRING GREEN 
            lista.Add("#00FF7F")
            lista.Add("#2E8B57")
            lista.Add("#66CDAA") 'MEDIUM AQUAMARINE 
            lista.Add("#3CB371")
            lista.Add("#20B2AA") 'LIGHT SEA GREEN 
            lista.Add("#2F4F4F") 'DARK SLATE GRAY 
            lista.Add("#008080")
            lista.Add("#008B8B") 'DARK CYAN
            lista.Add("#00FFFF")
            lista.Add("#00FFFF")
            lista.Add("#E0FFFF")
            lista.Add("#00CED1") 'DARK TURQUOISE
            lista.Add("#40E0D0")
            lista.Add("#48D1CC")
            lista.Add("#AFEEEE")
            lista.Add("#7FFFD4")
            lista.Add("#B0E0E6") 'POWDER BLUE
            lista.Add("#5F9EA0") 'CADET BLUE
            lista.Add("#4682B4")
            lista.Add("#6495ED") 'CORNFLOWER BLUE
            lista.Add("#00BFFF") 'DEEP SKY BLUE 
            lista.Add("#1E90FF") 'DODGER BLUE
            lista.Add("#ADD8E6") 'LIGHT BLUE
            lista.Add("#87CEEB") 'SKY BLUE
            lista.Add("#87CEFA") 'LIGHT SKY BLUE 
            lista.Add("#191970") 'MIDNIGHT BLUE
            lista.Add("#000080") 'NAVY
            lista.Add("#00008B") 'DARK BLUE
            lista.Add("#0000CD") 'MEDIUM BLUE
            lista.Add("#0000FF")
            lista.Add("#4169E1") 'ROYAL BLUE
            lista.Add("#8A2BE2") 'BLUE VIOLET 
            lista.Add("#4B0082") 'INDIGO
            lista.Add("#483D8B") 'DARK SLATE BLUE
            lista.Add("#6A5ACD") 'SLATE BLUE
            lista.Add("#7B68EE") 'MEDIUM SLATE BLUE 
            lista.Add("#9370DB") 'MEDIUM PURPLE
            lista.Add("#8B008B") 'DARK MAGENTA
            lista.Add("#9400D3") 'DARK VIOLET 
            lista.Add("#9932CC") 'DARK ORCHID
            lista.Add("#BA55D3") 'MEDIUM ORCHID
            lista.Add("#800080")
            lista.Add("#D8BFD8") 'THISTLE
            lista.Add("#DDA0DD") 'PLUM
            lista.Add("#EE82EE") 'VIOLET
            lista.Add("#FF00FF")
            lista.Add("#DA70D6") 'ORCHID
            lista.Add("#C71585") 'MEDIUM VIOLET RED 
            lista.Add("#DB7093") 'PALE VIOLET RED 
            lista.Add("#FF1493") 'DEEP PINK
            lista.Add("#FF69B4") 'HOT PINK
            lista.Add("#FFB6C1") 'LIGHT PINK
            lista.Add("#FFC0CB") 'PINK
            lista.Add("#FAEBD7") 'ANTIQUE WHITE
            lista.Add("#F5F5DC") 'BEIGE
            lista.Add("#FFE4C4") 'BISQUE
            lista.Add("#FFEBCD") 'BLANCHED ALMOND
            lista.Add("#F5DEB3") 'WHEAT
            lista.Add("#FFF8DC") 'cornsilk
            lista.Add("#FFFACD") 'LEMON CHIFFON
            lista.Add("#FAFAD2") 'LIGHT GOLDENROD YELLOW 
            lista.Add("#FFFFE0") 'LIGHT YELLOW
            lista.Add("#8B4513") 'SADDLE BROWN
            lista.Add("#A0522D") 'sienna
            lista.Add("#D2691E") 'chocolate
            lista.Add("#CD853F") 'PERU
            lista.Add("#F4A460") 'SANDY BROWN
            lista.Add("#DEB887") 'BURLYWOOD
            lista.Add("#D2B48C") 'TAN
            lista.Add("#BC8F8F") 'ROSY BROWN
            lista.Add("#FFE4B5") 'MOCCASIN
            lista.Add("#FFDEAD") 'NAVAJO WHITE
            lista.Add("#FFDAB9") 'PEACH PUFF
            lista.Add("#FFE4E1") 'MISTY ROSE
            lista.Add("#FFF0F5") 'LAVENDER BLUSH
            lista.Add("#FAF0E6") 'LINEN
            lista.Add("#FDF5E6") 'OLD LACE
            lista.Add("#FFEFD5") 'PAPAYA WHIP 
            lista.Add("#FFF5EE") 'SEASHELL
            lista.Add("#F5FFFA") 'MINT CREAM
            lista.Add("#708090") 'SLATE GRAY
            lista.Add("#778899") 'LIGHT SLATE GRAY
            lista.Add("#B0C4DE") 'LIGHT STEEL BLUE
            lista.Add("#E6E6FA") 'LAVENDER
            lista.Add("#FFFAF0") 'FLORAL WHITE
            lista.Add("#F0F8FF") 'ALICE BLUE 
            lista.Add("#F8F8FF") 'GHOST WHITE
            lista.Add("#F0FFF0") 'HONEYDEW
            lista.Add("#FFFFF0") 'IVORY
            lista.Add("#F0FFFF") 'AZURE
            lista.Add("#FFFAFA") 'SNOW
            lista.Add("#000000") 'BLACK
            lista.Add("#696969") 'DIM GRAY 
            lista.Add("#808080") 'GRAY
            lista.Add("#A9A9A9") 'DARK GRAY
            lista.Add("#C0C0C0") 'SILVER
            lista.Add("#D3D3D3") 'LIGHT GREY
            lista.Add("#DCDCDC") 'GAINSBORO
            lista.Add("#F5F5F5") 'WHITE SMOKE
            lista.Add("#FFFFFF") 'WHITE

        Catch ex As Exception
            ' Any failure yields Nothing rather than a partial list; the error is logged with the
            ' method name, message and stack trace.
            lista = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
        Return lista
    End Function

    ''' <summary>
    ''' Wraps index around the palette: with the 154-entry list from selectColors, index 155 gives
    ''' 155 Mod 154 = 1, which is #FF0000. A negative index keeps its sign under Mod (-1 Mod 154 =
    ''' -1) and raises out of range; a Nothing list throws, and an empty one divides by zero in the
    ''' Mod. Each of these exceptions is swallowed and the default is returned.
    ''' </summary>
    Public Shared Function getColor(ByVal colors As List(Of String), ByVal index As Integer) As String
        ' Default returned when the lookup fails; same value as the palette's first entry.
        Dim color As String = New [string]("#F15A22")
        Try
            color = colors(index Mod colors.Count)
        Catch ex As Exception

        End Try
        ' Still holds the default when the indexed lookup threw.
        Return color
    End Function
#End Region

    ''' <summary>
    ''' Returns the commands that apply to device idDispositivo, with descriptions taken from the
    ''' column named by culture. Returns Nothing when anything throws (after logging), an empty
    ''' collection when the device has no commands, and otherwise one Command per row sorted by
    ''' IdModelloComando.
    ''' </summary>
    Public Shared Function selectComando(ByVal idDispositivo As Long, ByVal culture As String) As ObservableCollection(Of Command)
        Dim cmd As SQLiteCommand = Nothing
        Dim comando As Command = Nothing
        Dim conn As SQLiteConnection = Nothing
        Dim descrizione As String = Nothing
        Dim idComando As Long? = Nothing
        Dim indirizzoModbus As String = Nothing
        Dim indirizzoNodo As Long? = Nothing
        Dim protocolloModbus As Long? = Nothing
        Dim psw As Long = 0
        Dim reader As SQLiteDataReader = Nothing
        Dim lista As ObservableCollection(Of Command) = Nothing
        Dim valore As Long? = 0

        Try
            ' A fresh connection is opened per call from the application settings; the Finally
            ' block closes and disposes it on every path.
            conn = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            conn.Open()
            cmd = New SQLiteCommand(conn)
            cmd.CommandType = CommandType.Text
            ' Subquery C unions the ids of Comando rows that apply to the device at three levels
            ' (its model id, its model code, its family), each level requiring the other two link
            ' columns to be NULL; UNION drops ids found at several levels. CC1, CC2 and CC3 rejoin
            ' Comando per level, and each CASE takes the first non-NULL in that order, so a more
            ' specific definition overrides a broader one field by field. {0} becomes culture in
            ' square brackets with any ] doubled, read as one column name, e.g. [it-IT] for
            ' Descrizione.
            cmd.CommandText = String.Format("SELECT" & vbTab & "D.IdDispositivo,D.IndirizzoNodo,CA.ProtocolloModbus," & vbTab & vbTab &
                "CASE" & vbTab & vbTab & vbTab & "WHEN CC1.IdComando IS NOT NULL THEN CC1.IdComando" & vbTab & vbTab & vbTab & "WHEN CC2.IdComando IS NOT NULL THEN CC2.IdComando" & vbTab & vbTab & vbTab & "WHEN CC3.IdComando IS NOT NULL THEN CC3.IdComando" & vbTab & vbTab & vbTab & "ELSE NULL" & vbTab & vbTab & "END AS IdComando," & vbTab & vbTab &
                "CASE" & vbTab & vbTab & vbTab & "WHEN CC1.IndirizzoModbus IS NOT NULL THEN CC1.IndirizzoModbus" & vbTab & vbTab & vbTab & "WHEN CC2.IndirizzoModbus IS NOT NULL THEN CC2.IndirizzoModbus" & vbTab & vbTab & vbTab & "WHEN CC3.IndirizzoModbus IS NOT NULL THEN CC3.IndirizzoModbus" & vbTab & vbTab & vbTab & "ELSE NULL" & vbTab & vbTab & "END AS IndirizzoModbus," & vbTab & vbTab &
                "CASE" & vbTab & vbTab & vbTab & "WHEN CC1.Valore IS NOT NULL THEN CC1.Valore" & vbTab & vbTab & vbTab & "WHEN CC2.Valore IS NOT NULL THEN CC2.Valore" & vbTab & vbTab & vbTab & "WHEN CC3.Valore IS NOT NULL THEN CC3.Valore" & vbTab & vbTab & vbTab & "ELSE NULL" & vbTab & vbTab & "END AS Valore," & vbTab & vbTab &
                "CASE" & vbTab & vbTab & vbTab & "WHEN CC1.{0} IS NOT NULL THEN CC1.{0}" & vbTab & vbTab & vbTab & "WHEN CC2.{0} IS NOT NULL THEN CC2.{0}" & vbTab & vbTab & vbTab & "WHEN CC3.{0} IS NOT NULL THEN CC3.{0}" & vbTab & vbTab & vbTab & "ELSE NULL" & vbTab & vbTab & "END AS Descrizione, " & vbCrLf & vbTab & vbTab &
                "CASE" & vbTab & vbTab & vbTab & "WHEN CC1.IdModelloComando IS NOT NULL THEN CC1.IdModelloComando" & vbTab & vbTab & vbTab & "WHEN CC2.IdModelloComando IS NOT NULL THEN CC2.IdModelloComando" & vbTab & vbTab & vbTab & "WHEN CC3.IdModelloComando IS NOT NULL THEN CC3.IdModelloComando" & vbTab & vbTab & vbTab & "ELSE NULL" & vbTab & vbTab & "END AS IdModelloComando, " & vbCrLf & vbTab & vbTab &
                "CASE" & vbTab & vbTab & vbTab & "WHEN CC1.Psw IS NOT NULL THEN CC1.Psw" & vbTab & vbTab & vbTab & "WHEN CC2.Psw IS NOT NULL THEN CC2.Psw" & vbTab & vbTab & vbTab & "WHEN CC3.Psw IS NOT NULL THEN CC3.Psw" & vbTab & vbTab & vbTab & "ELSE 0" & vbTab & vbTab & "END AS Psw " & vbCrLf &
                "FROM (  SELECT C.IdComando" & vbTab & vbTab & "FROM Dispositivo AS D" & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN (SELECT * FROM Comando WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS C ON MO.IdModello=C.IdModello" & vbTab & vbTab & "WHERE D.IdDispositivo=@IdDispositivo" & vbTab & vbTab &
                "UNION" & vbTab & vbTab & "SELECT C.IdComando" & vbTab & vbTab & "FROM Dispositivo AS D" & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN (SELECT * FROM Comando WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS C ON MO.CodiceModello=C.CodiceModello" & vbTab & vbTab & "WHERE D.IdDispositivo=@IdDispositivo" & vbTab & vbTab &
                "UNION" & vbTab & vbTab & "SELECT C.IdComando" & vbTab & vbTab & "FROM Dispositivo AS D" & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello" & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN (SELECT * FROM Comando WHERE CodiceModello IS NULL AND IdModello IS NULL) AS C ON MO.IdFamiglia=C.IdFamiglia" & vbTab & vbTab & "WHERE D.IdDispositivo=@IdDispositivo) AS C" & vbTab & vbTab &
                "INNER JOIN Dispositivo AS D ON C.IdComando=C.IdComando" & vbTab & vbTab &
                "INNER JOIN Canale AS CA ON D.IdCanale=CA.IdCanale" & vbTab & vbTab &
                "INNER JOIN Modello AS MD ON D.IdModello=MD.IdModello" & vbTab & vbTab &
                "LEFT JOIN (SELECT * FROM Comando WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS CC1 ON MD.IdModello=CC1.IdModello AND C.IdComando=CC1.IdComando" & vbTab & vbTab &
                "LEFT JOIN (SELECT * FROM Comando WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS CC2 ON MD.CodiceModello=CC2.CodiceModello AND C.IdComando=CC2.IdComando" & vbTab & vbTab &
                "LEFT JOIN (SELECT * FROM Comando WHERE CodiceModello IS NULL AND IdModello IS NULL) AS CC3 ON MD.IdFamiglia=CC3.IdFamiglia AND C.IdComando=CC3.IdComando " & vbCrLf &
                "WHERE D.IdDispositivo=@IdDispositivo ORDER BY IdModelloComando", "[" & culture.Replace("]", "]]") & "]")
            ' One parameter binds all four @IdDispositivo occurrences in the query; the device id
            ' travels as a value, while culture is spliced into the text.
            cmd.Parameters.AddWithValue("@IdDispositivo", idDispositivo)
            reader = cmd.ExecuteReader()
            ' Result columns by index: 0 IdDispositivo, 1 IndirizzoNodo, 2 ProtocolloModbus, 3
            ' IdComando, 4 IndirizzoModbus, 5 Valore, 6 Descrizione, 7 IdModelloComando, 8 Psw.
            ' The reads below depend on this order, so changing the SELECT list means renumbering
            ' them.
            If reader IsNot Nothing Then
                lista = New ObservableCollection(Of Command)
                While reader.Read()
                    With reader
                        ' Every row variable is reassigned in both branches so that a NULL in this
                        ' row never inherits the previous row's value.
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
                        If Not .IsDBNull(3) Then
                            idComando = .GetInt64(3)
                        Else
                            idComando = Nothing
                        End If
                        If Not .IsDBNull(4) Then
                            ' IndirizzoModbus is read as text, unlike the numeric columns read
                            ' with GetInt64.
                            indirizzoModbus = .GetString(4)
                        Else
                            indirizzoModbus = Nothing
                        End If
                        If Not .IsDBNull(5) Then
                            valore = .GetInt64(5)
                        Else
                            valore = Nothing
                        End If
                        If Not .IsDBNull(6) Then
                            descrizione = .GetString(6)
                        Else
                            descrizione = Nothing
                        End If
                        ' The SQL ELSE branch already turns a missing Psw into 0; the NULL check
                        ' keeps 0 here as well.
                        If Not .IsDBNull(8) Then
                            psw = .GetInt64(8)
                        Else
                            psw = 0
                        End If
                        ' The Command receives the caller's idDispositivo rather than column 0;
                        ' the two are equal because the outer WHERE filters on that id.
                        comando = New Command(idDispositivo, indirizzoNodo, protocolloModbus, indirizzoModbus, valore, descrizione, psw)
                        lista.Add(comando)
                    End With
                End While
            End If
        Catch ex As Exception
            ' A partly filled collection is discarded: any error in opening, querying or reading
            ' returns Nothing.
            lista = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' Runs on success and failure alike; the reader is closed before the command and
            ' connection are disposed, each only if it was created before an exception.
            If reader IsNot Nothing Then
                reader.Close()
            End If
            reader = Nothing
            If cmd IsNot Nothing Then
                cmd.Dispose()
            End If
            cmd = Nothing
            If conn IsNot Nothing Then
                conn.Close()
                conn.Dispose()
            End If
            conn = Nothing
        End Try
        Return lista
    End Function

End Class
