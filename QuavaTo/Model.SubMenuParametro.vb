' Reads menu-parameter definitions, checkbox enumerator labels and per-menu measures from the
' SQLite database named by My.Settings.QuavaToConnectionString and turns them into MenuParameter,
' MeasureEnumerator and Measure objects. Each method opens its own connection, runs one query,
' maps the reader rows, and closes the reader, command and connection in its Finally block, so
' calls share no state and need no particular order. Menu entries and measures can be defined at
' three levels: for a specific model (IdModello), for a model code (CodiceModello) or for a model
' family (IdFamiglia). The queries merge those levels for the device or model asked for. Every
' method logs any exception through _log and returns Nothing, while a query that matches no rows
' yields an empty collection.
Imports System.Collections.ObjectModel
Imports System.Data.SQLite
Imports System.Reflection
Imports System.Linq
Imports Common.Utility
Imports Common.ExportImport
Imports Common.Crypto
Imports Common.XtraDB
Imports Common.CustomExceptions
Imports ModbusProtocol
Imports ModbusProtocol.Modbus
Imports ModbusProtocol.Utility

Partial Public Class Model

#Region "MenuItem"

    ''' <summary>
    ''' Builds the sub-menu entries under menu code codice for the device idDispositivo, taking the
    ''' text from the column named by culture. The result holds every matching
    ''' MenuParameterSottomenu row from all three definition levels.
    ''' </summary>
    Public Shared Function selectSubMenuParametro(idDispositivo As Long, culture As String, codice As String) As ObservableCollection(Of MenuParameter)
        Dim result As ObservableCollection(Of MenuParameter) = Nothing
        Dim Connection As SQLiteConnection = Nothing
        Dim command As SQLiteCommand = Nothing
        Dim result2 As SQLiteDataReader = Nothing
        Dim rowMenuParametro As MenuParameter = Nothing
        Dim descrizione As String = Nothing
        ' Never assigned in this method, so every MenuParameter built here receives Nothing as its
        ' third argument.
        Dim idMisuraEnumeratore As Long?
        Try
            ' Each call opens a private connection that the Finally block closes, so no connection
            ' is shared between calls or kept between them.
            Connection = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            Connection.Open()
            command = New SQLiteCommand(Connection)
            command.CommandType = CommandType.Text
            ' culture is written into the SQL as a column name, because an identifier cannot be
            ' bound as a parameter, so it must match a column of MenuParametroSottomenu or the
            ' command fails and the method returns Nothing. idDispositivo is a Long, so it formats
            ' as plain digits. Each of the three SELECTs keeps only the rows defined at one level,
            ' meaning the other two level columns are NULL, and joins them to the device's model
            ' by IdModello, CodiceModello or IdFamiglia. UNION removes rows that are identical in
            ' Codice, Sottocodice and text. If the same Sottocodice is defined at two levels with
            ' different text, both rows are returned. The query has no ORDER BY.
            command.CommandText = String.Format("SELECT M.Codice,M.Sottocodice,M.{0} " & vbCrLf _
                                                & "FROM Dispositivo AS D " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN (SELECT * FROM MenuParametroSottomenu WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS M ON MO.IdModello=M.IdModello " & vbCrLf _
                                                & "WHERE D.IdDispositivo={1} AND M.Codice=@codice " & vbCrLf _
                                                & "UNION " & vbCrLf _
                                                & "SELECT M.Codice,M.Sottocodice,M.{0} " & vbCrLf _
                                                & "FROM Dispositivo AS D " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN (SELECT * FROM MenuParametroSottomenu WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS M ON MO.CodiceModello=M.CodiceModello " & vbCrLf _
                                                & "WHERE D.IdDispositivo={1} AND M.Codice=@codice " & vbCrLf _
                                                & "UNION " & vbCrLf _
                                                & "SELECT M.Codice,M.Sottocodice,M.{0} " & vbCrLf _
                                                & "FROM Dispositivo AS D " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN (SELECT * FROM MenuParametroSottomenu WHERE CodiceModello IS NULL AND IdModello IS NULL) AS M ON MO.IdFamiglia=M.IdFamiglia " & vbCrLf _
                                                & "WHERE D.IdDispositivo={1} AND M.Codice=@codice", culture, idDispositivo.ToString())
            ' codice is bound as a parameter, and a Nothing codice is sent as an empty string, so
            ' the comparison still runs and matches only rows whose Codice is empty.
            command.Parameters.AddWithValue("@codice", If(codice, String.Empty))
            result2 = command.ExecuteReader()
            ' A reader is returned even when no row matches, so this branch normally runs and a
            ' query with no hits produces an empty collection rather than Nothing.
            If result2 IsNot Nothing Then

                result = New ObservableCollection(Of MenuParameter)
                ' A 1-based counter that is appended to every entry's text. The numbering follows
                ' the order in which the reader yields rows.
                Dim numeric As Integer = 1
                While result2.Read()
                    With result2

                        Dim rowSottocodice As String
                        ' A NULL Sottocodice becomes Nothing, which String.Format renders as an
                        ' empty string. For codice "P1" the entry code would then be "P1.".
                        If Not .IsDBNull(1) Then
                            rowSottocodice = .GetString(1)
                        Else
                            rowSottocodice = Nothing
                        End If

                        If Not .IsDBNull(2) Then
                            descrizione = .GetString(2)
                        Else
                            descrizione = Nothing
                        End If

                        ' The entry code is codice, a dot and the sub-code, and the text is the
                        ' localized description followed by the running number. For example,
                        ' codice "P1" with rows ("A", "Temp") and ("B", "Temp") gives
                        ' "P1.A"/"Temp1" and "P1.B"/"Temp2". A NULL description gives the number
                        ' alone, such as "1".
                        rowMenuParametro = New MenuParameter(String.Format("{0}.{1}", codice, rowSottocodice), String.Format("{0}{1}", descrizione, numeric.ToString()), idMisuraEnumeratore)

                        result.Add(rowMenuParametro)

                    End With

                    ' The counter advances once per row read, so the numbers stay consecutive
                    ' whatever the row contents are.
                    numeric += 1

                End While


            End If

        Catch ex As Exception
            ' Any failure, including a culture column that does not exist, discards the partly
            ' filled collection. Callers therefore see Nothing on error and an empty collection
            ' when nothing matched.
            result = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        Finally

            ' The reader is closed first because it keeps using the command and connection. The
            ' command is disposed next and the connection is closed last. Each object is checked
            ' for Nothing because an exception can occur before it is created.
            If result2 IsNot Nothing Then
                result2.Close()

            End If
            result2 = Nothing

            If command IsNot Nothing Then
                command.Dispose()
            End If
            command = Nothing

            If Connection IsNot Nothing Then
                Connection.Close()
                Connection.Dispose()
            End If
            Connection = Nothing

        End Try
        ' Returns the filled collection, an empty one when no row matched, or Nothing after an
        ' error.
        Return result

    End Function

    ''' <summary>
    ''' Works like selectSubMenuParametro, but the query is keyed by the model id instead of a
    ''' device id. The text again comes from the column named by culture.
    ''' </summary>
    Public Shared Function selectSubMenuParametroByIdModello(idModello As Long, culture As String, codice As String) As ObservableCollection(Of MenuParameter)
        Dim result As ObservableCollection(Of MenuParameter) = Nothing
        Dim Connection As SQLiteConnection = Nothing
        Dim command As SQLiteCommand = Nothing
        Dim result2 As SQLiteDataReader = Nothing
        Dim rowMenuParametro As MenuParameter = Nothing
        Dim descrizione As String = Nothing
        Dim idMisuraEnumeratore As Long?
        Try
            Connection = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            Connection.Open()
            command = New SQLiteCommand(Connection)
            command.CommandType = CommandType.Text
            ' The three SELECTs still join through Dispositivo, so a model contributes entries
            ' only when at least one Dispositivo row refers to it. When several devices share the
            ' model, their rows are identical and UNION reduces them to one entry each.
            command.CommandText = String.Format("SELECT M.Codice,M.Sottocodice,M.{0} " & vbCrLf _
                                                & "FROM Dispositivo AS D " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN (SELECT * FROM MenuParametroSottomenu WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS M ON MO.IdModello=M.IdModello " & vbCrLf _
                                                & "WHERE MO.IdModello={1} AND M.Codice=@codice " & vbCrLf _
                                                & "UNION " & vbCrLf _
                                                & "SELECT M.Codice,M.Sottocodice,M.{0} " & vbCrLf _
                                                & "FROM Dispositivo AS D " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN (SELECT * FROM MenuParametroSottomenu WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS M ON MO.CodiceModello=M.CodiceModello " & vbCrLf _
                                                & "WHERE MO.IdModello={1} AND M.Codice=@codice " & vbCrLf _
                                                & "UNION " & vbCrLf _
                                                & "SELECT M.Codice,M.Sottocodice,M.{0} " & vbCrLf _
                                                & "FROM Dispositivo AS D " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello " & vbCrLf _
                                                & vbTab & vbTab & "INNER JOIN (SELECT * FROM MenuParametroSottomenu WHERE CodiceModello IS NULL AND IdModello IS NULL) AS M ON MO.IdFamiglia=M.IdFamiglia " & vbCrLf _
                                                & "WHERE MO.IdModello={1} AND M.Codice=@codice", culture, idModello.ToString())
            ' Same binding as in selectSubMenuParametro: a Nothing codice is compared as an empty
            ' string.
            command.Parameters.AddWithValue("@codice", If(codice, String.Empty))
            result2 = command.ExecuteReader()
            If result2 IsNot Nothing Then

                result = New ObservableCollection(Of MenuParameter)
                Dim numeric As Integer = 1
                While result2.Read()
                    With result2

                        Dim rowSottocodice As String
                        If Not .IsDBNull(1) Then
                            rowSottocodice = .GetString(1)
                        Else
                            rowSottocodice = Nothing
                        End If


                        If Not .IsDBNull(2) Then
                            descrizione = .GetString(2)
                        Else
                            descrizione = Nothing
                        End If

                        ' Builds the code "codice.Sottocodice" and the text "description plus
                        ' running number", exactly as the device-keyed method does. The third
                        ' argument is idMisuraEnumeratore, which is never assigned and is
                        ' therefore Nothing.
                        rowMenuParametro = New MenuParameter(String.Format("{0}.{1}", codice, rowSottocodice), String.Format("{0}{1}", descrizione, numeric.ToString()), idMisuraEnumeratore)

                        result.Add(rowMenuParametro)

                        ' The counter is incremented inside the With block here, but it still
                        ' advances once per row, so the numbering matches the device-keyed method.
                        numeric += 1

                    End With
                End While

            End If

        Catch ex As Exception
            ' On error the partial collection is dropped and Nothing is returned. The Finally
            ' block below then releases the reader, command and connection in that order.
            result = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        Finally

            If result2 IsNot Nothing Then
                result2.Close()

            End If
            result2 = Nothing

            If command IsNot Nothing Then
                command.Dispose()
            End If
            command = Nothing

            If Connection IsNot Nothing Then
                Connection.Close()
                Connection.Dispose()
            End If
            Connection = Nothing

        End Try
        Return result

    End Function

    ''' <summary>
    ''' Looks up a single menu parameter by its code through the typed MenuParametro_TableAdapter.
    ''' It uses only the first matching row and always takes its text from the en column, whatever
    ''' culture is in use.
    ''' </summary>
    Public Shared Function selectMenuParametroByCodice(codice As String) As MenuParameter
        Dim item As MenuParameter = Nothing
        Dim tableAdapter As DataSetTableAdapters.MenuParametro_TableAdapter = Nothing
        Dim datatable As DataSet.MenuParametroDataTable = Nothing
        Try

            tableAdapter = New DataSetTableAdapters.MenuParametro_TableAdapter()
            ' The table adapter runs its GetDataByCodice query and returns a filled data table.
            ' Zero rows leaves item as Nothing, and the same Nothing comes back after an error.
            datatable = tableAdapter.GetDataByCodice(codice)
            ' When several rows share the code, only row 0 is used and the rest are ignored.
            If datatable IsNot Nothing AndAlso datatable.Count > 0 Then
                With datatable.Item(0)

                    ' Builds the item from the row's Codice, en and Gruppo values. If reading any
                    ' of these typed properties throws, for example on a NULL value, the catch
                    ' below returns Nothing.
                    item = New MenuParameter(.Codice, .en, .Gruppo)

                End With
            End If

        Catch ex As Exception
            ' A failed lookup returns Nothing, which is the same value as "not found", so callers
            ' cannot tell the two cases apart.
            item = Nothing
            _log.Error($"{whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        Finally

            ' Both the data table and the adapter are disposed whether or not the lookup
            ' succeeded.
            If datatable IsNot Nothing Then
                datatable.Dispose()
            End If
            datatable = Nothing

            If tableAdapter IsNot Nothing Then
                tableAdapter.Dispose()
            End If
            tableAdapter = Nothing

        End Try
        Return item
    End Function

#End Region

#Region "MenuParametroCkb"

    ''' <summary>
    ''' Loads every MenuParametroCkb row as a MeasureEnumerator, keyed by "id_bit", with the label
    ''' read from the column named by culture. This lets callers find one flag's text by parameter
    ''' id and bit number.
    ''' </summary>
    Public Shared Function selectMenuParametroCkb(culture As String) As Dictionary(Of String, MeasureEnumerator)
        Dim result As Dictionary(Of String, MeasureEnumerator) = Nothing
        Dim Connection As SQLiteConnection = Nothing
        Dim command As SQLiteCommand = Nothing
        Dim result2 As SQLiteDataReader = Nothing
        Dim id As Long
        Dim bit As Long
        Dim text As String

        Try
            Connection = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            Connection.Open()
            command = New SQLiteCommand(Connection)
            command.CommandType = CommandType.Text
            ' culture is inserted as a column name and cannot be bound as a parameter. The ORDER
            ' BY makes the dictionary fill in ascending IdMenuParametroCkb order, then ascending
            ' bit order.
            command.CommandText = String.Format("SELECT IdMenuParametroCkb,bit,{0} " & vbCrLf _
                                                & "FROM MenuParametroCkb " & vbCrLf _
                                                & "ORDER BY IdMenuParametroCkb,bit", culture)
            result2 = command.ExecuteReader()
            If result2 IsNot Nothing Then

                result = New Dictionary(Of String, MeasureEnumerator)

                While result2.Read()
                    With result2

                        ' Neither the id nor the bit is checked for NULL. GetInt64 on a NULL value
                        ' throws, which sends the method to the catch and returns Nothing.
                        id = .GetInt64(0)
                        bit = .GetInt64(1)
                        ' The label is not checked for NULL either, so a single row without text
                        ' for this culture makes the whole load fail and return Nothing.
                        text = .GetString(2)

                        ' The key joins the id and the bit with an underscore, so id 3 and bit 0
                        ' give "3_0". Dictionary.Add throws on a duplicate key, so two rows with
                        ' the same id and bit make the method return Nothing instead of keeping
                        ' either row.
                        result.Add(String.Format("{0}_{1}", id.ToString(), bit.ToString), New MeasureEnumerator(id, bit, text))

                    End With
                End While


            End If

        Catch ex As Exception
            ' Discards any entries already added, so a failure never yields a partial dictionary.
            result = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        Finally

            ' Closes the reader, then disposes the command, then closes the connection, for the
            ' same ordering reason as in the sub-menu methods.
            If result2 IsNot Nothing Then
                result2.Close()

            End If
            result2 = Nothing

            If command IsNot Nothing Then
                command.Dispose()
            End If
            command = Nothing

            If Connection IsNot Nothing Then
                Connection.Close()
                Connection.Dispose()
            End If
            Connection = Nothing

        End Try
        Return result

    End Function

#End Region

#Region "MisuraMenu"

    ''' <summary>
    ''' Returns the measures that belong to menu idMenu on device idDispositivo, with the
    ''' description texts taken from the culture-named columns. Each row becomes one Measure
    ''' together with the device's node address and the channel's Modbus protocol setting.
    ''' </summary>
    Public Shared Function selectMisuraMenu(idDispositivo As Long, idMenu As Long, culture As String) As ObservableCollection(Of Measure)
        Dim Connection As SQLiteConnection = Nothing
        Dim command As SQLiteCommand = Nothing
        Dim result As SQLiteDataReader = Nothing
        Dim dt As ObservableCollection(Of Measure) = Nothing
        Dim misura As Measure = Nothing
        ' These row variables are reassigned on every row before the Measure is built, so values
        ' from one row never carry over to the next. The exception is indicatoreDefaultRow, which
        ' is never read from the reader and so stays Nothing for every Measure.
        Dim indirizzoNodoRow As Long?
        Dim protocolloModbusRow As Long?
        Dim idIndirizzoRow As Long?
        Dim idMisuraRow As Long?
        Dim idMisuraMinRow As Long?
        Dim idMisuraMaxRow As Long?
        Dim idMisuraAvgRow As Long?
        Dim indirizzoModbusRow As String = Nothing
        Dim lunghezzaRow As Short?
        Dim formatoRow As String = Nothing
        Dim accessoRow As String = Nothing
        Dim scalabileRow As Byte = Nothing
        Dim scalaRow As Long?
        Dim maskRow As String = Nothing
        Dim precisioneRow As Short?
        Dim precisioneIntegerRow As Short?
        Dim precisioneDecimaliRow As Short?
        Dim descrizioneRow As String = Nothing
        Dim descrizioneBreveRow As String = Nothing
        Dim umRow As String = Nothing
        Dim idMisuraEnumeratoreRow As Long?
        Dim indicatoreDefaultRow As Short?
        Dim fsIndicatoreRow As Long?
        Dim funzioneLetturaRow As String = Nothing
        Try
            Connection = New SQLiteConnection(My.Settings.QuavaToConnectionString)
            Connection.Open()
            command = New SQLiteCommand(Connection)
            command.CommandType = CommandType.Text
            ' The inner UNION collects the ids of all measures that apply to the device at the
            ' model, model-code or family level. The three LEFT JOINs, MM1, MM2 and MM3, then
            ' fetch that measure's definition from each level. Every CASE picks the first non-NULL
            ' value in the order MM1, MM2, MM3, so a model-specific value overrides a model-code
            ' value, which overrides a family value. For example, if Scala is 10 at family level
            ' and 100 at model level, the result is 100. {0} is the device id, {1} is the menu id
            ' and {2} is the culture column prefix, also used as {2}Breve. A measure is kept when
            ' any of the three levels places it in menu {1}. Rows are sorted by MM1.IdMenuMisura,
            ' where NULL sorts first in SQLite, and then by IdMisura.
            command.CommandText = String.Format("SELECT D.IdDispositivo,D.IndirizzoNodo,C.ProtocolloModbus,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.IdIndirizzo IS NOT NULL THEN MM1.IdIndirizzo" _
                                                & vbTab & "WHEN MM2.IdIndirizzo IS NOT NULL THEN MM2.IdIndirizzo" _
                                                & vbTab & "WHEN MM3.IdIndirizzo IS NOT NULL THEN MM3.IdIndirizzo" _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS IdIndirizzo,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.IdMisura IS NOT NULL THEN MM1.IdMisura" _
                                                & vbTab & "WHEN MM2.IdMisura IS NOT NULL THEN MM2.IdMisura" _
                                                & vbTab & "WHEN MM3.IdMisura IS NOT NULL THEN MM3.IdMisura" _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS IdMisura,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.IdMisuraMin IS NOT NULL THEN MM1.IdMisuraMin" _
                                                & vbTab & "WHEN MM2.IdMisuraMin IS NOT NULL THEN MM2.IdMisuraMin" _
                                                & vbTab & "WHEN MM3.IdMisuraMin IS NOT NULL THEN MM3.IdMisuraMin" _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS IdMisuraMin,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.IdMisuraMax IS NOT NULL THEN MM1.IdMisuraMax" _
                                                & vbTab & "WHEN MM2.IdMisuraMax IS NOT NULL THEN MM2.IdMisuraMax" _
                                                & vbTab & "WHEN MM3.IdMisuraMax IS NOT NULL THEN MM3.IdMisuraMax" _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS IdMisuraMax,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.IdMisuraAvg IS NOT NULL THEN MM1.IdMisuraAvg" _
                                                & vbTab & "WHEN MM2.IdMisuraAvg IS NOT NULL THEN MM2.IdMisuraAvg" _
                                                & vbTab & "WHEN MM3.IdMisuraAvg IS NOT NULL THEN MM3.IdMisuraAvg" _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS IdMisuraAvg,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.IndirizzoModbus IS NOT NULL THEN MM1.IndirizzoModbus" _
                                                & vbTab & "WHEN MM2.IndirizzoModbus IS NOT NULL THEN MM2.IndirizzoModbus" _
                                                & vbTab & "WHEN MM3.IndirizzoModbus IS NOT NULL THEN MM3.IndirizzoModbus" _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS IndirizzoModbus,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.Lunghezza IS NOT NULL THEN MM1.Lunghezza" _
                                                & vbTab & "WHEN MM2.Lunghezza IS NOT NULL THEN MM2.Lunghezza " & vbCrLf _
                                                & vbTab & "WHEN MM3.Lunghezza IS NOT NULL THEN MM3.Lunghezza" _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS Lunghezza,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.Formato IS NOT NULL THEN MM1.Formato" _
                                                & vbTab & "WHEN MM2.Formato IS NOT NULL THEN MM2.Formato" _
                                                & vbTab & "WHEN MM3.Formato IS NOT NULL THEN MM3.Formato " & vbCrLf _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS Formato,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.Accesso IS NOT NULL THEN MM1.Accesso" _
                                                & vbTab & "WHEN MM2.Accesso IS NOT NULL THEN MM2.Accesso " & vbCrLf _
                                                & vbTab & "WHEN MM3.Accesso IS NOT NULL THEN MM3.Accesso" _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS Accesso,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.Scalabile IS NOT NULL THEN MM1.Scalabile" _
                                                & vbTab & "WHEN MM2.Scalabile IS NOT NULL THEN MM2.Scalabile" _
                                                & vbTab & "WHEN MM3.Scalabile IS NOT NULL THEN MM3.Scalabile" _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS Scalabile,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.Scala IS NOT NULL THEN MM1.Scala" _
                                                & vbTab & "WHEN MM2.Scala IS NOT NULL THEN MM2.Scala" _
                                                & vbTab & "WHEN MM3.Scala IS NOT NULL THEN MM3.Scala" _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS Scala,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.Mask IS NOT NULL THEN MM1.Mask" _
                                                & vbTab & "WHEN MM2.Mask IS NOT NULL THEN MM2.Mask" _
                                                & vbTab & "WHEN MM3.Mask IS NOT NULL THEN MM3.Mask" _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS Mask,MD.FunzioneLettura,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.Precisione IS NOT NULL THEN MM1.Precisione" _
                                                & vbTab & "WHEN MM2.Precisione IS NOT NULL THEN MM2.Precisione" _
                                                & vbTab & "WHEN MM3.Precisione IS NOT NULL THEN MM3.Precisione" _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS Precisione,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.IdMenuMisura IS NOT NULL THEN MM1.IdMenuMisura " & vbCrLf _
                                                & vbTab & "WHEN MM2.IdMenuMisura IS NOT NULL THEN MM2.IdMenuMisura " & vbCrLf _
                                                & vbTab & "WHEN MM3.IdMenuMisura IS NOT NULL THEN MM3.IdMenuMisura " & vbCrLf _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS IdMenuMisura,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.IndicatoreDefault IS NOT NULL THEN MM1.IndicatoreDefault " & vbCrLf _
                                                & vbTab & "WHEN MM2.IndicatoreDefault IS NOT NULL THEN MM2.IndicatoreDefault " & vbCrLf _
                                                & vbTab & "WHEN MM3.IndicatoreDefault IS NOT NULL THEN MM3.IndicatoreDefault  " & vbCrLf _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS IndicatoreDefault, " & vbCrLf _
                                                & "CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.FsIndicatore IS NOT NULL THEN MM1.FsIndicatore " & vbCrLf _
                                                & vbTab & "WHEN MM2.FsIndicatore IS NOT NULL THEN MM2.FsIndicatore " & vbCrLf _
                                                & vbTab & "WHEN MM3.FsIndicatore IS NOT NULL THEN MM3.FsIndicatore  " & vbCrLf _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS FsIndicatore, " & vbCrLf _
                                                & "CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.{2} IS NOT NULL THEN MM1.{2}" _
                                                & vbTab & "WHEN MM2.{2} IS NOT NULL THEN MM2.{2}" _
                                                & vbTab & "WHEN MM3.{2} IS NOT NULL THEN MM3.{2}" _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS Descrizione,CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.{2}Breve IS NOT NULL THEN MM1.{2}Breve " & vbCrLf _
                                                & vbTab & "WHEN MM2.{2}Breve IS NOT NULL THEN MM2.{2}Breve " & vbCrLf _
                                                & vbTab & "WHEN MM3.{2}Breve IS NOT NULL THEN MM3.{2}Breve " & vbCrLf _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS DescrizioneBreve, " & vbCrLf _
                                                & "CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.UM IS NOT NULL THEN MM1.UM " & vbCrLf _
                                                & vbTab & "WHEN MM2.UM IS NOT NULL THEN MM2.UM " & vbCrLf _
                                                & vbTab & "WHEN MM3.UM IS NOT NULL THEN MM3.UM " & vbCrLf _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS UM, " & vbCrLf _
                                                & "CASE " & vbCrLf _
                                                & vbTab & "WHEN MM1.IdMisuraEnumeratore IS NOT NULL THEN MM1.IdMisuraEnumeratore " & vbCrLf _
                                                & vbTab & "WHEN MM2.IdMisuraEnumeratore IS NOT NULL THEN MM2.IdMisuraEnumeratore " & vbCrLf _
                                                & vbTab & "WHEN MM3.IdMisuraEnumeratore IS NOT NULL THEN MM3.IdMisuraEnumeratore " & vbCrLf _
                                                & vbTab & "ELSE NULL " & vbCrLf _
                                                & "END AS IdMisuraEnumeratore " & vbCrLf _
                                                & "FROM (        Select M.IdMisura" _
                                                & vbTab & vbTab & "FROM Dispositivo AS D" _
                                                & vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello" _
                                                & vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS M ON MO.IdModello=M.IdModello" _
                                                & vbTab & vbTab & "WHERE D.IdDispositivo={0} " & vbCrLf _
                                                & "            UNION        Select M.IdMisura" _
                                                & vbTab & vbTab & "FROM Dispositivo AS D" _
                                                & vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello" _
                                                & vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS M ON MO.CodiceModello=M.CodiceModello" _
                                                & vbTab & vbTab & "WHERE D.IdDispositivo={0}            UNION        Select M.IdMisura" _
                                                & vbTab & vbTab & "FROM Dispositivo AS D" _
                                                & vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN Modello AS MO ON D.IdModello=MO.IdModello" _
                                                & vbTab & vbTab & vbTab & vbTab & vbTab & "INNER JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL) AS M ON MO.IdFamiglia=M.IdFamiglia" _
                                                & vbTab & vbTab & "WHERE D.IdDispositivo={0}) AS M" _
                                                & vbTab & "INNER JOIN Dispositivo AS D ON M.IdMisura=M.IdMisura" _
                                                & vbTab & "INNER JOIN Canale AS C ON D.IdCanale=C.IdCanale" _
                                                & vbTab & "INNER JOIN Modello AS MD ON D.IdModello=MD.IdModello" _
                                                & vbTab & "LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND CodiceModello IS NULL) AS MM1 ON MD.IdModello=MM1.IdModello AND M.IdMisura=MM1.IdMisura" _
                                                & vbTab & "LEFT JOIN (SELECT * FROM Misura WHERE IdFamiglia IS NULL AND IdModello IS NULL) AS MM2 ON MD.CodiceModello=MM2.CodiceModello AND M.IdMisura=MM2.IdMisura" _
                                                & vbTab & "LEFT JOIN (SELECT * FROM Misura WHERE CodiceModello IS NULL AND IdModello IS NULL) AS MM3 ON MD.IdFamiglia=MM3.IdFamiglia AND M.IdMisura=MM3.IdMisura WHERE D.IdDispositivo={0} AND (MM1.IdMenuMisura={1} OR MM2.IdMenuMisura={1} OR MM3.IdMenuMisura={1}) ORDER BY MM1.IdMenuMisura,M.IdMisura", idDispositivo.ToString(), idMenu.ToString, culture)
            ' If the SQL is invalid for this culture, for example because the {2} column does not
            ' exist, ExecuteReader throws and the method returns Nothing.
            result = command.ExecuteReader()
            ' With no matching measure the reader simply yields no rows, and an empty collection
            ' is returned.
            If result IsNot Nothing Then
                dt = New ObservableCollection(Of Measure)
                While result.Read()
                    With result
                        If Not .IsDBNull(1) Then
                            indirizzoNodoRow = .GetInt64(1)
                        Else
                            indirizzoNodoRow = Nothing
                        End If

                        If Not .IsDBNull(2) Then
                            protocolloModbusRow = .GetInt64(2)
                        Else
                            protocolloModbusRow = Nothing
                        End If

                        If Not .IsDBNull(3) Then
                            idIndirizzoRow = .GetInt64(3)
                        Else
                            idIndirizzoRow = Nothing
                        End If

                        If Not .IsDBNull(4) Then
                            idMisuraRow = .GetInt64(4)
                        Else
                            idMisuraRow = Nothing
                        End If

                        If Not .IsDBNull(5) Then
                            idMisuraMinRow = .GetInt64(5)
                        Else
                            idMisuraMinRow = Nothing
                        End If

                        If Not .IsDBNull(6) Then
                            idMisuraMaxRow = .GetInt64(6)
                        Else
                            idMisuraMaxRow = Nothing
                        End If

                        If Not .IsDBNull(7) Then
                            idMisuraAvgRow = .GetInt64(7)
                        Else
                            idMisuraAvgRow = Nothing
                        End If

                        If Not .IsDBNull(8) Then
                            indirizzoModbusRow = .GetString(8)
                        Else
                            indirizzoModbusRow = Nothing
                        End If

                        If Not .IsDBNull(9) Then
                            lunghezzaRow = .GetInt16(9)
                        Else
                            lunghezzaRow = Nothing
                        End If

                        If Not .IsDBNull(10) Then
                            formatoRow = .GetString(10)
                        Else
                            formatoRow = Nothing
                        End If

                        If Not .IsDBNull(11) Then
                            accessoRow = .GetString(11)
                        Else
                            accessoRow = Nothing
                        End If

                        ' This is the only column read without a NULL check. A NULL at index 12
                        ' makes GetByte throw, which aborts the whole list and returns Nothing.
                        scalabileRow = .GetByte(12)

                        ' The remaining columns follow the same pattern: a NULL value becomes
                        ' Nothing in the matching nullable variable, and any other value is read
                        ' with the getter of the variable's type.
                        If Not .IsDBNull(13) Then
                            scalaRow = .GetInt64(13)
                        Else
                            scalaRow = Nothing
                        End If

                        If Not .IsDBNull(14) Then
                            maskRow = .GetString(14)
                        Else
                            maskRow = Nothing
                        End If

                        If Not .IsDBNull(15) Then
                            precisioneRow = .GetInt16(15)
                        Else
                            precisioneRow = Nothing
                        End If

                        If Not .IsDBNull(16) Then
                            precisioneIntegerRow = .GetInt16(16)
                        Else
                            precisioneIntegerRow = Nothing
                        End If

                        If Not .IsDBNull(17) Then
                            precisioneDecimaliRow = .GetInt16(17)
                        Else
                            precisioneDecimaliRow = Nothing
                        End If

                        If Not .IsDBNull(18) Then
                            funzioneLetturaRow = .GetString(18)
                        Else
                            funzioneLetturaRow = Nothing
                        End If

                        If Not .IsDBNull(19) Then
                            fsIndicatoreRow = .GetInt64(19)
                        Else
                            fsIndicatoreRow = Nothing
                        End If

                        If Not .IsDBNull(20) Then
                            descrizioneRow = .GetString(20)
                        Else
                            descrizioneRow = Nothing
                        End If

                        If Not .IsDBNull(21) Then
                            descrizioneBreveRow = .GetString(21)
                        Else
                            descrizioneBreveRow = Nothing
                        End If

                        If Not .IsDBNull(22) Then
                            umRow = .GetString(22)
                        Else
                            umRow = Nothing
                        End If

                        If Not .IsDBNull(23) Then
                            idMisuraEnumeratoreRow = .GetInt64(23)
                        Else
                            idMisuraEnumeratoreRow = Nothing
                        End If

                        ' The device id is passed as a nullable Long so that it fits the
                        ' constructor's signature, and the rest of the row values are passed
                        ' positionally. indicatoreDefaultRow is Nothing here because it is never
                        ' read from the reader.
                        misura = New Measure(CType(idDispositivo, Long?), indirizzoNodoRow, protocolloModbusRow, idIndirizzoRow,
                                idMisuraRow, idMisuraMinRow, idMisuraMaxRow, idMisuraAvgRow, indirizzoModbusRow, lunghezzaRow, formatoRow,
                                accessoRow, scalaRow, scalabileRow, maskRow, precisioneRow, precisioneIntegerRow, precisioneDecimaliRow,
                                funzioneLetturaRow, fsIndicatoreRow, descrizioneRow, descrizioneBreveRow, umRow, idMisuraEnumeratoreRow, indicatoreDefaultRow)

                        ' Measures are added in reader order, so the collection keeps the query's
                        ' ORDER BY.
                        dt.Add(misura)

                    End With
                End While


            End If

        Catch ex As Exception
            ' Any failure while reading a row drops the measures already collected and returns
            ' Nothing, so callers never receive a partial list.
            dt = Nothing
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        Finally

            ' Closes the reader before disposing the command and closing the connection, because
            ' the reader still depends on both.
            If result IsNot Nothing Then
                result.Close()

            End If
            result = Nothing

            If command IsNot Nothing Then
                command.Dispose()
            End If
            command = Nothing

            If Connection IsNot Nothing Then
                Connection.Close()
                Connection.Dispose()
            End If
            Connection = Nothing

        End Try
        ' Returns the measures for the requested menu, an empty collection when none match, or
        ' Nothing after an error.
        Return dt
    End Function

#End Region


End Class
