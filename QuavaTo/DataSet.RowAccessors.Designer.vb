Option Strict Off
Option Explicit On

Partial Public Class DataSet

    Partial Public Class Dispositivo_CRUDRow

        Public Property ComandoReboot() As String
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.ComandoRebootColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ComandoReboot' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.ComandoRebootColumn) = value
            End Set
        End Property
        Public Property ValoreReboot() As Long
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.ValoreRebootColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ValoreReboot' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.ValoreRebootColumn) = value
            End Set
        End Property
        Public Property EventiLength() As String
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.EventiLengthColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'EventiLength' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.EventiLengthColumn) = value
            End Set
        End Property
        Public Property EventiMax() As String
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.EventiMaxColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'EventiMax' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.EventiMaxColumn) = value
            End Set
        End Property
        Public Property IdComandoResetEventi() As Long
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.IdComandoResetEventiColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdComandoResetEventi' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.IdComandoResetEventiColumn) = value
            End Set
        End Property
        Public Property Codice() As String
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.CodiceColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Codice' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.CodiceColumn) = value
            End Set
        End Property
        Public Property CodiceModello() As String
            Get
                Return CType(Me(Me.tableDispositivo_CRUD.CodiceModelloColumn),String)
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.CodiceModelloColumn) = value
            End Set
        End Property
        Public Property FwUpdateParametri() As String
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.FwUpdateParametriColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'FwUpdateParametri' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.FwUpdateParametriColumn) = value
            End Set
        End Property
        Public Property IndirizzoMemoriaConfigurazione() As String
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.IndirizzoMemoriaConfigurazioneColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IndirizzoMemoriaConfigurazione' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.IndirizzoMemoriaConfigurazioneColumn) = value
            End Set
        End Property
        Public Property PswEn() As String
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.PswEnColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'PswEn' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.PswEnColumn) = value
            End Set
        End Property
        Public Property PswUser() As String
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.PswUserColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'PswUser' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.PswUserColumn) = value
            End Set
        End Property
        Public Property PswAdv() As String
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.PswAdvColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'PswAdv' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.PswAdvColumn) = value
            End Set
        End Property
        Public Property CCPosPayload() As Long
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.CCPosPayloadColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CCPosPayload' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.CCPosPayloadColumn) = value
            End Set
        End Property
        Public Property FCPosPayload() As Long
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.FCPosPayloadColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'FCPosPayload' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.FCPosPayloadColumn) = value
            End Set
        End Property
        Public Property CustomerCode() As Long
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.CustomerCodeColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CustomerCode' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.CustomerCodeColumn) = value
            End Set
        End Property
        Public Property CodiceFamiglia() As Long
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.CodiceFamigliaColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceFamiglia' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.CodiceFamigliaColumn) = value
            End Set
        End Property
        Public Property IdModelloMisuraParAuth() As String
            Get
                Try : Return CType(Me(Me.tableDispositivo_CRUD.IdModelloMisuraParAuthColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdModelloMisuraParAuth' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.IdModelloMisuraParAuthColumn) = value
            End Set
        End Property
        Public Function IsV_MaxNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.V_MaxColumn)
        End Function
        Public Function IsV_NVNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.V_NVColumn)
        End Function
        Public Function IsA_MaxNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.A_MaxColumn)
        End Function
        Public Function IsA_NVNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.A_NVColumn)
        End Function
        Public Function IsW_MaxNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.W_MaxColumn)
        End Function
        Public Function IsW_NVNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.W_NVColumn)
        End Function
        Public Function IsKVA_MaxNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.KVA_MaxColumn)
        End Function
        Public Function IsKVA_NVNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.KVA_NVColumn)
        End Function
        Public Function IsKVAR_MaxNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.KVAR_MaxColumn)
        End Function
        Public Function IsKVAR_NVNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.KVAR_NVColumn)
        End Function
        Public Function IsIdModelloRealeNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.IdModelloRealeColumn)
        End Function
        Public Function IsContatoriEventiNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.ContatoriEventiColumn)
        End Function
        Public Function IsAllarmeNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.AllarmeColumn)
        End Function
        Public Function IsNumeroEventiNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.NumeroEventiColumn)
        End Function
        Public Function IsNumeroEventiDaScaricareNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.NumeroEventiDaScaricareColumn)
        End Function
        Public Function IsFunzioneLetturaNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.FunzioneLetturaColumn)
        End Function
        Public Function IsPuntatoreEventiNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.PuntatoreEventiColumn)
        End Function
        Public Function IsModelloContatoriEventiNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.ModelloContatoriEventiColumn)
        End Function
        Public Function IsComandoRebootNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.ComandoRebootColumn)
        End Function
        Public Function IsValoreRebootNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.ValoreRebootColumn)
        End Function
        Public Function IsEventiLengthNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.EventiLengthColumn)
        End Function
        Public Function IsEventiMaxNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.EventiMaxColumn)
        End Function
        Public Function IsIdComandoResetEventiNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.IdComandoResetEventiColumn)
        End Function
        Public Function IsCodiceNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.CodiceColumn)
        End Function
        Public Function IsFwUpdateParametriNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.FwUpdateParametriColumn)
        End Function
        Public Function IsIndirizzoMemoriaConfigurazioneNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.IndirizzoMemoriaConfigurazioneColumn)
        End Function
        Public Function IsPswEnNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.PswEnColumn)
        End Function
        Public Function IsPswUserNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.PswUserColumn)
        End Function
        Public Function IsPswAdvNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.PswAdvColumn)
        End Function
        Public Function IsCCPosPayloadNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.CCPosPayloadColumn)
        End Function
        Public Function IsFCPosPayloadNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.FCPosPayloadColumn)
        End Function
        Public Function IsCustomerCodeNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.CustomerCodeColumn)
        End Function
        Public Function IsCodiceFamigliaNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.CodiceFamigliaColumn)
        End Function
        Public Function IsIdModelloMisuraParAuthNull() As Boolean
            Return Me.IsNull(Me.tableDispositivo_CRUD.IdModelloMisuraParAuthColumn)
        End Function
    End Class

    Partial Public Class Grafico_CRUDRow
        Inherits Global.System.Data.DataRow

        Private tableGrafico_CRUD As Grafico_CRUDDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGrafico_CRUD = CType(Me.Table,Grafico_CRUDDataTable)
        End Sub

        Public Property IdGrafico() As Long
            Get
                Return CType(Me(Me.tableGrafico_CRUD.IdGraficoColumn),Long)
            End Get
            Set
                Me(Me.tableGrafico_CRUD.IdGraficoColumn) = value
            End Set
        End Property
        Public Property IdDispositivo() As Long
            Get
                Return CType(Me(Me.tableGrafico_CRUD.IdDispositivoColumn),Long)
            End Get
            Set
                Me(Me.tableGrafico_CRUD.IdDispositivoColumn) = value
            End Set
        End Property
        Public Property Descrizione() As String
            Get
                Return CType(Me(Me.tableGrafico_CRUD.DescrizioneColumn),String)
            End Get
            Set
                Me(Me.tableGrafico_CRUD.DescrizioneColumn) = value
            End Set
        End Property
        Public Property DescrizioneDispositivo() As String
            Get
                Return CType(Me(Me.tableGrafico_CRUD.DescrizioneDispositivoColumn),String)
            End Get
            Set
                Me(Me.tableGrafico_CRUD.DescrizioneDispositivoColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class GraficoMisura_CRUDRow
        Inherits Global.System.Data.DataRow

        Private tableGraficoMisura_CRUD As GraficoMisura_CRUDDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGraficoMisura_CRUD = CType(Me.Table,GraficoMisura_CRUDDataTable)
        End Sub

        Public Property IdGrafico() As Long
            Get
                Return CType(Me(Me.tableGraficoMisura_CRUD.IdGraficoColumn),Long)
            End Get
            Set
                Me(Me.tableGraficoMisura_CRUD.IdGraficoColumn) = value
            End Set
        End Property
        Public Property IdMisura() As Long
            Get
                Return CType(Me(Me.tableGraficoMisura_CRUD.IdMisuraColumn),Long)
            End Get
            Set
                Me(Me.tableGraficoMisura_CRUD.IdMisuraColumn) = value
            End Set
        End Property
        Public Property Min() As Long
            Get
                Try : Return CType(Me(Me.tableGraficoMisura_CRUD.MinColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Min' nella tabella 'GraficoMisura_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGraficoMisura_CRUD.MinColumn) = value
            End Set
        End Property
        Public Property Max() As Long
            Get
                Try : Return CType(Me(Me.tableGraficoMisura_CRUD.MaxColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Max' nella tabella 'GraficoMisura_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGraficoMisura_CRUD.MaxColumn) = value
            End Set
        End Property
        Public Property Colore() As String
            Get
                Try : Return CType(Me(Me.tableGraficoMisura_CRUD.ColoreColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Colore' nella tabella 'GraficoMisura_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGraficoMisura_CRUD.ColoreColumn) = value
            End Set
        End Property
        Public Property Zorder() As Long
            Get
                Try : Return CType(Me(Me.tableGraficoMisura_CRUD.ZorderColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Zorder' nella tabella 'GraficoMisura_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGraficoMisura_CRUD.ZorderColumn) = value
            End Set
        End Property
        Public Property MisuraDescrizione() As String
            Get
                Return CType(Me(Me.tableGraficoMisura_CRUD.MisuraDescrizioneColumn),String)
            End Get
            Set
                Me(Me.tableGraficoMisura_CRUD.MisuraDescrizioneColumn) = value
            End Set
        End Property
        Public Property UM() As String
            Get
                Return CType(Me(Me.tableGraficoMisura_CRUD.UMColumn),String)
            End Get
            Set
                Me(Me.tableGraficoMisura_CRUD.UMColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class MenuParametroRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMenuParametro = CType(Me.Table,MenuParametroDataTable)
        End Sub

        Public Property IdFamiglia() As Long
            Get
                Try : Return CType(Me(Me.tableMenuParametro.IdFamigliaColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdFamiglia' nella tabella 'MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuParametro.IdFamigliaColumn) = value
            End Set
        End Property
        Public Property CodiceModello() As String
            Get
                Try : Return CType(Me(Me.tableMenuParametro.CodiceModelloColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceModello' nella tabella 'MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuParametro.CodiceModelloColumn) = value
            End Set
        End Property
        Public Property IdModello() As Long
            Get
                Try : Return CType(Me(Me.tableMenuParametro.IdModelloColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdModello' nella tabella 'MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuParametro.IdModelloColumn) = value
            End Set
        End Property
        Public Property Codice() As String
            Get
                Try : Return CType(Me(Me.tableMenuParametro.CodiceColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Codice' nella tabella 'MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuParametro.CodiceColumn) = value
            End Set
        End Property
        Public Property it() As String
            Get
                Try : Return CType(Me(Me.tableMenuParametro.itColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'it' nella tabella 'MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuParametro.itColumn) = value
            End Set
        End Property
        Public Property en() As String
            Get
                Try : Return CType(Me(Me.tableMenuParametro.enColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'en' nella tabella 'MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuParametro.enColumn) = value
            End Set
        End Property
        Public Property fr() As String
            Get
                Try : Return CType(Me(Me.tableMenuParametro.frColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuParametro.frColumn) = value
            End Set
        End Property
        Public Property pl() As String
            Get
                Try : Return CType(Me(Me.tableMenuParametro.plColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuParametro.plColumn) = value
            End Set
        End Property
        Public Property es() As String
            Get
                Try : Return CType(Me(Me.tableMenuParametro.esColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuParametro.esColumn) = value
            End Set
        End Property
        Public Property ru() As String
            Get
                Try : Return CType(Me(Me.tableMenuParametro.ruColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuParametro.ruColumn) = value
            End Set
        End Property
        Public Property vi() As String
            Get
                Try : Return CType(Me(Me.tableMenuParametro.viColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuParametro.viColumn) = value
            End Set
        End Property
        Public Property Gruppo() As Long
            Get
                Try : Return CType(Me(Me.tableMenuParametro.GruppoColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Gruppo' nella tabella 'MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuParametro.GruppoColumn) = value
            End Set
        End Property
        Public Property Id() As String
            Get
                Return CType(Me(Me.tableMenuParametro.IdColumn),String)
            End Get
            Set
                Me(Me.tableMenuParametro.IdColumn) = value
            End Set
        End Property
        Public Function IsIdFamigliaNull() As Boolean
            Return Me.IsNull(Me.tableMenuParametro.IdFamigliaColumn)
        End Function
    End Class

    Partial Public Class ModelloRow

        Public Property PswUser() As String
            Get
                Try : Return CType(Me(Me.tableModello.PswUserColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'PswUser' nella tabella 'Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableModello.PswUserColumn) = value
            End Set
        End Property
        Public Property PswAdv() As String
            Get
                Try : Return CType(Me(Me.tableModello.PswAdvColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'PswAdv' nella tabella 'Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableModello.PswAdvColumn) = value
            End Set
        End Property
        Public Property CCPosPayload() As Long
            Get
                Try : Return CType(Me(Me.tableModello.CCPosPayloadColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CCPosPayload' nella tabella 'Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableModello.CCPosPayloadColumn) = value
            End Set
        End Property
        Public Property FCPosPayload() As Long
            Get
                Try : Return CType(Me(Me.tableModello.FCPosPayloadColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'FCPosPayload' nella tabella 'Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableModello.FCPosPayloadColumn) = value
            End Set
        End Property
        Public Property CustomerCode() As Long
            Get
                Try : Return CType(Me(Me.tableModello.CustomerCodeColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CustomerCode' nella tabella 'Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableModello.CustomerCodeColumn) = value
            End Set
        End Property
        Public Property CodiceFamiglia() As Long
            Get
                Try : Return CType(Me(Me.tableModello.CodiceFamigliaColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceFamiglia' nella tabella 'Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableModello.CodiceFamigliaColumn) = value
            End Set
        End Property
        Public Property NomeFamiglia() As String
            Get
                Return CType(Me(Me.tableModello.NomeFamigliaColumn),String)
            End Get
            Set
                Me(Me.tableModello.NomeFamigliaColumn) = value
            End Set
        End Property
        Public Property IdModelloMisuraParAuth() As String
            Get
                Try : Return CType(Me(Me.tableModello.IdModelloMisuraParAuthColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdModelloMisuraParAuth' nella tabella 'Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableModello.IdModelloMisuraParAuthColumn) = value
            End Set
        End Property
        Public Function IsPuntatoreEventiNull() As Boolean
            Return Me.IsNull(Me.tableModello.PuntatoreEventiColumn)
        End Function
        Public Function IsContatoriEventiNull() As Boolean
            Return Me.IsNull(Me.tableModello.ContatoriEventiColumn)
        End Function
        Public Function IsComandoRebootNull() As Boolean
            Return Me.IsNull(Me.tableModello.ComandoRebootColumn)
        End Function
        Public Function IsValoreRebootNull() As Boolean
            Return Me.IsNull(Me.tableModello.ValoreRebootColumn)
        End Function
        Public Function IsCodiceNull() As Boolean
            Return Me.IsNull(Me.tableModello.CodiceColumn)
        End Function
        Public Function IsFunzioneLetturaNull() As Boolean
            Return Me.IsNull(Me.tableModello.FunzioneLetturaColumn)
        End Function
        Public Function IsEventiMaxNull() As Boolean
            Return Me.IsNull(Me.tableModello.EventiMaxColumn)
        End Function
        Public Function IsEventiLengthNull() As Boolean
            Return Me.IsNull(Me.tableModello.EventiLengthColumn)
        End Function
        Public Function IsIdComandoResetEventiNull() As Boolean
            Return Me.IsNull(Me.tableModello.IdComandoResetEventiColumn)
        End Function
        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableModello.frColumn)
        End Function
        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableModello.plColumn)
        End Function
        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableModello.esColumn)
        End Function
        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableModello.ruColumn)
        End Function
        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableModello.viColumn)
        End Function
        Public Function IsFwUpdateParametriNull() As Boolean
            Return Me.IsNull(Me.tableModello.FwUpdateParametriColumn)
        End Function
        Public Function IsIdTabellaConfigurazioneNull() As Boolean
            Return Me.IsNull(Me.tableModello.IdTabellaConfigurazioneColumn)
        End Function
        Public Function IsIndirizzoMemoriaConfigurazioneNull() As Boolean
            Return Me.IsNull(Me.tableModello.IndirizzoMemoriaConfigurazioneColumn)
        End Function
        Public Function IsPswEnNull() As Boolean
            Return Me.IsNull(Me.tableModello.PswEnColumn)
        End Function
        Public Function IsPswUserNull() As Boolean
            Return Me.IsNull(Me.tableModello.PswUserColumn)
        End Function
        Public Function IsPswAdvNull() As Boolean
            Return Me.IsNull(Me.tableModello.PswAdvColumn)
        End Function
        Public Function IsCCPosPayloadNull() As Boolean
            Return Me.IsNull(Me.tableModello.CCPosPayloadColumn)
        End Function
        Public Function IsFCPosPayloadNull() As Boolean
            Return Me.IsNull(Me.tableModello.FCPosPayloadColumn)
        End Function
        Public Function IsCustomerCodeNull() As Boolean
            Return Me.IsNull(Me.tableModello.CustomerCodeColumn)
        End Function
        Public Function IsCodiceFamigliaNull() As Boolean
            Return Me.IsNull(Me.tableModello.CodiceFamigliaColumn)
        End Function
        Public Function IsIdModelloMisuraParAuthNull() As Boolean
            Return Me.IsNull(Me.tableModello.IdModelloMisuraParAuthColumn)
        End Function
    End Class

    Partial Public Class TabellaConfigurazioneRow
        Inherits Global.System.Data.DataRow

        Private tableTabellaConfigurazione As TabellaConfigurazioneDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTabellaConfigurazione = CType(Me.Table,TabellaConfigurazioneDataTable)
        End Sub

        Public Property IdTabellaConfigurazione() As Long
            Get
                Return CType(Me(Me.tableTabellaConfigurazione.IdTabellaConfigurazioneColumn),Long)
            End Get
            Set
                Me(Me.tableTabellaConfigurazione.IdTabellaConfigurazioneColumn) = value
            End Set
        End Property
        Public Property IdConfigurazione() As String
            Get
                Return CType(Me(Me.tableTabellaConfigurazione.IdConfigurazioneColumn),String)
            End Get
            Set
                Me(Me.tableTabellaConfigurazione.IdConfigurazioneColumn) = value
            End Set
        End Property
        Public Property Len() As Long
            Get
                Try : Return CType(Me(Me.tableTabellaConfigurazione.LenColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Len' nella tabella 'TabellaConfigurazione' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabellaConfigurazione.LenColumn) = value
            End Set
        End Property
        Public Property IndirizzoModbus() As String
            Get
                Try : Return CType(Me(Me.tableTabellaConfigurazione.IndirizzoModbusColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IndirizzoModbus' nella tabella 'TabellaConfigurazione' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTabellaConfigurazione.IndirizzoModbusColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class ComandoRow
        Inherits Global.System.Data.DataRow

        Private tableComando As ComandoDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableComando = CType(Me.Table,ComandoDataTable)
        End Sub

        Public Property IdModelloComando() As Long
            Get
                Return CType(Me(Me.tableComando.IdModelloComandoColumn),Long)
            End Get
            Set
                Me(Me.tableComando.IdModelloComandoColumn) = value
            End Set
        End Property
        Public Property IdFamiglia() As Long
            Get
                Try : Return CType(Me(Me.tableComando.IdFamigliaColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdFamiglia' nella tabella 'Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComando.IdFamigliaColumn) = value
            End Set
        End Property
        Public Property CodiceModello() As String
            Get
                Try : Return CType(Me(Me.tableComando.CodiceModelloColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceModello' nella tabella 'Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComando.CodiceModelloColumn) = value
            End Set
        End Property
        Public Property IdModello() As Long
            Get
                Try : Return CType(Me(Me.tableComando.IdModelloColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdModello' nella tabella 'Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComando.IdModelloColumn) = value
            End Set
        End Property
        Public Property IdComando() As Long
            Get
                Return CType(Me(Me.tableComando.IdComandoColumn),Long)
            End Get
            Set
                Me(Me.tableComando.IdComandoColumn) = value
            End Set
        End Property
        Public Property IdIndirizzoComando() As Long
            Get
                Return CType(Me(Me.tableComando.IdIndirizzoComandoColumn),Long)
            End Get
            Set
                Me(Me.tableComando.IdIndirizzoComandoColumn) = value
            End Set
        End Property
        Public Property IndirizzoModbus() As String
            Get
                Return CType(Me(Me.tableComando.IndirizzoModbusColumn),String)
            End Get
            Set
                Me(Me.tableComando.IndirizzoModbusColumn) = value
            End Set
        End Property
        Public Property Valore() As Long
            Get
                Return CType(Me(Me.tableComando.ValoreColumn),Long)
            End Get
            Set
                Me(Me.tableComando.ValoreColumn) = value
            End Set
        End Property
        Public Property IdDizionario() As String
            Get
                Return CType(Me(Me.tableComando.IdDizionarioColumn),String)
            End Get
            Set
                Me(Me.tableComando.IdDizionarioColumn) = value
            End Set
        End Property
        Public Property Classe() As String
            Get
                Return CType(Me(Me.tableComando.ClasseColumn),String)
            End Get
            Set
                Me(Me.tableComando.ClasseColumn) = value
            End Set
        End Property
        Public Property it() As String
            Get
                Return CType(Me(Me.tableComando.itColumn),String)
            End Get
            Set
                Me(Me.tableComando.itColumn) = value
            End Set
        End Property
        Public Property en() As String
            Get
                Return CType(Me(Me.tableComando.enColumn),String)
            End Get
            Set
                Me(Me.tableComando.enColumn) = value
            End Set
        End Property
        Public Property fr() As String
            Get
                Try : Return CType(Me(Me.tableComando.frColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComando.frColumn) = value
            End Set
        End Property
        Public Property pl() As String
            Get
                Try : Return CType(Me(Me.tableComando.plColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComando.plColumn) = value
            End Set
        End Property
        Public Property es() As String
            Get
                Try : Return CType(Me(Me.tableComando.esColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComando.esColumn) = value
            End Set
        End Property
        Public Property ru() As String
            Get
                Try : Return CType(Me(Me.tableComando.ruColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComando.ruColumn) = value
            End Set
        End Property
        Public Property vi() As String
            Get
                Try : Return CType(Me(Me.tableComando.viColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComando.viColumn) = value
            End Set
        End Property
        Public Property Psw() As Long
            Get
                Try : Return CType(Me(Me.tableComando.PswColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Psw' nella tabella 'Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableComando.PswColumn) = value
            End Set
        End Property
        Public Function IsIdFamigliaNull() As Boolean
            Return Me.IsNull(Me.tableComando.IdFamigliaColumn)
        End Function
        Public Function IsCodiceModelloNull() As Boolean
            Return Me.IsNull(Me.tableComando.CodiceModelloColumn)
        End Function
        Public Function IsIdModelloNull() As Boolean
            Return Me.IsNull(Me.tableComando.IdModelloColumn)
        End Function
        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableComando.frColumn)
        End Function
        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableComando.plColumn)
        End Function
        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableComando.esColumn)
        End Function
        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableComando.ruColumn)
        End Function
        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableComando.viColumn)
        End Function
        Public Function IsPswNull() As Boolean
            Return Me.IsNull(Me.tableComando.PswColumn)
        End Function
    End Class

    Partial Public Class Dizionario2Row
        Inherits Global.System.Data.DataRow

        Private tableDizionario2 As Dizionario2DataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDizionario2 = CType(Me.Table,Dizionario2DataTable)
        End Sub

        Public Property IdDizionario() As String
            Get
                Return CType(Me(Me.tableDizionario2.IdDizionarioColumn),String)
            End Get
            Set
                Me(Me.tableDizionario2.IdDizionarioColumn) = value
            End Set
        End Property
        Public Property Classe() As String
            Get
                Return CType(Me(Me.tableDizionario2.ClasseColumn),String)
            End Get
            Set
                Me(Me.tableDizionario2.ClasseColumn) = value
            End Set
        End Property
        Public Property it() As String
            Get
                Return CType(Me(Me.tableDizionario2.itColumn),String)
            End Get
            Set
                Me(Me.tableDizionario2.itColumn) = value
            End Set
        End Property
        Public Property en() As String
            Get
                Return CType(Me(Me.tableDizionario2.enColumn),String)
            End Get
            Set
                Me(Me.tableDizionario2.enColumn) = value
            End Set
        End Property
        Public Property fr() As String
            Get
                Return CType(Me(Me.tableDizionario2.frColumn),String)
            End Get
            Set
                Me(Me.tableDizionario2.frColumn) = value
            End Set
        End Property
        Public Property pl() As String
            Get
                Return CType(Me(Me.tableDizionario2.plColumn),String)
            End Get
            Set
                Me(Me.tableDizionario2.plColumn) = value
            End Set
        End Property
        Public Property es() As String
            Get
                Return CType(Me(Me.tableDizionario2.esColumn),String)
            End Get
            Set
                Me(Me.tableDizionario2.esColumn) = value
            End Set
        End Property
        Public Property ru() As String
            Get
                Return CType(Me(Me.tableDizionario2.ruColumn),String)
            End Get
            Set
                Me(Me.tableDizionario2.ruColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class ElencoRow
        Inherits Global.System.Data.DataRow

        Private tableElenco As ElencoDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableElenco = CType(Me.Table,ElencoDataTable)
        End Sub

        Public Property IdElenco() As String
            Get
                Return CType(Me(Me.tableElenco.IdElencoColumn),String)
            End Get
            Set
                Me(Me.tableElenco.IdElencoColumn) = value
            End Set
        End Property
        Public Property Classe() As String
            Get
                Return CType(Me(Me.tableElenco.ClasseColumn),String)
            End Get
            Set
                Me(Me.tableElenco.ClasseColumn) = value
            End Set
        End Property
        Public Property it() As String
            Get
                Return CType(Me(Me.tableElenco.itColumn),String)
            End Get
            Set
                Me(Me.tableElenco.itColumn) = value
            End Set
        End Property
        Public Property en() As String
            Get
                Return CType(Me(Me.tableElenco.enColumn),String)
            End Get
            Set
                Me(Me.tableElenco.enColumn) = value
            End Set
        End Property
        Public Property fr() As String
            Get
                Return CType(Me(Me.tableElenco.frColumn),String)
            End Get
            Set
                Me(Me.tableElenco.frColumn) = value
            End Set
        End Property
        Public Property pl() As String
            Get
                Return CType(Me(Me.tableElenco.plColumn),String)
            End Get
            Set
                Me(Me.tableElenco.plColumn) = value
            End Set
        End Property
        Public Property es() As String
            Get
                Return CType(Me(Me.tableElenco.esColumn),String)
            End Get
            Set
                Me(Me.tableElenco.esColumn) = value
            End Set
        End Property
        Public Property ru() As String
            Get
                Return CType(Me(Me.tableElenco.ruColumn),String)
            End Get
            Set
                Me(Me.tableElenco.ruColumn) = value
            End Set
        End Property
        Public Property Posizione() As Integer
            Get
                Return CType(Me(Me.tableElenco.PosizioneColumn),Integer)
            End Get
            Set
                Me(Me.tableElenco.PosizioneColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class MenuMisuraRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMenuMisura = CType(Me.Table,MenuMisuraDataTable)
        End Sub

        Public Property IdMenuMisura() As Short
            Get
                Return CType(Me(Me.tableMenuMisura.IdMenuMisuraColumn),Short)
            End Get
            Set
                Me(Me.tableMenuMisura.IdMenuMisuraColumn) = value
            End Set
        End Property
        Public Property it() As String
            Get
                Return CType(Me(Me.tableMenuMisura.itColumn),String)
            End Get
            Set
                Me(Me.tableMenuMisura.itColumn) = value
            End Set
        End Property
        Public Property en() As String
            Get
                Return CType(Me(Me.tableMenuMisura.enColumn),String)
            End Get
            Set
                Me(Me.tableMenuMisura.enColumn) = value
            End Set
        End Property
        Public Property fr() As String
            Get
                Try : Return CType(Me(Me.tableMenuMisura.frColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'MenuMisura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuMisura.frColumn) = value
            End Set
        End Property
        Public Property pl() As String
            Get
                Try : Return CType(Me(Me.tableMenuMisura.plColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'MenuMisura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuMisura.plColumn) = value
            End Set
        End Property
        Public Property es() As String
            Get
                Try : Return CType(Me(Me.tableMenuMisura.esColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'MenuMisura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMenuMisura.esColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class MisuraRow

        Public Property enBreve() As String
            Get
                Return CType(Me(Me.tableMisura.enBreveColumn),String)
            End Get
            Set
                Me(Me.tableMisura.enBreveColumn) = value
            End Set
        End Property
        Public Property frBreve() As String
            Get
                Try : Return CType(Me(Me.tableMisura.frBreveColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'frBreve' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.frBreveColumn) = value
            End Set
        End Property
        Public Property plBreve() As String
            Get
                Try : Return CType(Me(Me.tableMisura.plBreveColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'plBreve' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.plBreveColumn) = value
            End Set
        End Property
        Public Property esBreve() As String
            Get
                Try : Return CType(Me(Me.tableMisura.esBreveColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'esBreve' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.esBreveColumn) = value
            End Set
        End Property
        Public Property ruBreve() As String
            Get
                Try : Return CType(Me(Me.tableMisura.ruBreveColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ruBreve' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.ruBreveColumn) = value
            End Set
        End Property
        Public Property viBreve() As String
            Get
                Try : Return CType(Me(Me.tableMisura.viBreveColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'viBreve' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.viBreveColumn) = value
            End Set
        End Property
        Public Function IsIdFamigliaNull() As Boolean
            Return Me.IsNull(Me.tableMisura.IdFamigliaColumn)
        End Function
        Public Function IsCodiceModelloNull() As Boolean
            Return Me.IsNull(Me.tableMisura.CodiceModelloColumn)
        End Function
        Public Function IsIdModelloNull() As Boolean
            Return Me.IsNull(Me.tableMisura.IdModelloColumn)
        End Function
        Public Function IsFSIndicatoreNull() As Boolean
            Return Me.IsNull(Me.tableMisura.FSIndicatoreColumn)
        End Function
        Public Function IsTipoArmonicaNull() As Boolean
            Return Me.IsNull(Me.tableMisura.TipoArmonicaColumn)
        End Function
        Public Function IsFaseArmonicaNull() As Boolean
            Return Me.IsNull(Me.tableMisura.FaseArmonicaColumn)
        End Function
        Public Function IsIdMisuraMinNull() As Boolean
            Return Me.IsNull(Me.tableMisura.IdMisuraMinColumn)
        End Function
        Public Function IsIdMisuraMaxNull() As Boolean
            Return Me.IsNull(Me.tableMisura.IdMisuraMaxColumn)
        End Function
        Public Function IsIdMisuraAvgNull() As Boolean
            Return Me.IsNull(Me.tableMisura.IdMisuraAvgColumn)
        End Function
        Public Function IsFormatoNull() As Boolean
            Return Me.IsNull(Me.tableMisura.FormatoColumn)
        End Function
        Public Function IsIdMisuraEnumeratoreNull() As Boolean
            Return Me.IsNull(Me.tableMisura.IdMisuraEnumeratoreColumn)
        End Function
        Public Function IsPrecisioneNull() As Boolean
            Return Me.IsNull(Me.tableMisura.PrecisioneColumn)
        End Function
        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableMisura.frColumn)
        End Function
        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableMisura.plColumn)
        End Function
        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableMisura.esColumn)
        End Function
        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableMisura.ruColumn)
        End Function
        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableMisura.viColumn)
        End Function
    End Class

    Partial Public Class MisuraEnumeratoreRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMisuraEnumeratore = CType(Me.Table,MisuraEnumeratoreDataTable)
        End Sub

        Public Property IdMisuraEnumeratore() As Long
            Get
                Return CType(Me(Me.tableMisuraEnumeratore.IdMisuraEnumeratoreColumn),Long)
            End Get
            Set
                Me(Me.tableMisuraEnumeratore.IdMisuraEnumeratoreColumn) = value
            End Set
        End Property
        Public Property Valore() As Long
            Get
                Return CType(Me(Me.tableMisuraEnumeratore.ValoreColumn),Long)
            End Get
            Set
                Me(Me.tableMisuraEnumeratore.ValoreColumn) = value
            End Set
        End Property
        Public Property IdDizionario() As String
            Get
                Return CType(Me(Me.tableMisuraEnumeratore.IdDizionarioColumn),String)
            End Get
            Set
                Me(Me.tableMisuraEnumeratore.IdDizionarioColumn) = value
            End Set
        End Property
        Public Property Classe() As String
            Get
                Return CType(Me(Me.tableMisuraEnumeratore.ClasseColumn),String)
            End Get
            Set
                Me(Me.tableMisuraEnumeratore.ClasseColumn) = value
            End Set
        End Property
        Public Property it() As String
            Get
                Return CType(Me(Me.tableMisuraEnumeratore.itColumn),String)
            End Get
            Set
                Me(Me.tableMisuraEnumeratore.itColumn) = value
            End Set
        End Property
        Public Property en() As String
            Get
                Return CType(Me(Me.tableMisuraEnumeratore.enColumn),String)
            End Get
            Set
                Me(Me.tableMisuraEnumeratore.enColumn) = value
            End Set
        End Property
        Public Property fr() As String
            Get
                Try : Return CType(Me(Me.tableMisuraEnumeratore.frColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'MisuraEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisuraEnumeratore.frColumn) = value
            End Set
        End Property
        Public Property pl() As String
            Get
                Try : Return CType(Me(Me.tableMisuraEnumeratore.plColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'MisuraEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisuraEnumeratore.plColumn) = value
            End Set
        End Property
        Public Property es() As String
            Get
                Try : Return CType(Me(Me.tableMisuraEnumeratore.esColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'MisuraEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisuraEnumeratore.esColumn) = value
            End Set
        End Property
        Public Property ru() As String
            Get
                Try : Return CType(Me(Me.tableMisuraEnumeratore.ruColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'MisuraEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisuraEnumeratore.ruColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class ParametroRow

        Public Function IsIdParametroEnumeratoreNull() As Boolean
            Return Me.IsNull(Me.tableParametro.IdParametroEnumeratoreColumn)
        End Function
        Public Function IsScalaNull() As Boolean
            Return Me.IsNull(Me.tableParametro.ScalaColumn)
        End Function
        Public Function IsValoreMaxNull() As Boolean
            Return Me.IsNull(Me.tableParametro.ValoreMaxColumn)
        End Function
        Public Function IsIndirizzoNull() As Boolean
            Return Me.IsNull(Me.tableParametro.IndirizzoColumn)
        End Function
        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableParametro.frColumn)
        End Function
        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableParametro.plColumn)
        End Function
        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableParametro.esColumn)
        End Function
        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableParametro.ruColumn)
        End Function
        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableParametro.viColumn)
        End Function
        Public Function IsPswNull() As Boolean
            Return Me.IsNull(Me.tableParametro.PswColumn)
        End Function
    End Class

    Partial Public Class ParametroEnumeratoreRow
        Inherits Global.System.Data.DataRow

        Private tableParametroEnumeratore As ParametroEnumeratoreDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableParametroEnumeratore = CType(Me.Table,ParametroEnumeratoreDataTable)
        End Sub

        Public Property IdParametroEnumeratore() As Long
            Get
                Return CType(Me(Me.tableParametroEnumeratore.IdParametroEnumeratoreColumn),Long)
            End Get
            Set
                Me(Me.tableParametroEnumeratore.IdParametroEnumeratoreColumn) = value
            End Set
        End Property
        Public Property Valore() As Long
            Get
                Return CType(Me(Me.tableParametroEnumeratore.ValoreColumn),Long)
            End Get
            Set
                Me(Me.tableParametroEnumeratore.ValoreColumn) = value
            End Set
        End Property
        Public Property IdDizionario() As String
            Get
                Return CType(Me(Me.tableParametroEnumeratore.IdDizionarioColumn),String)
            End Get
            Set
                Me(Me.tableParametroEnumeratore.IdDizionarioColumn) = value
            End Set
        End Property
        Public Property Classe() As String
            Get
                Return CType(Me(Me.tableParametroEnumeratore.ClasseColumn),String)
            End Get
            Set
                Me(Me.tableParametroEnumeratore.ClasseColumn) = value
            End Set
        End Property
        Public Property it() As String
            Get
                Return CType(Me(Me.tableParametroEnumeratore.itColumn),String)
            End Get
            Set
                Me(Me.tableParametroEnumeratore.itColumn) = value
            End Set
        End Property
        Public Property en() As String
            Get
                Return CType(Me(Me.tableParametroEnumeratore.enColumn),String)
            End Get
            Set
                Me(Me.tableParametroEnumeratore.enColumn) = value
            End Set
        End Property
        Public Property fr() As String
            Get
                Try : Return CType(Me(Me.tableParametroEnumeratore.frColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'ParametroEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametroEnumeratore.frColumn) = value
            End Set
        End Property
        Public Property pl() As String
            Get
                Try : Return CType(Me(Me.tableParametroEnumeratore.plColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'ParametroEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametroEnumeratore.plColumn) = value
            End Set
        End Property
        Public Property es() As String
            Get
                Try : Return CType(Me(Me.tableParametroEnumeratore.esColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'ParametroEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametroEnumeratore.esColumn) = value
            End Set
        End Property
        Public Property ru() As String
            Get
                Try : Return CType(Me(Me.tableParametroEnumeratore.ruColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'ParametroEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametroEnumeratore.ruColumn) = value
            End Set
        End Property
        Public Property vi() As String
            Get
                Try : Return CType(Me(Me.tableParametroEnumeratore.viColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'ParametroEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametroEnumeratore.viColumn) = value
            End Set
        End Property
        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableParametroEnumeratore.frColumn)
        End Function
        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableParametroEnumeratore.plColumn)
        End Function
        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableParametroEnumeratore.esColumn)
        End Function
        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableParametroEnumeratore.ruColumn)
        End Function
        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableParametroEnumeratore.viColumn)
        End Function
    End Class

    Partial Public Class ImpostazioniRow
        Inherits Global.System.Data.DataRow

        Private tableImpostazioni As ImpostazioniDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableImpostazioni = CType(Me.Table,ImpostazioniDataTable)
        End Sub

        Public Property IdImpostazione() As Long
            Get
                Return CType(Me(Me.tableImpostazioni.IdImpostazioneColumn),Long)
            End Get
            Set
                Me(Me.tableImpostazioni.IdImpostazioneColumn) = value
            End Set
        End Property
        Public Property Descrizione() As String
            Get
                Return CType(Me(Me.tableImpostazioni.DescrizioneColumn),String)
            End Get
            Set
                Me(Me.tableImpostazioni.DescrizioneColumn) = value
            End Set
        End Property
        Public Property ValoreInt() As Long
            Get
                Try : Return CType(Me(Me.tableImpostazioni.ValoreIntColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ValoreInt' nella tabella 'Impostazioni' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableImpostazioni.ValoreIntColumn) = value
            End Set
        End Property
        Public Property ValoreString() As String
            Get
                Try : Return CType(Me(Me.tableImpostazioni.ValoreStringColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ValoreString' nella tabella 'Impostazioni' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableImpostazioni.ValoreStringColumn) = value
            End Set
        End Property
        Public Function IsValoreIntNull() As Boolean
            Return Me.IsNull(Me.tableImpostazioni.ValoreIntColumn)
        End Function
        Public Function IsValoreStringNull() As Boolean
            Return Me.IsNull(Me.tableImpostazioni.ValoreStringColumn)
        End Function
    End Class

    Partial Public Class DispositivoFileProgettiRow
        Inherits Global.System.Data.DataRow

        Private tableDispositivoFileProgetti As DispositivoFileProgettiDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDispositivoFileProgetti = CType(Me.Table,DispositivoFileProgettiDataTable)
        End Sub

        Public Property IdDispositivo() As Long
            Get
                Return CType(Me(Me.tableDispositivoFileProgetti.IdDispositivoColumn),Long)
            End Get
            Set
                Me(Me.tableDispositivoFileProgetti.IdDispositivoColumn) = value
            End Set
        End Property
        Public Property IdItemProgetto() As Long
            Get
                Return CType(Me(Me.tableDispositivoFileProgetti.IdItemProgettoColumn),Long)
            End Get
            Set
                Me(Me.tableDispositivoFileProgetti.IdItemProgettoColumn) = value
            End Set
        End Property
        Public Property NomeFile() As String
            Get
                Try : Return CType(Me(Me.tableDispositivoFileProgetti.NomeFileColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'NomeFile' nella tabella 'DispositivoFileProgetti' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivoFileProgetti.NomeFileColumn) = value
            End Set
        End Property
        Public Function IsNomeFileNull() As Boolean
            Return Me.IsNull(Me.tableDispositivoFileProgetti.NomeFileColumn)
        End Function
    End Class

    Partial Public Class PaginaIndicatoreRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePaginaIndicatore = CType(Me.Table,PaginaIndicatoreDataTable)
        End Sub

        Public Property Id() As Long
            Get
                Return CType(Me(Me.tablePaginaIndicatore.IdColumn),Long)
            End Get
            Set
                Me(Me.tablePaginaIndicatore.IdColumn) = value
            End Set
        End Property
        Public Property IdScenario() As Long
            Get
                Return CType(Me(Me.tablePaginaIndicatore.IdScenarioColumn),Long)
            End Get
            Set
                Me(Me.tablePaginaIndicatore.IdScenarioColumn) = value
            End Set
        End Property
        Public Property NomeFamiglia() As String
            Get
                Try : Return CType(Me(Me.tablePaginaIndicatore.NomeFamigliaColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'NomeFamiglia' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.NomeFamigliaColumn) = value
            End Set
        End Property
        Public Property CodiceModello() As String
            Get
                Try : Return CType(Me(Me.tablePaginaIndicatore.CodiceModelloColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceModello' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.CodiceModelloColumn) = value
            End Set
        End Property
        Public Property IdModello() As Long
            Get
                Try : Return CType(Me(Me.tablePaginaIndicatore.IdModelloColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdModello' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.IdModelloColumn) = value
            End Set
        End Property
        Public Property Trasparenza() As Double
            Get
                Try : Return CType(Me(Me.tablePaginaIndicatore.TrasparenzaColumn),Double)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Trasparenza' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.TrasparenzaColumn) = value
            End Set
        End Property
        Public Property Url() As String
            Get
                Try : Return CType(Me(Me.tablePaginaIndicatore.UrlColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Url' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.UrlColumn) = value
            End Set
        End Property
        Public Property Latitudine() As Double
            Get
                Try : Return CType(Me(Me.tablePaginaIndicatore.LatitudineColumn),Double)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Latitudine' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.LatitudineColumn) = value
            End Set
        End Property
        Public Property Longitudine() As Double
            Get
                Try : Return CType(Me(Me.tablePaginaIndicatore.LongitudineColumn),Double)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Longitudine' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.LongitudineColumn) = value
            End Set
        End Property
        Public Property Zoom() As Long
            Get
                Try : Return CType(Me(Me.tablePaginaIndicatore.ZoomColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Zoom' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.ZoomColumn) = value
            End Set
        End Property
        Public Property IsDelta() As Long
            Get
                Try : Return CType(Me(Me.tablePaginaIndicatore.IsDeltaColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IsDelta' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.IsDeltaColumn) = value
            End Set
        End Property
        Public Property IdFont() As Long
            Get
                Try : Return CType(Me(Me.tablePaginaIndicatore.IdFontColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdFont' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.IdFontColumn) = value
            End Set
        End Property
        Public Property GraficoUM() As Long
            Get
                Try : Return CType(Me(Me.tablePaginaIndicatore.GraficoUMColumn),Long)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'GraficoUM' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.GraficoUMColumn) = value
            End Set
        End Property
        Public Property Passo() As Double
            Get
                Try : Return CType(Me(Me.tablePaginaIndicatore.PassoColumn),Double)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Passo' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.PassoColumn) = value
            End Set
        End Property
        Public Function IsNomeFamigliaNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.NomeFamigliaColumn)
        End Function
        Public Function IsCodiceModelloNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.CodiceModelloColumn)
        End Function
        Public Function IsIdModelloNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.IdModelloColumn)
        End Function
        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.frColumn)
        End Function
        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.plColumn)
        End Function
        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.esColumn)
        End Function
        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.ruColumn)
        End Function
        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.viColumn)
        End Function
        Public Function IsIdMisuraNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.IdMisuraColumn)
        End Function
        Public Function IsIdDispositivoNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.IdDispositivoColumn)
        End Function
        Public Function IsXNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.XColumn)
        End Function
        Public Function IsYNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.YColumn)
        End Function
        Public Function IsMostraUDMNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.MostraUDMColumn)
        End Function
        Public Function IsMostraDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.MostraDescrizioneColumn)
        End Function
        Public Function IsMostraHiLowNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.MostraHiLowColumn)
        End Function
        Public Function IsCustomDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.CustomDescrizioneColumn)
        End Function
        Public Function IsCustomMaxNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.CustomMaxColumn)
        End Function
        Public Function IsCustomMinNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.CustomMinColumn)
        End Function
        Public Function IsComandoNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.ComandoColumn)
        End Function
        Public Function IsParametroNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.ParametroColumn)
        End Function
        Public Function IsCustomUMNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.CustomUMColumn)
        End Function
        Public Function IsColoreBackgroundNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.ColoreBackgroundColumn)
        End Function
        Public Function IsUrlImmagineNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.UrlImmagineColumn)
        End Function
        Public Function IsLarghezzaNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.LarghezzaColumn)
        End Function
        Public Function IsAltezzaNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.AltezzaColumn)
        End Function
        Public Function IsColoreForegroundNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.ColoreForegroundColumn)
        End Function
        Public Function IsDimensioneFontNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.DimensioneFontColumn)
        End Function
        Public Function IsSpessoreBordoNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.SpessoreBordoColumn)
        End Function
        Public Function IsCustomValoreNominaleNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.CustomValoreNominaleColumn)
        End Function
        Public Function IsIdLogNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.IdLogColumn)
        End Function
        Public Function IsIdCampoCalcolatoNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.IdCampoCalcolatoColumn)
        End Function
        Public Function IsIdGraficoNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.IdGraficoColumn)
        End Function
        Public Function IsGraficoIntervalloNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.GraficoIntervalloColumn)
        End Function
        Public Function IsTipoArmonicheNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.TipoArmonicheColumn)
        End Function
        Public Function IsUrlNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.UrlColumn)
        End Function
        Public Function IsLatitudineNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.LatitudineColumn)
        End Function
        Public Function IsLongitudineNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.LongitudineColumn)
        End Function
        Public Function IsZoomNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.ZoomColumn)
        End Function
        Public Function IsIdFontNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.IdFontColumn)
        End Function
        Public Function IsGraficoUMNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.GraficoUMColumn)
        End Function
        Public Function IsPassoNull() As Boolean
            Return Me.IsNull(Me.tablePaginaIndicatore.PassoColumn)
        End Function
    End Class

    Partial Public Class EnumeratoreImmagineRow
        Inherits Global.System.Data.DataRow

        Private tableEnumeratoreImmagine As EnumeratoreImmagineDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEnumeratoreImmagine = CType(Me.Table,EnumeratoreImmagineDataTable)
        End Sub

        Public Property IdIndicatore() As Long
            Get
                Return CType(Me(Me.tableEnumeratoreImmagine.IdIndicatoreColumn),Long)
            End Get
            Set
                Me(Me.tableEnumeratoreImmagine.IdIndicatoreColumn) = value
            End Set
        End Property
        Public Property Value() As Long
            Get
                Return CType(Me(Me.tableEnumeratoreImmagine.ValueColumn),Long)
            End Get
            Set
                Me(Me.tableEnumeratoreImmagine.ValueColumn) = value
            End Set
        End Property
        Public Property ImageUrl() As String
            Get
                Return CType(Me(Me.tableEnumeratoreImmagine.ImageUrlColumn),String)
            End Get
            Set
                Me(Me.tableEnumeratoreImmagine.ImageUrlColumn) = value
            End Set
        End Property
        Public Property DescrizioneCustom() As String
            Get
                Try : Return CType(Me(Me.tableEnumeratoreImmagine.DescrizioneCustomColumn),String)
                Catch e As Global.System.InvalidCastException : Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'DescrizioneCustom' nella tabella 'EnumeratoreImmagine' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnumeratoreImmagine.DescrizioneCustomColumn) = value
            End Set
        End Property
        Public Function IsDescrizioneCustomNull() As Boolean
            Return Me.IsNull(Me.tableEnumeratoreImmagine.DescrizioneCustomColumn)
        End Function
    End Class

End Class
