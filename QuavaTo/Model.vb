' Reads, saves and deletes channel records through a typed dataset table adapter, turning rows
' into combobox items or Channel objects. Each method creates its own adapter and table and
' disposes both in Finally, so calls share no state except the shared logger. The read methods log
' any exception and return Nothing, saveCanale logs and rethrows, and deleteCanale only logs.
' getChannel maps one row to a Channel, copying nullable columns only when they are set and
' working out the channel type from which connection fields are filled.
Imports System.Collections.ObjectModel
Imports Common
Imports QuavaTo.DataSetTableAdapters
Imports QuavaTo.DataSet

Partial Public Class Model

#Region "Attributes"

    ''' <summary>
    ''' The logger is named after the declaring type, found by reflection, and every method of Model
    ''' writes to it.
    ''' </summary>
    Private Shared _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

#End Region

#Region "CAnale methods"

    ''' <summary>
    ''' Builds id and description pairs for a combobox. An empty table gives an empty collection,
    ''' and Nothing is returned only when the query or mapping throws, so callers can tell "no
    ''' channels" from "failed".
    ''' </summary>
    Public Shared Function selectCanale() As ObservableCollection(Of ComboboxListValue)
        Dim result As ObservableCollection(Of ComboboxListValue) = Nothing
        Dim daCanale_CRUD_TableAdapter As Canale_CRUD_TableAdapter = Nothing
        Dim canaleTable As Canale_CRUDDataTable = Nothing
        Dim dataRow As Canale_CRUDRow = Nothing
        Try
            'find
            result = New ObservableCollection(Of ComboboxListValue)
            daCanale_CRUD_TableAdapter = New Canale_CRUD_TableAdapter()
            canaleTable = daCanale_CRUD_TableAdapter.GetData()
            'populate collection
            If canaleTable IsNot Nothing Then
                If canaleTable.Count > 0 Then
                    For Each dataRow In canaleTable.Rows()
                        ' The For Each assigns into the variable declared above. The key is the
                        ' numeric IdCanale turned to text, so id 5 becomes "5".
                        result.Add(New ComboboxListValue(dataRow.IdCanale.ToString(), dataRow.Descrizione))
                    Next
                End If
            End If
        Catch ex As Exception
            ' Any partly filled collection is dropped, so a caller never receives a half-loaded
            ' list.
            result = Nothing
            ' The log entry holds the method identity from Utility.whoIAm, the message, a line
            ' break and the stack trace. The same format is used in every catch below.
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            ' Finally runs on success and on failure. The null checks are needed because an
            ' exception can occur before the table or adapter has been assigned.
            If canaleTable IsNot Nothing Then
                canaleTable.Dispose()
            End If
            canaleTable = Nothing
            If daCanale_CRUD_TableAdapter IsNot Nothing Then
                daCanale_CRUD_TableAdapter.Dispose()
            End If
            daCanale_CRUD_TableAdapter = Nothing
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Works like selectCanale but returns full Channel objects built by getChannel, which include
    ''' the derived Type and the description columns.
    ''' </summary>
    Public Shared Function selectAllCanale() As ObservableCollection(Of Channel)
        Dim result As ObservableCollection(Of Channel) = Nothing
        Dim daCanale_CRUD_TableAdapter As Canale_CRUD_TableAdapter = Nothing
        Dim canaleTable As Canale_CRUDDataTable = Nothing
        Dim channel As Channel = Nothing
        Try
            'find
            result = New ObservableCollection(Of Channel)
            daCanale_CRUD_TableAdapter = New Canale_CRUD_TableAdapter()
            canaleTable = daCanale_CRUD_TableAdapter.GetData()
            'populate collection
            If canaleTable IsNot Nothing Then
                If canaleTable.Count > 0 Then
                    For Each dataRow As Canale_CRUDRow In canaleTable.Rows()
                        ' If getChannel fails on a row, it returns Nothing, and that row is
                        ' skipped rather than added to the collection.
                        channel = getChannel(dataRow)
                        If channel IsNot Nothing Then
                            result.Add(channel)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            result = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If canaleTable IsNot Nothing Then
                canaleTable.Dispose()
            End If
            canaleTable = Nothing
            If daCanale_CRUD_TableAdapter IsNot Nothing Then
                daCanale_CRUD_TableAdapter.Dispose()
            End If
            daCanale_CRUD_TableAdapter = Nothing
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Only the first returned row is mapped. Nothing is returned both when no row has this id and
    ''' when the query fails.
    ''' </summary>
    Public Shared Function selectCanaleByIdCanale(idCanale As Int64) As Channel
        Dim result As Channel = Nothing
        Dim daCanale_CRUD_TableAdapter As Canale_CRUD_TableAdapter = Nothing
        Dim canaleTable As Canale_CRUDDataTable = Nothing
        Try
            daCanale_CRUD_TableAdapter = New Canale_CRUD_TableAdapter()
            canaleTable = daCanale_CRUD_TableAdapter.GetDataByIdCanale(idCanale)
            'populate collection
            If canaleTable IsNot Nothing Then
                If canaleTable.Count > 0 Then
                    result = getChannel(canaleTable(0))
                End If
            End If
        Catch ex As Exception
            result = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If canaleTable IsNot Nothing Then
                canaleTable.Dispose()
            End If
            canaleTable = Nothing
            If daCanale_CRUD_TableAdapter IsNot Nothing Then
                daCanale_CRUD_TableAdapter.Dispose()
            End If
            daCanale_CRUD_TableAdapter = Nothing
        End Try
        Return result
    End Function

    ''' <summary>
    ''' The With block reads channel.Channel, so a Nothing argument raises an exception that is
    ''' logged and rethrown like any database error.
    ''' </summary>
    Public Shared Sub saveCanale(channel As ViewModelChannel)
        Dim daCanale_CRUD_TableAdapter As Canale_CRUD_TableAdapter = Nothing
        Try
            daCanale_CRUD_TableAdapter = New Canale_CRUD_TableAdapter()
            With channel
                ' Update1 returns the number of rows affected. Zero means no record has this
                ' IdCanale, so the channel is inserted as new. Insert1 takes no IdCanale, so the
                ' stored id may differ from the one held by the view model.
                ' A keep-alive left unset (a modem's) is stored as 0 (No): the channel lists join it
                ' to the Boolean list.
                If daCanale_CRUD_TableAdapter.Update1(.Channel.Stato, .Channel.Descrizione, .Channel.IndirizzoIp, .Channel.Porta, .Channel.Seriale, .Channel.Velocita, .Channel.Formato, .Channel.Parita, .Channel.StopBit, .Channel.ProtocolloModbus, .Channel.NumeroTelefono, .Channel.UltimoIndirizzoIpIn, If(.Channel.KeepAlive, 0), .Channel.StringaInitModem, .Channel.IdCanale) = 0 Then
                    daCanale_CRUD_TableAdapter.Insert1(.Channel.Stato, .Channel.Descrizione, .Channel.IndirizzoIp, .Channel.Porta, .Channel.Seriale, .Channel.Velocita, .Channel.Formato, .Channel.Parita, .Channel.StopBit, .Channel.ProtocolloModbus, .Channel.NumeroTelefono, .Channel.UltimoIndirizzoIpIn, If(.Channel.KeepAlive, 0), .Channel.StringaInitModem)
                End If
            End With
        Catch ex As Exception
            ' Failures are logged and passed on, so the caller can tell the channel was not saved.
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
            ' A bare Throw keeps the original stack trace for the caller.
            Throw
        Finally
            If daCanale_CRUD_TableAdapter IsNot Nothing Then
                daCanale_CRUD_TableAdapter.Dispose()
            End If
            daCanale_CRUD_TableAdapter = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Failures are only logged and not rethrown, so the caller gets no sign that a delete failed.
    ''' </summary>
    Public Shared Sub deleteCanale(idChannel As Int32)
        Dim daCanale_CRUD_TableAdapter As Canale_CRUD_TableAdapter = Nothing
        Try
            daCanale_CRUD_TableAdapter = New Canale_CRUD_TableAdapter()
            daCanale_CRUD_TableAdapter.Delete1(idChannel)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            If daCanale_CRUD_TableAdapter IsNot Nothing Then
                daCanale_CRUD_TableAdapter.Dispose()
            End If
            daCanale_CRUD_TableAdapter = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing for a Nothing row, or when any column read throws. Typed row properties
    ''' throw on DBNull, so each nullable column is tested with its IsXNull method first and
    ''' otherwise left at the Channel default.
    ''' </summary>
    Private Shared Function getChannel(row As Canale_CRUDRow) As Channel
        Dim result As Channel = Nothing
        Try
            If row IsNot Nothing Then
                result = New Channel()
                With row
                    ' IdCanale, Stato, Descrizione, ProtocolloModbus and StatoDescrizione are read
                    ' without a null test. A DBNull in any of them makes the accessor throw, and
                    ' the catch turns the whole row into Nothing.
                    result.IdCanale = .IdCanale
                    result.Stato = .Stato
                    result.Descrizione = .Descrizione
                    If Not .IsPortaNull() Then
                        result.Porta = .Porta
                    End If
                    If Not .IsVelocitaNull() Then
                        result.Velocita = .Velocita
                    End If
                    If Not .IsFormatoNull() Then
                        result.Formato = .Formato
                    End If
                    If Not .IsParitaNull() Then
                        result.Parita = .Parita
                    End If
                    If Not .IsStopBitNull() Then
                        result.StopBit = .StopBit
                    End If
                    result.ProtocolloModbus = .ProtocolloModbus
                    If Not .IsStringaInitModemNull() Then
                        result.StringaInitModem = .StringaInitModem
                    End If
                    If Not .IsNumeroTelefonoNull() Then
                        result.NumeroTelefono = .NumeroTelefono
                    End If
                    If Not .IsUltimoIndirizzoIpInNull() Then
                        result.UltimoIndirizzoIpIn = .UltimoIndirizzoIpIn
                    End If
                    If Not .IsKeepAliveNull() Then
                        result.KeepAlive = .KeepAlive
                    End If
                    result.StatoDescrizione = .StatoDescrizione
                    If Not .IsIndirizzoIPNull() Then
                        result.IndirizzoIp = .IndirizzoIP
                    End If
                    If Not .IsSerialeNull() Then
                        result.Seriale = .Seriale
                    End If
                    If Not .IsVelocitaDescrizioneNull() Then
                        result.VelocitaDescrizione = .VelocitaDescrizione
                    End If
                    If Not .IsFormatoDescrizioneNull() Then
                        result.FormatoDescrizione = .FormatoDescrizione
                    End If
                    If Not .IsParitaDescrizioneNull() Then
                        result.ParitaDescrizione = .ParitaDescrizione
                    End If
                    If Not .IsStopBitDescrizioneNull() Then
                        result.StopBitDescrizione = .StopBitDescrizione
                    End If
                    If Not .IsProtocolloModbusDescrizioneNull() Then
                        result.ProtocolloModbusDescrizione = .ProtocolloModbusDescrizione
                    End If

                    ' The type is decided by the first matching branch, so the order matters. For
                    ' example, a row with a null IndirizzoIP, Porta 502 and a Seriale set becomes
                    ' ETHERNET_SERVER, because the port test comes before the serial tests. Only
                    ' the exact CX02 address and port pair gives CX02.
                    If Not .IsIndirizzoIPNull() AndAlso Not .IsPortaNull() AndAlso .IndirizzoIP = Constants.CX02IpAddress AndAlso .Porta = Constants.CX02Port Then
                        result.Type = Channel.CHANNEL_TYPE.CX02
                    ElseIf Not .IsIndirizzoIPNull() AndAlso Not .IsPortaNull() AndAlso .IndirizzoIP <> String.Empty AndAlso .Porta > 0 Then
                        result.Type = Channel.CHANNEL_TYPE.ETHERNET_CLIENT
                    ElseIf Not .IsPortaNull() AndAlso .Porta > 0 Then
                        result.Type = Channel.CHANNEL_TYPE.ETHERNET_SERVER
                    ElseIf Not .IsSerialeNull() AndAlso Not .IsNumeroTelefonoNull() AndAlso .Seriale <> String.Empty AndAlso .NumeroTelefono <> String.Empty Then
                        result.Type = Channel.CHANNEL_TYPE.MODEM
                    ElseIf Not .IsSerialeNull() AndAlso .Seriale <> String.Empty Then
                        result.Type = Channel.CHANNEL_TYPE.SERIAL
                    ElseIf Not .IsProtocolloModbusDescrizioneNull() AndAlso .Descrizione <> String.Empty AndAlso .ProtocolloModbus > 0 Then
                        result.Type = Channel.CHANNEL_TYPE.CX01
                    Else
                        ' Any row that fits no branch is still returned, marked UNDEFINED rather
                        ' than dropped.
                        result.Type = Channel.CHANNEL_TYPE.UNDEFINED
                    End If
                End With
            End If
        Catch ex As Exception
            result = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
        Return result
    End Function

#End Region

End Class
