' Reads and writes device configuration entries, project-file associations and the stored user
' record through typed dataset table adapters. Each public method creates its own adapter, runs
' one query, copies the rows into a plain collection or object, and disposes the adapter and table
' in Finally. The readers return Nothing when an exception occurs, except the culture reader,
' which falls back to "en"; the writers only log and return nothing to the caller. loadMenuProject
' and loadProjectItems turn the same configuration identifiers into PROJECT_ITEM names. The menu
' version also attaches localized captions and then calls MoveElementToEndOfList to push some
' entries to the end.
Imports System.Collections.ObjectModel
Imports System.Reflection
Imports System.Data.SqlClient
Imports ModbusProtocol
Imports Common

Partial Public Class Model

#Region "PRIVATE MEMBERS"

#End Region

#Region "PUBLIC METHODS"

    ''' <summary>
    ''' Builds the project menu for one device. Each configuration row whose IdConfigurazione
    ''' matches a known key adds one entry, using the PROJECT_ITEM name as its value and a caption
    ''' from getResource. N_AUX and N_OLIO add an entry only when the row's Len is above zero, and
    ''' unknown identifiers are skipped. The result is an empty collection when the device has no
    ''' rows, and Nothing when any step throws.
    ''' </summary>
    Public Shared Function loadMenuProject(ByVal idDispositivo As Integer) As ObservableCollection(Of ComboboxListValue)
        Dim listaVoci As ObservableCollection(Of ComboboxListValue) = Nothing
        Dim tableConfigurazione As DataSet.TabellaConfigurazioneDataTable = Nothing
        Dim tableAdapterConfigurazioneDispositivo As DataSetTableAdapters.TabellaConfigurazione_TableAdapter = Nothing
        Try
            listaVoci = New ObservableCollection(Of ComboboxListValue)
            tableAdapterConfigurazioneDispositivo = New DataSetTableAdapters.TabellaConfigurazione_TableAdapter
            tableConfigurazione = tableAdapterConfigurazioneDispositivo.GetDataByIdDispositivo(idDispositivo)
            ' Guards both a missing table and an empty one, so a device without configuration
            ' simply yields an empty list.
            If (Not tableConfigurazione Is Nothing) AndAlso tableConfigurazione.Count > 0 Then
                Dim row As DataSet.TabellaConfigurazioneRow
                For Each row In tableConfigurazione.Rows
                    ' Entries follow row order, and a repeated identifier adds a repeated entry.
                    ' For example, rows LOGO, PLC, TEXT give LOGO, PLC, INFO_PAGE before the
                    ' reordering below.
                    Select Case row.IdConfigurazione
                        Case "LOGO"
                            listaVoci.Add(New ComboboxListValue(ViewModelProject.PROJECT_ITEM.LOGO.ToString(), Application.InteractionLayer.getResource("1001")))
                        Case "N_AUX"
                            If row.Len > 0 Then
                                listaVoci.Add(New ComboboxListValue(ViewModelProject.PROJECT_ITEM.ANALOG_SENSORS.ToString(), Application.InteractionLayer.getResource("1002")))
                            End If
                        Case "N_OLIO"
                            If row.Len > 0 Then
                                listaVoci.Add(New ComboboxListValue(ViewModelProject.PROJECT_ITEM.THERM_PROTECTIONS.ToString(), Application.InteractionLayer.getResource("1003")))
                            End If
                        Case "TEXT"
                            listaVoci.Add(New ComboboxListValue(ViewModelProject.PROJECT_ITEM.INFO_PAGE.ToString(), Application.InteractionLayer.getResource("1004")))
                        Case "PLC"
                            listaVoci.Add(New ComboboxListValue(ViewModelProject.PROJECT_ITEM.PLC.ToString(), Application.InteractionLayer.getResource("1280")))
                        Case "AVRGOV"
                            listaVoci.Add(New ComboboxListValue(ViewModelProject.PROJECT_ITEM.AVRGOV.ToString(), Application.InteractionLayer.getResource("20087")))
                        Case "PID"
                            listaVoci.Add(New ComboboxListValue(ViewModelProject.PROJECT_ITEM.PID.ToString(), Application.InteractionLayer.getResource("20088")))
                        Case "DISPLAY"
                            listaVoci.Add(New ComboboxListValue(ViewModelProject.PROJECT_ITEM.DISPLAY.ToString(), Application.InteractionLayer.getResource("20107")))
                        Case "W_LANG_EDITING"
                            listaVoci.Add(New ComboboxListValue(ViewModelProject.PROJECT_ITEM.W_LANG_EDITING.ToString(), Application.InteractionLayer.getResource("20095")))
                    End Select
                Next
            End If

            ' Entries are matched by Value against the enum names. The four moves run in this
            ' order so that PLC, AVRGOV, PID and DISPLAY end up last in that sequence whatever the
            ' row order was. For example, [PLC, LOGO, PID, TEXT] becomes [LOGO, TEXT, PLC, PID]. A
            ' missing entry makes FirstOrDefault return Nothing, which the helper ignores.
            MoveElementToEndOfList(listaVoci.FirstOrDefault(Function(s) s.Value = "PLC"), listaVoci)
            MoveElementToEndOfList(listaVoci.FirstOrDefault(Function(s) s.Value = "AVRGOV"), listaVoci)
            MoveElementToEndOfList(listaVoci.FirstOrDefault(Function(s) s.Value = "PID"), listaVoci)
            MoveElementToEndOfList(listaVoci.FirstOrDefault(Function(s) s.Value = "DISPLAY"), listaVoci)

        Catch ex As Exception
            ' Drops the partly built list so the caller gets Nothing rather than an incomplete
            ' menu.
            listaVoci = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' Runs on both the success and failure paths, releasing the table and adapter created
            ' above.
            If Not tableConfigurazione Is Nothing Then
                tableConfigurazione.Dispose()
            End If
            tableConfigurazione = Nothing
            If Not tableAdapterConfigurazioneDispositivo Is Nothing Then
                tableAdapterConfigurazioneDispositivo.Dispose()
            End If
            tableAdapterConfigurazioneDispositivo = Nothing
        End Try
        Return listaVoci
    End Function

    ''' <summary>
    ''' Uses the same identifier mapping as loadMenuProject but returns bare item names, with no
    ''' captions and no reordering. Only LOGO, N_AUX, N_OLIO, TEXT and PLC are recognised here, so
    ''' AVRGOV, PID, DISPLAY and W_LANG_EDITING rows add nothing.
    ''' </summary>
    Public Shared Function loadProjectItems(ByVal idDispositivo As Integer) As Collection(Of String)
        Dim listaVoci As Collection(Of String) = Nothing
        Dim tableConfigurazione As DataSet.TabellaConfigurazioneDataTable = Nothing
        Dim tableAdapterConfigurazioneDispositivo As DataSetTableAdapters.TabellaConfigurazione_TableAdapter = Nothing
        Try
            listaVoci = New Collection(Of String)
            tableAdapterConfigurazioneDispositivo = New DataSetTableAdapters.TabellaConfigurazione_TableAdapter
            tableConfigurazione = tableAdapterConfigurazioneDispositivo.GetDataByIdDispositivo(idDispositivo)
            If (Not tableConfigurazione Is Nothing) AndAlso tableConfigurazione.Count > 0 Then
                Dim row As DataSet.TabellaConfigurazioneRow
                For Each row In tableConfigurazione.Rows
                    Select Case row.IdConfigurazione
                        Case "LOGO"
                            listaVoci.Add(ViewModelProject.PROJECT_ITEM.LOGO.ToString())
                        Case "N_AUX"
                            If row.Len > 0 Then
                                listaVoci.Add(ViewModelProject.PROJECT_ITEM.ANALOG_SENSORS.ToString())
                            End If
                        Case "N_OLIO"
                            If row.Len > 0 Then
                                listaVoci.Add(ViewModelProject.PROJECT_ITEM.THERM_PROTECTIONS.ToString())
                            End If
                        Case "TEXT"
                            listaVoci.Add(ViewModelProject.PROJECT_ITEM.INFO_PAGE.ToString())
                        Case "PLC"
                            listaVoci.Add(ViewModelProject.PROJECT_ITEM.PLC.ToString())
                    End Select
                Next
            End If
        Catch ex As Exception
            listaVoci = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If Not tableConfigurazione Is Nothing Then
                tableConfigurazione.Dispose()
            End If
            tableConfigurazione = Nothing
            If Not tableAdapterConfigurazioneDispositivo Is Nothing Then
                tableAdapterConfigurazioneDispositivo.Dispose()
            End If
            tableAdapterConfigurazioneDispositivo = Nothing
        End Try
        Return listaVoci
    End Function

    ''' <summary>
    ''' Maps each project item id to its file name for every stored file row of the device.
    ''' Dictionary.Add throws on a repeated item id, which sends control to Catch and makes the
    ''' whole result Nothing.
    ''' </summary>
    Public Shared Function loadProjectFilesByDevice(ByVal idDispositivo As Integer) As Dictionary(Of Integer, String)
        Dim listaFiles As Dictionary(Of Integer, String) = Nothing
        Dim tabellaFiles As DataSet.DispositivoFileProgettiDataTable = Nothing
        Dim tableAdapterFiles As DataSetTableAdapters.DispositivoFileProgettiTableAdapter = Nothing
        Try
            listaFiles = New Dictionary(Of Integer, String)
            tableAdapterFiles = New DataSetTableAdapters.DispositivoFileProgettiTableAdapter
            tabellaFiles = tableAdapterFiles.GetDataByIdDispositivo(idDispositivo)
            If (Not tabellaFiles Is Nothing) AndAlso tabellaFiles.Count > 0 Then
                Dim row As DataSet.DispositivoFileProgettiRow
                For Each row In tabellaFiles.Rows
                    ' A null NomeFile is stored as an empty string, so every value in the
                    ' dictionary is a non-null string.
                    listaFiles.Add(CInt(row.IdItemProgetto), If(row.IsNomeFileNull, String.Empty, row.NomeFile))
                Next
            End If
        Catch ex As Exception
            listaFiles = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If Not tabellaFiles Is Nothing Then
                tabellaFiles.Dispose()
            End If
            tabellaFiles = Nothing
            If Not tableAdapterFiles Is Nothing Then
                tableAdapterFiles.Dispose()
            End If
            tableAdapterFiles = Nothing
        End Try
        Return listaFiles
    End Function

    ''' <summary>
    ''' Works like loadProjectFilesByDevice but uses a query filtered by both device and item id.
    ''' The key is still IdItemProgetto, so two rows for the same item would throw on Add and make
    ''' the result Nothing.
    ''' </summary>
    Public Shared Function loadProjectFilesByDeviceAndPrjItem(ByVal idDispositivo As Integer, ByVal itemProject As Integer) As Dictionary(Of Integer, String)
        Dim listaFiles As Dictionary(Of Integer, String) = Nothing
        Dim tabellaFiles As DataSet.DispositivoFileProgettiDataTable = Nothing
        Dim tableAdapterFiles As DataSetTableAdapters.DispositivoFileProgettiTableAdapter = Nothing
        Try
            listaFiles = New Dictionary(Of Integer, String)
            tableAdapterFiles = New DataSetTableAdapters.DispositivoFileProgettiTableAdapter
            tabellaFiles = tableAdapterFiles.GetDataByIdDispositivoIdItemPrj(idDispositivo, itemProject)
            If (Not tabellaFiles Is Nothing) AndAlso tabellaFiles.Count > 0 Then
                Dim row As DataSet.DispositivoFileProgettiRow
                For Each row In tabellaFiles.Rows
                    listaFiles.Add(CInt(row.IdItemProgetto), If(row.IsNomeFileNull, String.Empty, row.NomeFile))
                Next
            End If
        Catch ex As Exception
            listaFiles = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If Not tabellaFiles Is Nothing Then
                tabellaFiles.Dispose()
            End If
            tabellaFiles = Nothing
            If Not tableAdapterFiles Is Nothing Then
                tableAdapterFiles.Dispose()
            End If
            tableAdapterFiles = Nothing
        End Try
        Return listaFiles
    End Function

    ''' <summary>
    ''' Saves a file name for a device and item as an insert-or-update. It tries InsertQuery first,
    ''' and any SQLiteException makes it fall back to UpdateQuery on the same device and item. Any
    ''' other exception, including one thrown by the update, is only logged.
    ''' </summary>
    Public Shared Sub saveProjectFilesByDeviceAndPrjItem(ByVal idDispositivo As Integer, ByVal itemProject As Integer, ByVal nomeFile As String)
        Dim tabellaFiles As DataSet.DispositivoFileProgettiDataTable = Nothing
        Dim tableAdapterFiles As DataSetTableAdapters.DispositivoFileProgettiTableAdapter = Nothing
        Try
            tableAdapterFiles = New DataSetTableAdapters.DispositivoFileProgettiTableAdapter
            Try
                'tentativo di insert come query singola
                tableAdapterFiles.InsertQuery(idDispositivo, itemProject, nomeFile)
            Catch exn As System.Data.SQLite.SQLiteException
                ' UpdateQuery takes the file name first and the two ids after it, which is the
                ' reverse of InsertQuery's order.
                tableAdapterFiles.UpdateQuery(nomeFile, idDispositivo, itemProject)
            End Try
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If Not tabellaFiles Is Nothing Then
                tabellaFiles.Dispose()
            End If
            tabellaFiles = Nothing
            If Not tableAdapterFiles Is Nothing Then
                tableAdapterFiles.Dispose()
            End If
            tableAdapterFiles = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Removes every project file row for the device in one query. A failure is logged and not
    ''' reported to the caller.
    ''' </summary>
    Public Shared Sub deleteProjectFilesBYDevice(ByVal idDispositivo As Integer)
        Dim tabellaFiles As DataSet.DispositivoFileProgettiDataTable = Nothing
        Dim tableAdapterFiles As DataSetTableAdapters.DispositivoFileProgettiTableAdapter = Nothing
        Try
            tableAdapterFiles = New DataSetTableAdapters.DispositivoFileProgettiTableAdapter
            tableAdapterFiles.DeleteByIdDispositivo(idDispositivo)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If Not tabellaFiles Is Nothing Then
                tabellaFiles.Dispose()
            End If
            tabellaFiles = Nothing
            If Not tableAdapterFiles Is Nothing Then
                tableAdapterFiles.Dispose()
            End If
            tableAdapterFiles = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the culture of the first user row. It returns "en" when there is no row or when the
    ''' query throws.
    ''' </summary>
    Public Shared Function selectUtenteCultura() As String
        Dim tabellaUtente As DataSet.Utente_CRUDDataTable = Nothing
        Dim tableAdapterUtente As DataSetTableAdapters.Utente_CRUD_TableAdapter = Nothing
        Dim cultura As String = "en"
        Try
            tableAdapterUtente = New DataSetTableAdapters.Utente_CRUD_TableAdapter
            tabellaUtente = tableAdapterUtente.GetDataByFirst
            If (Not tabellaUtente Is Nothing) AndAlso tabellaUtente.Count > 0 Then
                ' Only the first row is read; any further user rows are ignored.
                With tabellaUtente.Item(0)
                    cultura = .Cultura
                End With
            End If
        Catch ex As Exception
            cultura = "en"
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If Not tabellaUtente Is Nothing Then
                tabellaUtente.Dispose()
            End If
            tabellaUtente = Nothing
            If Not tableAdapterUtente Is Nothing Then
                tableAdapterUtente.Dispose()
            End If
            tableAdapterUtente = Nothing
        End Try
        Return cultura
    End Function

    ''' <summary>
    ''' Builds a User from the first user row. The result is Nothing when the table is empty or the
    ''' query fails, so callers must check it.
    ''' </summary>
    Public Shared Function selectUtente() As User
        Dim tabellaUtente As DataSet.Utente_CRUDDataTable = Nothing
        Dim tableAdapterUtente As DataSetTableAdapters.Utente_CRUD_TableAdapter = Nothing
        Dim utente As User = Nothing
        Try
            tableAdapterUtente = New DataSetTableAdapters.Utente_CRUD_TableAdapter
            tabellaUtente = tableAdapterUtente.GetDataByFirst
            If (Not tabellaUtente Is Nothing) AndAlso tabellaUtente.Count > 0 Then
                With tabellaUtente.Item(0)
                    utente = New User(.Username, .Password, .Email, .Cultura)
                End With
            Else
                utente = Nothing
            End If
        Catch ex As Exception
            utente = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If Not tabellaUtente Is Nothing Then
                tabellaUtente.Dispose()
            End If
            tabellaUtente = Nothing
            If Not tableAdapterUtente Is Nothing Then
                tableAdapterUtente.Dispose()
            End If
            tableAdapterUtente = Nothing
        End Try
        Return utente
    End Function

    ''' <summary>
    ''' Saves the user held by the view model as an update-or-insert. Update1 returns the number of
    ''' rows it changed, and zero means no row matched, so Insert1 adds one. For example, on an
    ''' empty table the update returns 0 and one row is inserted.
    ''' </summary>
    Public Shared Sub saveUtente(ByVal user As BaseViewModel)
        Dim tableAdapterUser As DataSetTableAdapters.Utente_CRUD_TableAdapter = Nothing
        Try
            tableAdapterUser = New DataSetTableAdapters.Utente_CRUD_TableAdapter
            With user
                Dim i As Integer = tableAdapterUser.Update1(.User.Username, .User.Password, .User.Email, .User.Culture)
                If i = 0 Then
                    tableAdapterUser.Insert1(.User.Username, .User.Password, .User.Email, .User.Culture)
                End If
            End With
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If Not tableAdapterUser Is Nothing Then
                tableAdapterUser.Dispose()
            End If
            tableAdapterUser = Nothing
        End Try
    End Sub

#End Region

#Region "PRIVATE METHODS"

    ''' <summary>
    ''' Moves an entry to the end by removing it and adding it back; a Nothing item is ignored. On
    ''' an ObservableCollection each move raises a remove notification and then an add notification.
    ''' An item that is not in the list is still appended, because Remove simply returns False.
    ''' </summary>
    Private Shared Sub MoveElementToEndOfList(ByVal item As ComboboxListValue, ByRef list As ObservableCollection(Of ComboboxListValue))
        Try
            If item IsNot Nothing Then
                list.Remove(item)
                list.Add(item)
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

#End Region

#Region "ENUMS"

    ''' <summary>
    ''' The values combine as bit flags: WITH_LOG_AND_BUILTIN_MEM (3) equals WITH_LOG (1) Or
    ''' WITH_BUILTIN_MEM (2), and ALL (0) sets neither bit.
    ''' </summary>
    Public Enum DEVICE_TYPE_READ As Byte
        ALL = 0
        WITH_LOG = 1
        WITH_BUILTIN_MEM = 2
        WITH_LOG_AND_BUILTIN_MEM = 3
    End Enum

#End Region

End Class
