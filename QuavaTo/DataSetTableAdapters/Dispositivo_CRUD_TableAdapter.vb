Option Strict Off
Option Explicit On

Namespace DataSetTableAdapters

    ''' <summary>
    ''' Devices (Dispositivo) joined with their model, their real model and their channel.
    ''' </summary>
    Public Class Dispositivo_CRUD_TableAdapter
        Inherits SQLiteTableAdapter

        ''' <summary>
        ''' Texts 0–5 share this SELECT, and its trailing space lets a WHERE or ORDER BY be appended
        ''' directly. The inner joins on Modello and Canale drop any device whose IdModello or
        ''' IdCanale has no match. The LEFT JOIN keeps devices whose IdModelloReale has no matching
        ''' model, and IFNULL gives them an empty DescrizioneModelloReale. The model's
        ''' ContatoriEventi is aliased so it does not clash with the device's own column.
        ''' </summary>
        Private Const SelectDispositivo As String = "SELECT D.IdDispositivo, D.IdModello, D.IdCanale, D.Stato, D.Descrizione, D.IndirizzoNodo, D.V_Max, D.V_NV, D.A_Max, D.A_NV, D.W_Max, D.W_NV, D.KVA_Max, D.KVA_NV, D.KVAR_Max, D.KVAR_NV, " &
            "D.IdModelloReale, D.ContatoriEventi, D.Allarme, D.NumeroEventi, D.NumeroEventiDaScaricare, D.Log, D.FormeOnda, D.DatalogIntegrato, D.NumeroRevisione, D.NumeroSeriale, " &
            "M.en AS DescrizioneModello, IFNULL(MR.en,'') AS DescrizioneModelloReale, C.Descrizione AS DescrizioneCanale, M.FunzioneLettura, M.PuntatoreEventi, M.ContatoriEventi AS ModelloContatoriEventi, " &
            "M.ComandoReboot, M.ValoreReboot, M.EventiLength, M.EventiMax, M.IdComandoResetEventi, M.Codice, M.CodiceModello, M.FwUpdateParametri, M.IndirizzoMemoriaConfigurazione, " &
            "M.PswEn, M.PswUser, M.PswAdv, M.CCPosPayload, M.FCPosPayload, M.CustomerCode, M.CodiceFamiglia, M.IdModelloMisuraParAuth " &
            "FROM Dispositivo AS D INNER JOIN Modello AS M ON D.IdModello = M.IdModello INNER JOIN Canale AS C ON D.IdCanale = C.IdCanale " &
            "LEFT JOIN Modello AS MR ON D.IdModelloReale = MR.IdModello "

        ''' <summary>
        ''' Both the UPDATE of text 6 and the INSERT of text 7 are built from this list. Its order
        ''' must match the argument order of Update2 and Insert2. IdDispositivo is absent because it
        ''' is the WHERE key, and IdModelloReale, ContatoriEventi, Allarme, NumeroEventi and
        ''' NumeroEventiDaScaricare are absent too, so Update2 and Insert2 never write them.
        ''' </summary>
        Private Shared ReadOnly Columns() As String = {"IdModello", "IdCanale", "Stato", "Descrizione", "IndirizzoNodo", "V_Max", "V_NV", "A_Max", "A_NV", "W_Max", "W_NV", "KVA_Max", "KVA_NV", "KVAR_Max", "KVAR_NV", "Log", "FormeOnda", "DatalogIntegrato", "NumeroRevisione", "NumeroSeriale"}

        Protected Overrides Function CommandTexts() As String()
            Return New String() {
                SelectDispositivo & "ORDER BY D.IdDispositivo",
                SelectDispositivo & "WHERE M.DownloadEventi = 1 ORDER BY D.IdDispositivo",
                SelectDispositivo & "WHERE D.Log = 1 AND D.DatalogIntegrato = 0 ORDER BY D.IdDispositivo",
                SelectDispositivo & "WHERE D.Log = 0 AND D.DatalogIntegrato = 1 ORDER BY D.IdDispositivo",
                SelectDispositivo & "WHERE D.Log = 1 AND D.DatalogIntegrato = 1 ORDER BY D.IdDispositivo",
                SelectDispositivo & "WHERE D.IdDispositivo = @IdDispositivo",
                "UPDATE [main].[sqlite_default_schema].[Dispositivo] SET " & String.Join(", ", Columns.Select(Function(c) String.Format("[{0}] = @{0}", c))) & " WHERE [IdDispositivo] = @IdDispositivo",
                InsertSql("Dispositivo", Columns),
                "SELECT IFNULL(MAX(IdDispositivo), 0) FROM Dispositivo",
                "UPDATE [main].[sqlite_default_schema].[Dispositivo] SET [IdModelloReale] = @IdModelloReale WHERE [IdDispositivo] = @IdDispositivo",
                "DELETE FROM [main].[sqlite_default_schema].[Dispositivo] WHERE [IdDispositivo] = @IdDispositivo"}
        End Function

        Public Function GetData() As DataSet.Dispositivo_CRUDDataTable
            Return Me.Fill(New DataSet.Dispositivo_CRUDDataTable(), 0)
        End Function

        ''' <summary>
        ''' The filter is on the model's DownloadEventi flag, not on a device column, so every
        ''' device of such a model is returned.
        ''' </summary>
        Public Function GetDataByConEventi() As DataSet.Dispositivo_CRUDDataTable
            Return Me.Fill(New DataSet.Dispositivo_CRUDDataTable(), 1)
        End Function

        ''' <summary>
        ''' Texts 2–4 split devices by Log and DatalogIntegrato: 2 is Log only, 3 is integrated
        ''' memory only, and 4 is both. Devices with both flags at 0 appear only in GetData.
        ''' </summary>
        Public Function GetDataByConLog() As DataSet.Dispositivo_CRUDDataTable
            Return Me.Fill(New DataSet.Dispositivo_CRUDDataTable(), 2)
        End Function

        Public Function GetDataByConMemInt() As DataSet.Dispositivo_CRUDDataTable
            Return Me.Fill(New DataSet.Dispositivo_CRUDDataTable(), 3)
        End Function

        Public Function GetDataByConLogEMemInt() As DataSet.Dispositivo_CRUDDataTable
            Return Me.Fill(New DataSet.Dispositivo_CRUDDataTable(), 4)
        End Function

        ''' <summary>
        ''' Text 5 has no ORDER BY and filters on the single device id.
        ''' </summary>
        Public Function GetDataByIdDispositivo(ByVal IdDispositivo As Long) As DataSet.Dispositivo_CRUDDataTable
            Return Me.Fill(New DataSet.Dispositivo_CRUDDataTable(), 5, IdDispositivo)
        End Function

        Public Function Update2(ByVal IdModello As Long, ByVal IdCanale As Long, ByVal Stato As Long, ByVal Descrizione As String, ByVal IndirizzoNodo As Global.System.Nullable(Of Long),
                                ByVal V_Max As Global.System.Nullable(Of Long), ByVal V_NV As Global.System.Nullable(Of Long), ByVal A_Max As Global.System.Nullable(Of Long), ByVal A_NV As Global.System.Nullable(Of Long),
                                ByVal W_Max As Global.System.Nullable(Of Long), ByVal W_NV As Global.System.Nullable(Of Long), ByVal KVA_Max As Global.System.Nullable(Of Long), ByVal KVA_NV As Global.System.Nullable(Of Long),
                                ByVal KVAR_Max As Global.System.Nullable(Of Long), ByVal KVAR_NV As Global.System.Nullable(Of Long), ByVal Log As Long, ByVal FormeOnda As Long, ByVal DatalogIntegrato As Long,
                                ByVal NumeroRevisione As Long, ByVal NumeroSeriale As Long, ByVal IdDispositivo As Long) As Integer
            ' The arguments follow the order of Columns and then IdDispositivo for the WHERE. A
            ' column added to Columns needs a new parameter here in the same position.
            Return Me.Execute(6, IdModello, IdCanale, Stato, Descrizione, IndirizzoNodo, V_Max, V_NV, A_Max, A_NV, W_Max, W_NV, KVA_Max, KVA_NV, KVAR_Max, KVAR_NV, Log, FormeOnda, DatalogIntegrato, NumeroRevisione, NumeroSeriale, IdDispositivo)
        End Function

        Public Function Insert2(ByVal IdModello As Long, ByVal IdCanale As Long, ByVal Stato As Long, ByVal Descrizione As String, ByVal IndirizzoNodo As Global.System.Nullable(Of Long),
                                ByVal V_Max As Global.System.Nullable(Of Long), ByVal V_NV As Global.System.Nullable(Of Long), ByVal A_Max As Global.System.Nullable(Of Long), ByVal A_NV As Global.System.Nullable(Of Long),
                                ByVal W_Max As Global.System.Nullable(Of Long), ByVal W_NV As Global.System.Nullable(Of Long), ByVal KVA_Max As Global.System.Nullable(Of Long), ByVal KVA_NV As Global.System.Nullable(Of Long),
                                ByVal KVAR_Max As Global.System.Nullable(Of Long), ByVal KVAR_NV As Global.System.Nullable(Of Long), ByVal Log As Long, ByVal FormeOnda As Long, ByVal DatalogIntegrato As Long,
                                ByVal NumeroRevisione As Long, ByVal NumeroSeriale As Long) As Integer
            ' The arguments follow the same order as Columns, and there is no IdDispositivo
            ' because the INSERT lists only those columns.
            Return Me.Execute(7, IdModello, IdCanale, Stato, Descrizione, IndirizzoNodo, V_Max, V_NV, A_Max, A_NV, W_Max, W_NV, KVA_Max, KVA_NV, KVAR_Max, KVAR_NV, Log, FormeOnda, DatalogIntegrato, NumeroRevisione, NumeroSeriale)
        End Function

        ''' <summary>The highest IdDispositivo stored, 0 when there is none.</summary>
        Public Function GetMaxIDDispositivo() As Global.System.Nullable(Of Long)
            ' Text 8 takes MAX over the whole Dispositivo table, not over the filtered sets
            ' returned by the GetDataBy methods.
            Return CType(Me.Scalar(8), Global.System.Nullable(Of Long))
        End Function

        Public Function UpdateIdModelloReale(ByVal IdModelloReale As Global.System.Nullable(Of Long), ByVal IdDispositivo As Long) As Integer
            ' Among the methods shown, this is the only one that writes IdModelloReale, since the
            ' column is kept out of Columns. The LEFT JOIN in the SELECT still returns a device
            ' whose IdModelloReale has no matching model.
            Return Me.Execute(9, IdModelloReale, IdDispositivo)
        End Function

        Public Function Delete1(ByVal IdDispositivo As Long) As Integer
            ' Text 10 deletes only the Dispositivo row. The per-device file choices are removed by
            ' DispositivoFileProgettiTableAdapter.DeleteByIdDispositivo, not here.
            Return Me.Execute(10, IdDispositivo)
        End Function
    End Class
End Namespace
