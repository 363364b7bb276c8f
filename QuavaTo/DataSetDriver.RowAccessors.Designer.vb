Option Strict Off
Option Explicit On

Partial Public Class DataSetDriver

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class DRVEXPR_ModelloRow
        Inherits Global.System.Data.DataRow

        Private tableDRVEXPR_Modello As DRVEXPR_ModelloDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_Modello = CType(Me.Table,DRVEXPR_ModelloDataTable)
        End Sub

        Public Property IdModello() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Modello.IdModelloColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.IdModelloColumn) = value
            End Set
        End Property

        Public Property CodiceModello() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Modello.CodiceModelloColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.CodiceModelloColumn) = value
            End Set
        End Property

        Public Property RevisioneDa() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Modello.RevisioneDaColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.RevisioneDaColumn) = value
            End Set
        End Property

        Public Property RevisioneA() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Modello.RevisioneAColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.RevisioneAColumn) = value
            End Set
        End Property

        Public Property IdFamiglia() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Modello.IdFamigliaColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.IdFamigliaColumn) = value
            End Set
        End Property

        Public Property NomeFamiglia() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Modello.NomeFamigliaColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.NomeFamigliaColumn) = value
            End Set
        End Property

        Public Property IdDizionario() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Modello.IdDizionarioColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.IdDizionarioColumn) = value
            End Set
        End Property

        Public Property PuntatoreEventi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.PuntatoreEventiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'PuntatoreEventi' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.PuntatoreEventiColumn) = value
            End Set
        End Property

        Public Property ContatoriEventi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.ContatoriEventiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ContatoriEventi' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.ContatoriEventiColumn) = value
            End Set
        End Property

        Public Property ComandoReboot() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.ComandoRebootColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ComandoReboot' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.ComandoRebootColumn) = value
            End Set
        End Property

        Public Property ValoreReboot() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.ValoreRebootColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ValoreReboot' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.ValoreRebootColumn) = value
            End Set
        End Property

        Public Property DownloadEventi() As Short
            Get
                Return CType(Me(Me.tableDRVEXPR_Modello.DownloadEventiColumn),Short)
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.DownloadEventiColumn) = value
            End Set
        End Property

        Public Property IndirizzoModbusParametro() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.IndirizzoModbusParametroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IndirizzoModbusParametro' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.IndirizzoModbusParametroColumn) = value
            End Set
        End Property

        Public Property Codice() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.CodiceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Codice' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.CodiceColumn) = value
            End Set
        End Property

        Public Property FunzioneLettura() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.FunzioneLetturaColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'FunzioneLettura' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.FunzioneLetturaColumn) = value
            End Set
        End Property

        Public Property EventiMax() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.EventiMaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'EventiMax' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.EventiMaxColumn) = value
            End Set
        End Property

        Public Property EventiLength() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.EventiLengthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'EventiLength' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.EventiLengthColumn) = value
            End Set
        End Property

        Public Property IRPort() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.IRPortColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IRPort' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.IRPortColumn) = value
            End Set
        End Property

        Public Property IdComandoResetEventi() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.IdComandoResetEventiColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdComandoResetEventi' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.IdComandoResetEventiColumn) = value
            End Set
        End Property

        Public Property IndirizzoAbilitazioneAreaMemoriaModem() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.IndirizzoAbilitazioneAreaMemoriaModemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IndirizzoAbilitazioneAreaMemoriaModem' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.IndirizzoAbilitazioneAreaMemoriaModemColumn) = value
            End Set
        End Property

        Public Property ValoreAbilitazioneAreaMemoriaModem() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.ValoreAbilitazioneAreaMemoriaModemColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ValoreAbilitazioneAreaMemoriaModem' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.ValoreAbilitazioneAreaMemoriaModemColumn) = value
            End Set
        End Property

        Public Property IndirizzoSelezioneAreaMemoriaModem() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.IndirizzoSelezioneAreaMemoriaModemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IndirizzoSelezioneAreaMemoriaModem' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.IndirizzoSelezioneAreaMemoriaModemColumn) = value
            End Set
        End Property

        Public Property ValoreSelezioneAreaMemoriaModem() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.ValoreSelezioneAreaMemoriaModemColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ValoreSelezioneAreaMemoriaModem' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.ValoreSelezioneAreaMemoriaModemColumn) = value
            End Set
        End Property

        Public Property FwUpdateParametri() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.FwUpdateParametriColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'FwUpdateParametri' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.FwUpdateParametriColumn) = value
            End Set
        End Property

        Public Property IdTabellaConfigurazione() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.IdTabellaConfigurazioneColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdTabellaConfigurazione' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.IdTabellaConfigurazioneColumn) = value
            End Set
        End Property

        Public Property it() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Modello.itColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.itColumn) = value
            End Set
        End Property

        Public Property en() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Modello.enColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.enColumn) = value
            End Set
        End Property

        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.frColumn) = value
            End Set
        End Property

        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.plColumn) = value
            End Set
        End Property

        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.esColumn) = value
            End Set
        End Property

        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.ruColumn) = value
            End Set
        End Property

        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.viColumn) = value
            End Set
        End Property

        Public Property IndirizzoMemoriaConfigurazione() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.IndirizzoMemoriaConfigurazioneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IndirizzoMemoriaConfigurazione' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.IndirizzoMemoriaConfigurazioneColumn) = value
            End Set
        End Property

        Public Property PswEn() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.PswEnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'PswEn' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.PswEnColumn) = value
            End Set
        End Property

        Public Property PswUser() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.PswUserColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'PswUser' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.PswUserColumn) = value
            End Set
        End Property

        Public Property PswAdv() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.PswAdvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'PswAdv' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.PswAdvColumn) = value
            End Set
        End Property

        Public Property CCPosPayload() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.CCPosPayloadColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CCPosPayload' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.CCPosPayloadColumn) = value
            End Set
        End Property

        Public Property FCPosPayload() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.FCPosPayloadColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'FCPosPayload' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.FCPosPayloadColumn) = value
            End Set
        End Property

        Public Property CustomerCode() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.CustomerCodeColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CustomerCode' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.CustomerCodeColumn) = value
            End Set
        End Property

        Public Property CodiceFamiglia() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.CodiceFamigliaColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceFamiglia' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.CodiceFamigliaColumn) = value
            End Set
        End Property

        Public Property IdModelloMisuraParAuth() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Modello.IdModelloMisuraParAuthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdModelloMisuraParAuth' nella tabella 'DRVEXPR_Modello' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Modello.IdModelloMisuraParAuthColumn) = value
            End Set
        End Property

        Public Function IsPuntatoreEventiNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.PuntatoreEventiColumn)
        End Function

        Public Sub SetPuntatoreEventiNull()
            Me(Me.tableDRVEXPR_Modello.PuntatoreEventiColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsContatoriEventiNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.ContatoriEventiColumn)
        End Function

        Public Sub SetContatoriEventiNull()
            Me(Me.tableDRVEXPR_Modello.ContatoriEventiColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsComandoRebootNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.ComandoRebootColumn)
        End Function

        Public Sub SetComandoRebootNull()
            Me(Me.tableDRVEXPR_Modello.ComandoRebootColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsValoreRebootNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.ValoreRebootColumn)
        End Function

        Public Sub SetValoreRebootNull()
            Me(Me.tableDRVEXPR_Modello.ValoreRebootColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIndirizzoModbusParametroNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.IndirizzoModbusParametroColumn)
        End Function

        Public Sub SetIndirizzoModbusParametroNull()
            Me(Me.tableDRVEXPR_Modello.IndirizzoModbusParametroColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodiceNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.CodiceColumn)
        End Function

        Public Sub SetCodiceNull()
            Me(Me.tableDRVEXPR_Modello.CodiceColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFunzioneLetturaNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.FunzioneLetturaColumn)
        End Function

        Public Sub SetFunzioneLetturaNull()
            Me(Me.tableDRVEXPR_Modello.FunzioneLetturaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEventiMaxNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.EventiMaxColumn)
        End Function

        Public Sub SetEventiMaxNull()
            Me(Me.tableDRVEXPR_Modello.EventiMaxColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsEventiLengthNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.EventiLengthColumn)
        End Function

        Public Sub SetEventiLengthNull()
            Me(Me.tableDRVEXPR_Modello.EventiLengthColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIRPortNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.IRPortColumn)
        End Function

        Public Sub SetIRPortNull()
            Me(Me.tableDRVEXPR_Modello.IRPortColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdComandoResetEventiNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.IdComandoResetEventiColumn)
        End Function

        Public Sub SetIdComandoResetEventiNull()
            Me(Me.tableDRVEXPR_Modello.IdComandoResetEventiColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIndirizzoAbilitazioneAreaMemoriaModemNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.IndirizzoAbilitazioneAreaMemoriaModemColumn)
        End Function

        Public Sub SetIndirizzoAbilitazioneAreaMemoriaModemNull()
            Me(Me.tableDRVEXPR_Modello.IndirizzoAbilitazioneAreaMemoriaModemColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsValoreAbilitazioneAreaMemoriaModemNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.ValoreAbilitazioneAreaMemoriaModemColumn)
        End Function

        Public Sub SetValoreAbilitazioneAreaMemoriaModemNull()
            Me(Me.tableDRVEXPR_Modello.ValoreAbilitazioneAreaMemoriaModemColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIndirizzoSelezioneAreaMemoriaModemNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.IndirizzoSelezioneAreaMemoriaModemColumn)
        End Function

        Public Sub SetIndirizzoSelezioneAreaMemoriaModemNull()
            Me(Me.tableDRVEXPR_Modello.IndirizzoSelezioneAreaMemoriaModemColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsValoreSelezioneAreaMemoriaModemNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.ValoreSelezioneAreaMemoriaModemColumn)
        End Function

        Public Sub SetValoreSelezioneAreaMemoriaModemNull()
            Me(Me.tableDRVEXPR_Modello.ValoreSelezioneAreaMemoriaModemColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFwUpdateParametriNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.FwUpdateParametriColumn)
        End Function

        Public Sub SetFwUpdateParametriNull()
            Me(Me.tableDRVEXPR_Modello.FwUpdateParametriColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdTabellaConfigurazioneNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.IdTabellaConfigurazioneColumn)
        End Function

        Public Sub SetIdTabellaConfigurazioneNull()
            Me(Me.tableDRVEXPR_Modello.IdTabellaConfigurazioneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.frColumn)
        End Function

        Public Sub SetfrNull()
            Me(Me.tableDRVEXPR_Modello.frColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.plColumn)
        End Function

        Public Sub SetplNull()
            Me(Me.tableDRVEXPR_Modello.plColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.esColumn)
        End Function

        Public Sub SetesNull()
            Me(Me.tableDRVEXPR_Modello.esColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.ruColumn)
        End Function

        Public Sub SetruNull()
            Me(Me.tableDRVEXPR_Modello.ruColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.viColumn)
        End Function

        Public Sub SetviNull()
            Me(Me.tableDRVEXPR_Modello.viColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIndirizzoMemoriaConfigurazioneNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.IndirizzoMemoriaConfigurazioneColumn)
        End Function

        Public Sub SetIndirizzoMemoriaConfigurazioneNull()
            Me(Me.tableDRVEXPR_Modello.IndirizzoMemoriaConfigurazioneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPswEnNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.PswEnColumn)
        End Function

        Public Sub SetPswEnNull()
            Me(Me.tableDRVEXPR_Modello.PswEnColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPswUserNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.PswUserColumn)
        End Function

        Public Sub SetPswUserNull()
            Me(Me.tableDRVEXPR_Modello.PswUserColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPswAdvNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.PswAdvColumn)
        End Function

        Public Sub SetPswAdvNull()
            Me(Me.tableDRVEXPR_Modello.PswAdvColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCCPosPayloadNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.CCPosPayloadColumn)
        End Function

        Public Sub SetCCPosPayloadNull()
            Me(Me.tableDRVEXPR_Modello.CCPosPayloadColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFCPosPayloadNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.FCPosPayloadColumn)
        End Function

        Public Sub SetFCPosPayloadNull()
            Me(Me.tableDRVEXPR_Modello.FCPosPayloadColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustomerCodeNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.CustomerCodeColumn)
        End Function

        Public Sub SetCustomerCodeNull()
            Me(Me.tableDRVEXPR_Modello.CustomerCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodiceFamigliaNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.CodiceFamigliaColumn)
        End Function

        Public Sub SetCodiceFamigliaNull()
            Me(Me.tableDRVEXPR_Modello.CodiceFamigliaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdModelloMisuraParAuthNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Modello.IdModelloMisuraParAuthColumn)
        End Function

        Public Sub SetIdModelloMisuraParAuthNull()
            Me(Me.tableDRVEXPR_Modello.IdModelloMisuraParAuthColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class DRVEXPR_ComandoRow
        Inherits Global.System.Data.DataRow

        Private tableDRVEXPR_Comando As DRVEXPR_ComandoDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_Comando = CType(Me.Table,DRVEXPR_ComandoDataTable)
        End Sub

        Public Property IdModelloComando() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Comando.IdModelloComandoColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.IdModelloComandoColumn) = value
            End Set
        End Property

        Public Property IdFamiglia() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Comando.IdFamigliaColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdFamiglia' nella tabella 'DRVEXPR_Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.IdFamigliaColumn) = value
            End Set
        End Property

        Public Property CodiceModello() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Comando.CodiceModelloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceModello' nella tabella 'DRVEXPR_Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.CodiceModelloColumn) = value
            End Set
        End Property

        Public Property IdModello() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Comando.IdModelloColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdModello' nella tabella 'DRVEXPR_Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.IdModelloColumn) = value
            End Set
        End Property

        Public Property IdComando() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Comando.IdComandoColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.IdComandoColumn) = value
            End Set
        End Property

        Public Property IdIndirizzoComando() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Comando.IdIndirizzoComandoColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.IdIndirizzoComandoColumn) = value
            End Set
        End Property

        Public Property IndirizzoModbus() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Comando.IndirizzoModbusColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.IndirizzoModbusColumn) = value
            End Set
        End Property

        Public Property Valore() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Comando.ValoreColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.ValoreColumn) = value
            End Set
        End Property

        Public Property IdDizionario() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Comando.IdDizionarioColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.IdDizionarioColumn) = value
            End Set
        End Property

        Public Property Classe() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Comando.ClasseColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.ClasseColumn) = value
            End Set
        End Property

        Public Property it() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Comando.itColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.itColumn) = value
            End Set
        End Property

        Public Property en() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Comando.enColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.enColumn) = value
            End Set
        End Property

        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Comando.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'DRVEXPR_Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.frColumn) = value
            End Set
        End Property

        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Comando.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'DRVEXPR_Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.plColumn) = value
            End Set
        End Property

        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Comando.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'DRVEXPR_Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.esColumn) = value
            End Set
        End Property

        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Comando.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'DRVEXPR_Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.ruColumn) = value
            End Set
        End Property

        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Comando.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'DRVEXPR_Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.viColumn) = value
            End Set
        End Property

        Public Property Psw() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Comando.PswColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Psw' nella tabella 'DRVEXPR_Comando' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Comando.PswColumn) = value
            End Set
        End Property

        Public Function IsIdFamigliaNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Comando.IdFamigliaColumn)
        End Function

        Public Sub SetIdFamigliaNull()
            Me(Me.tableDRVEXPR_Comando.IdFamigliaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodiceModelloNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Comando.CodiceModelloColumn)
        End Function

        Public Sub SetCodiceModelloNull()
            Me(Me.tableDRVEXPR_Comando.CodiceModelloColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdModelloNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Comando.IdModelloColumn)
        End Function

        Public Sub SetIdModelloNull()
            Me(Me.tableDRVEXPR_Comando.IdModelloColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Comando.frColumn)
        End Function

        Public Sub SetfrNull()
            Me(Me.tableDRVEXPR_Comando.frColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Comando.plColumn)
        End Function

        Public Sub SetplNull()
            Me(Me.tableDRVEXPR_Comando.plColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Comando.esColumn)
        End Function

        Public Sub SetesNull()
            Me(Me.tableDRVEXPR_Comando.esColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Comando.ruColumn)
        End Function

        Public Sub SetruNull()
            Me(Me.tableDRVEXPR_Comando.ruColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Comando.viColumn)
        End Function

        Public Sub SetviNull()
            Me(Me.tableDRVEXPR_Comando.viColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPswNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Comando.PswColumn)
        End Function

        Public Sub SetPswNull()
            Me(Me.tableDRVEXPR_Comando.PswColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class DRVEXPR_Dizionario2Row
        Inherits Global.System.Data.DataRow

        Private tableDRVEXPR_Dizionario2 As DRVEXPR_Dizionario2DataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_Dizionario2 = CType(Me.Table,DRVEXPR_Dizionario2DataTable)
        End Sub

        Public Property IdDizionario() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Dizionario2.IdDizionarioColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Dizionario2.IdDizionarioColumn) = value
            End Set
        End Property

        Public Property Classe() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Dizionario2.ClasseColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Dizionario2.ClasseColumn) = value
            End Set
        End Property

        Public Property it() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Dizionario2.itColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Dizionario2.itColumn) = value
            End Set
        End Property

        Public Property en() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Dizionario2.enColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Dizionario2.enColumn) = value
            End Set
        End Property

        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Dizionario2.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'DRVEXPR_Dizionario2' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Dizionario2.frColumn) = value
            End Set
        End Property

        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Dizionario2.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'DRVEXPR_Dizionario2' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Dizionario2.plColumn) = value
            End Set
        End Property

        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Dizionario2.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'DRVEXPR_Dizionario2' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Dizionario2.esColumn) = value
            End Set
        End Property

        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Dizionario2.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'DRVEXPR_Dizionario2' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Dizionario2.ruColumn) = value
            End Set
        End Property

        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Dizionario2.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'DRVEXPR_Dizionario2' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Dizionario2.viColumn) = value
            End Set
        End Property

        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Dizionario2.frColumn)
        End Function

        Public Sub SetfrNull()
            Me(Me.tableDRVEXPR_Dizionario2.frColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Dizionario2.plColumn)
        End Function

        Public Sub SetplNull()
            Me(Me.tableDRVEXPR_Dizionario2.plColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Dizionario2.esColumn)
        End Function

        Public Sub SetesNull()
            Me(Me.tableDRVEXPR_Dizionario2.esColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Dizionario2.ruColumn)
        End Function

        Public Sub SetruNull()
            Me(Me.tableDRVEXPR_Dizionario2.ruColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Dizionario2.viColumn)
        End Function

        Public Sub SetviNull()
            Me(Me.tableDRVEXPR_Dizionario2.viColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class DRVEXPR_ElencoRow
        Inherits Global.System.Data.DataRow

        Private tableDRVEXPR_Elenco As DRVEXPR_ElencoDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_Elenco = CType(Me.Table,DRVEXPR_ElencoDataTable)
        End Sub

        Public Property IdElenco() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Elenco.IdElencoColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Elenco.IdElencoColumn) = value
            End Set
        End Property

        Public Property Classe() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Elenco.ClasseColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Elenco.ClasseColumn) = value
            End Set
        End Property

        Public Property it() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Elenco.itColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Elenco.itColumn) = value
            End Set
        End Property

        Public Property en() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Elenco.enColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Elenco.enColumn) = value
            End Set
        End Property

        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Elenco.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'DRVEXPR_Elenco' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Elenco.frColumn) = value
            End Set
        End Property

        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Elenco.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'DRVEXPR_Elenco' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Elenco.plColumn) = value
            End Set
        End Property

        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Elenco.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'DRVEXPR_Elenco' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Elenco.esColumn) = value
            End Set
        End Property

        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Elenco.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'DRVEXPR_Elenco' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Elenco.ruColumn) = value
            End Set
        End Property

        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Elenco.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'DRVEXPR_Elenco' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Elenco.viColumn) = value
            End Set
        End Property

        Public Property Posizione() As Short
            Get
                Return CType(Me(Me.tableDRVEXPR_Elenco.PosizioneColumn),Short)
            End Get
            Set
                Me(Me.tableDRVEXPR_Elenco.PosizioneColumn) = value
            End Set
        End Property

        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Elenco.frColumn)
        End Function

        Public Sub SetfrNull()
            Me(Me.tableDRVEXPR_Elenco.frColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Elenco.plColumn)
        End Function

        Public Sub SetplNull()
            Me(Me.tableDRVEXPR_Elenco.plColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Elenco.esColumn)
        End Function

        Public Sub SetesNull()
            Me(Me.tableDRVEXPR_Elenco.esColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Elenco.ruColumn)
        End Function

        Public Sub SetruNull()
            Me(Me.tableDRVEXPR_Elenco.ruColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Elenco.viColumn)
        End Function

        Public Sub SetviNull()
            Me(Me.tableDRVEXPR_Elenco.viColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class DRVEXPR_MenuMisuraRow
        Inherits Global.System.Data.DataRow

        Private tableDRVEXPR_MenuMisura As DRVEXPR_MenuMisuraDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_MenuMisura = CType(Me.Table,DRVEXPR_MenuMisuraDataTable)
        End Sub

        Public Property IdMenuMisura() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuMisura.IdMenuMisuraColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMenuMisura' nella tabella 'DRVEXPR_MenuMisura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuMisura.IdMenuMisuraColumn) = value
            End Set
        End Property

        Public Property it() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_MenuMisura.itColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuMisura.itColumn) = value
            End Set
        End Property

        Public Property en() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_MenuMisura.enColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuMisura.enColumn) = value
            End Set
        End Property

        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuMisura.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'DRVEXPR_MenuMisura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuMisura.frColumn) = value
            End Set
        End Property

        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuMisura.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'DRVEXPR_MenuMisura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuMisura.plColumn) = value
            End Set
        End Property

        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuMisura.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'DRVEXPR_MenuMisura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuMisura.esColumn) = value
            End Set
        End Property

        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuMisura.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'DRVEXPR_MenuMisura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuMisura.ruColumn) = value
            End Set
        End Property

        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuMisura.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'DRVEXPR_MenuMisura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuMisura.viColumn) = value
            End Set
        End Property

        Public Property Psw() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuMisura.PswColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Psw' nella tabella 'DRVEXPR_MenuMisura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuMisura.PswColumn) = value
            End Set
        End Property

        Public Function IsIdMenuMisuraNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuMisura.IdMenuMisuraColumn)
        End Function

        Public Sub SetIdMenuMisuraNull()
            Me(Me.tableDRVEXPR_MenuMisura.IdMenuMisuraColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuMisura.frColumn)
        End Function

        Public Sub SetfrNull()
            Me(Me.tableDRVEXPR_MenuMisura.frColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuMisura.plColumn)
        End Function

        Public Sub SetplNull()
            Me(Me.tableDRVEXPR_MenuMisura.plColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuMisura.esColumn)
        End Function

        Public Sub SetesNull()
            Me(Me.tableDRVEXPR_MenuMisura.esColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuMisura.ruColumn)
        End Function

        Public Sub SetruNull()
            Me(Me.tableDRVEXPR_MenuMisura.ruColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuMisura.viColumn)
        End Function

        Public Sub SetviNull()
            Me(Me.tableDRVEXPR_MenuMisura.viColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPswNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuMisura.PswColumn)
        End Function

        Public Sub SetPswNull()
            Me(Me.tableDRVEXPR_MenuMisura.PswColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class DRVEXPR_MenuParametroRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_MenuParametro = CType(Me.Table,DRVEXPR_MenuParametroDataTable)
        End Sub

        Public Property IdFamiglia() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametro.IdFamigliaColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdFamiglia' nella tabella 'DRVEXPR_MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametro.IdFamigliaColumn) = value
            End Set
        End Property

        Public Property CodiceModello() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametro.CodiceModelloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceModello' nella tabella 'DRVEXPR_MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametro.CodiceModelloColumn) = value
            End Set
        End Property

        Public Property IdModello() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametro.IdModelloColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdModello' nella tabella 'DRVEXPR_MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametro.IdModelloColumn) = value
            End Set
        End Property

        Public Property Codice() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametro.CodiceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Codice' nella tabella 'DRVEXPR_MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametro.CodiceColumn) = value
            End Set
        End Property

        Public Property it() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_MenuParametro.itColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametro.itColumn) = value
            End Set
        End Property

        Public Property en() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_MenuParametro.enColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametro.enColumn) = value
            End Set
        End Property
    End Class

    Partial Public Class DRVEXPR_MisuraRow

        Public Property Mask() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.MaskColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Mask' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.MaskColumn) = value
            End Set
        End Property

        Public Property IdDizionario() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.IdDizionarioColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IdDizionarioColumn) = value
            End Set
        End Property

        Public Property Classe() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.ClasseColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.ClasseColumn) = value
            End Set
        End Property

        Public Property it() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.itColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.itColumn) = value
            End Set
        End Property

        Public Property en() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.enColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.enColumn) = value
            End Set
        End Property

        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.frColumn) = value
            End Set
        End Property

        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.plColumn) = value
            End Set
        End Property

        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.esColumn) = value
            End Set
        End Property

        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.ruColumn) = value
            End Set
        End Property

        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.viColumn) = value
            End Set
        End Property

        Public Property IDDizionarioBreve() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.IDDizionarioBreveColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IDDizionarioBreveColumn) = value
            End Set
        End Property

        Public Property ClasseBreve() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.ClasseBreveColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.ClasseBreveColumn) = value
            End Set
        End Property

        Public Property itBreve() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.itBreveColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.itBreveColumn) = value
            End Set
        End Property

        Public Property enBreve() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.enBreveColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.enBreveColumn) = value
            End Set
        End Property

        Public Property frBreve() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.frBreveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'frBreve' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.frBreveColumn) = value
            End Set
        End Property

        Public Property plBreve() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.plBreveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'plBreve' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.plBreveColumn) = value
            End Set
        End Property

        Public Property esBreve() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.esBreveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'esBreve' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.esBreveColumn) = value
            End Set
        End Property

        Public Property ruBreve() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.ruBreveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ruBreve' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.ruBreveColumn) = value
            End Set
        End Property

        Public Property viBreve() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.viBreveColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'viBreve' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.viBreveColumn) = value
            End Set
        End Property

        Public Function IsIdFamigliaNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.IdFamigliaColumn)
        End Function

        Public Sub SetIdFamigliaNull()
            Me(Me.tableDRVEXPR_Misura.IdFamigliaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodiceModelloNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.CodiceModelloColumn)
        End Function

        Public Sub SetCodiceModelloNull()
            Me(Me.tableDRVEXPR_Misura.CodiceModelloColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdModelloNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.IdModelloColumn)
        End Function

        Public Sub SetIdModelloNull()
            Me(Me.tableDRVEXPR_Misura.IdModelloColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdMenuMisuraNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.IdMenuMisuraColumn)
        End Function

        Public Sub SetIdMenuMisuraNull()
            Me(Me.tableDRVEXPR_Misura.IdMenuMisuraColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIndicatoreDefaultNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.IndicatoreDefaultColumn)
        End Function

        Public Sub SetIndicatoreDefaultNull()
            Me(Me.tableDRVEXPR_Misura.IndicatoreDefaultColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTipoNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.TipoColumn)
        End Function

        Public Sub SetTipoNull()
            Me(Me.tableDRVEXPR_Misura.TipoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIndicatoriNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.IndicatoriColumn)
        End Function

        Public Sub SetIndicatoriNull()
            Me(Me.tableDRVEXPR_Misura.IndicatoriColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFSIndicatoreNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.FSIndicatoreColumn)
        End Function

        Public Sub SetFSIndicatoreNull()
            Me(Me.tableDRVEXPR_Misura.FSIndicatoreColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTipoArmonicaNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.TipoArmonicaColumn)
        End Function

        Public Sub SetTipoArmonicaNull()
            Me(Me.tableDRVEXPR_Misura.TipoArmonicaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFaseArmonicaNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.FaseArmonicaColumn)
        End Function

        Public Sub SetFaseArmonicaNull()
            Me(Me.tableDRVEXPR_Misura.FaseArmonicaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdMisuraMinNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.IdMisuraMinColumn)
        End Function

        Public Sub SetIdMisuraMinNull()
            Me(Me.tableDRVEXPR_Misura.IdMisuraMinColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdMisuraMaxNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.IdMisuraMaxColumn)
        End Function

        Public Sub SetIdMisuraMaxNull()
            Me(Me.tableDRVEXPR_Misura.IdMisuraMaxColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdMisuraAvgNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.IdMisuraAvgColumn)
        End Function

        Public Sub SetIdMisuraAvgNull()
            Me(Me.tableDRVEXPR_Misura.IdMisuraAvgColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdMisuraEnumeratoreNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.IdMisuraEnumeratoreColumn)
        End Function

        Public Sub SetIdMisuraEnumeratoreNull()
            Me(Me.tableDRVEXPR_Misura.IdMisuraEnumeratoreColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPrecisioneNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.PrecisioneColumn)
        End Function

        Public Sub SetPrecisioneNull()
            Me(Me.tableDRVEXPR_Misura.PrecisioneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMaskNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.MaskColumn)
        End Function

        Public Sub SetMaskNull()
            Me(Me.tableDRVEXPR_Misura.MaskColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.frColumn)
        End Function

        Public Sub SetfrNull()
            Me(Me.tableDRVEXPR_Misura.frColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.plColumn)
        End Function

        Public Sub SetplNull()
            Me(Me.tableDRVEXPR_Misura.plColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.esColumn)
        End Function

        Public Sub SetesNull()
            Me(Me.tableDRVEXPR_Misura.esColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.ruColumn)
        End Function

        Public Sub SetruNull()
            Me(Me.tableDRVEXPR_Misura.ruColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.viColumn)
        End Function

        Public Sub SetviNull()
            Me(Me.tableDRVEXPR_Misura.viColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsfrBreveNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.frBreveColumn)
        End Function

        Public Sub SetfrBreveNull()
            Me(Me.tableDRVEXPR_Misura.frBreveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsplBreveNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.plBreveColumn)
        End Function

        Public Sub SetplBreveNull()
            Me(Me.tableDRVEXPR_Misura.plBreveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsesBreveNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.esBreveColumn)
        End Function

        Public Sub SetesBreveNull()
            Me(Me.tableDRVEXPR_Misura.esBreveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsruBreveNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.ruBreveColumn)
        End Function

        Public Sub SetruBreveNull()
            Me(Me.tableDRVEXPR_Misura.ruBreveColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsviBreveNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Misura.viBreveColumn)
        End Function
    End Class

    Partial Public Class DRVEXPR_ParametroRow

        Public Property IdDizionario() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Parametro.IdDizionarioColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.IdDizionarioColumn) = value
            End Set
        End Property

        Public Property Classe() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Parametro.ClasseColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.ClasseColumn) = value
            End Set
        End Property

        Public Property it() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Parametro.itColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.itColumn) = value
            End Set
        End Property

        Public Property en() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Parametro.enColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.enColumn) = value
            End Set
        End Property

        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'DRVEXPR_Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.frColumn) = value
            End Set
        End Property

        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'DRVEXPR_Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.plColumn) = value
            End Set
        End Property

        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'DRVEXPR_Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.esColumn) = value
            End Set
        End Property

        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'DRVEXPR_Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.ruColumn) = value
            End Set
        End Property

        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'DRVEXPR_Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.viColumn) = value
            End Set
        End Property

        Public Property Psw() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.PswColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Psw' nella tabella 'DRVEXPR_Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.PswColumn) = value
            End Set
        End Property

        Public Function IsIdFamigliaNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.IdFamigliaColumn)
        End Function

        Public Sub SetIdFamigliaNull()
            Me(Me.tableDRVEXPR_Parametro.IdFamigliaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodiceModelloNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.CodiceModelloColumn)
        End Function

        Public Sub SetCodiceModelloNull()
            Me(Me.tableDRVEXPR_Parametro.CodiceModelloColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdModelloNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.IdModelloColumn)
        End Function

        Public Sub SetIdModelloNull()
            Me(Me.tableDRVEXPR_Parametro.IdModelloColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdMenuParametroNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.IdMenuParametroColumn)
        End Function

        Public Sub SetIdMenuParametroNull()
            Me(Me.tableDRVEXPR_Parametro.IdMenuParametroColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdMenuParametroCkbNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.IdMenuParametroCkbColumn)
        End Function

        Public Sub SetIdMenuParametroCkbNull()
            Me(Me.tableDRVEXPR_Parametro.IdMenuParametroCkbColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUMNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.UMColumn)
        End Function

        Public Sub SetUMNull()
            Me(Me.tableDRVEXPR_Parametro.UMColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdParametroEnumeratoreNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.IdParametroEnumeratoreColumn)
        End Function

        Public Sub SetIdParametroEnumeratoreNull()
            Me(Me.tableDRVEXPR_Parametro.IdParametroEnumeratoreColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsScalaNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.ScalaColumn)
        End Function

        Public Sub SetScalaNull()
            Me(Me.tableDRVEXPR_Parametro.ScalaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsValoreMaxNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.ValoreMaxColumn)
        End Function

        Public Sub SetValoreMaxNull()
            Me(Me.tableDRVEXPR_Parametro.ValoreMaxColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIndirizzoNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.IndirizzoColumn)
        End Function

        Public Sub SetIndirizzoNull()
            Me(Me.tableDRVEXPR_Parametro.IndirizzoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFunzioneScritturaNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.FunzioneScritturaColumn)
        End Function

        Public Sub SetFunzioneScritturaNull()
            Me(Me.tableDRVEXPR_Parametro.FunzioneScritturaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMaskNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.MaskColumn)
        End Function

        Public Sub SetMaskNull()
            Me(Me.tableDRVEXPR_Parametro.MaskColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.frColumn)
        End Function

        Public Sub SetfrNull()
            Me(Me.tableDRVEXPR_Parametro.frColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.plColumn)
        End Function

        Public Sub SetplNull()
            Me(Me.tableDRVEXPR_Parametro.plColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.esColumn)
        End Function

        Public Sub SetesNull()
            Me(Me.tableDRVEXPR_Parametro.esColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.ruColumn)
        End Function

        Public Sub SetruNull()
            Me(Me.tableDRVEXPR_Parametro.ruColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.viColumn)
        End Function

        Public Sub SetviNull()
            Me(Me.tableDRVEXPR_Parametro.viColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPswNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_Parametro.PswColumn)
        End Function

        Public Sub SetPswNull()
            Me(Me.tableDRVEXPR_Parametro.PswColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class DRVEXPR_ParametroEnumeratoreRow
        Inherits Global.System.Data.DataRow

        Private tableDRVEXPR_ParametroEnumeratore As DRVEXPR_ParametroEnumeratoreDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_ParametroEnumeratore = CType(Me.Table,DRVEXPR_ParametroEnumeratoreDataTable)
        End Sub

        Public Property IdParametroEnumeratore() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_ParametroEnumeratore.IdParametroEnumeratoreColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_ParametroEnumeratore.IdParametroEnumeratoreColumn) = value
            End Set
        End Property

        Public Property Valore() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_ParametroEnumeratore.ValoreColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_ParametroEnumeratore.ValoreColumn) = value
            End Set
        End Property

        Public Property IdDizionario() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_ParametroEnumeratore.IdDizionarioColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_ParametroEnumeratore.IdDizionarioColumn) = value
            End Set
        End Property

        Public Property Classe() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_ParametroEnumeratore.ClasseColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_ParametroEnumeratore.ClasseColumn) = value
            End Set
        End Property

        Public Property it() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_ParametroEnumeratore.itColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_ParametroEnumeratore.itColumn) = value
            End Set
        End Property

        Public Property en() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_ParametroEnumeratore.enColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_ParametroEnumeratore.enColumn) = value
            End Set
        End Property

        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_ParametroEnumeratore.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'DRVEXPR_ParametroEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_ParametroEnumeratore.frColumn) = value
            End Set
        End Property

        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_ParametroEnumeratore.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'DRVEXPR_ParametroEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_ParametroEnumeratore.plColumn) = value
            End Set
        End Property

        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_ParametroEnumeratore.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'DRVEXPR_ParametroEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_ParametroEnumeratore.esColumn) = value
            End Set
        End Property

        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_ParametroEnumeratore.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'DRVEXPR_ParametroEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_ParametroEnumeratore.ruColumn) = value
            End Set
        End Property

        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_ParametroEnumeratore.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'DRVEXPR_ParametroEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_ParametroEnumeratore.viColumn) = value
            End Set
        End Property

        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_ParametroEnumeratore.frColumn)
        End Function

        Public Sub SetfrNull()
            Me(Me.tableDRVEXPR_ParametroEnumeratore.frColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_ParametroEnumeratore.plColumn)
        End Function

        Public Sub SetplNull()
            Me(Me.tableDRVEXPR_ParametroEnumeratore.plColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_ParametroEnumeratore.esColumn)
        End Function

        Public Sub SetesNull()
            Me(Me.tableDRVEXPR_ParametroEnumeratore.esColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_ParametroEnumeratore.ruColumn)
        End Function

        Public Sub SetruNull()
            Me(Me.tableDRVEXPR_ParametroEnumeratore.ruColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_ParametroEnumeratore.viColumn)
        End Function

        Public Sub SetviNull()
            Me(Me.tableDRVEXPR_ParametroEnumeratore.viColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class DRVEXPR_PaginaIndicatoreRow

        Public Property SpessoreBordo() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.SpessoreBordoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'SpessoreBordo' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.SpessoreBordoColumn) = value
            End Set
        End Property

        Public Property CustomValoreNominale() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.CustomValoreNominaleColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CustomValoreNominale' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.CustomValoreNominaleColumn) = value
            End Set
        End Property

        Public Property _Z_order() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore._Z_orderColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore._Z_orderColumn) = value
            End Set
        End Property

        Public Property IdLog() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.IdLogColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdLog' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.IdLogColumn) = value
            End Set
        End Property

        Public Property IdCampoCalcolato() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.IdCampoCalcolatoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdCampoCalcolato' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.IdCampoCalcolatoColumn) = value
            End Set
        End Property

        Public Property IdGrafico() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.IdGraficoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdGrafico' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.IdGraficoColumn) = value
            End Set
        End Property

        Public Property GraficoIntervallo() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.GraficoIntervalloColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'GraficoIntervallo' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.GraficoIntervalloColumn) = value
            End Set
        End Property

        Public Property TipoArmoniche() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.TipoArmonicheColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'TipoArmoniche' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.TipoArmonicheColumn) = value
            End Set
        End Property

        Public Property Dimensione() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.DimensioneColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.DimensioneColumn) = value
            End Set
        End Property

        Public Property Trasparenza() As Double
            Get
                Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.TrasparenzaColumn),Double)
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.TrasparenzaColumn) = value
            End Set
        End Property

        Public Property Url() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.UrlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Url' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.UrlColumn) = value
            End Set
        End Property

        Public Property Latitudine() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.LatitudineColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Latitudine' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.LatitudineColumn) = value
            End Set
        End Property

        Public Property Longitudine() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.LongitudineColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Longitudine' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.LongitudineColumn) = value
            End Set
        End Property

        Public Property Zoom() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.ZoomColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Zoom' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.ZoomColumn) = value
            End Set
        End Property

        Public Property IsDelta() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.IsDeltaColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.IsDeltaColumn) = value
            End Set
        End Property

        Public Property IdFont() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.IdFontColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdFont' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.IdFontColumn) = value
            End Set
        End Property

        Public Property GraficoUM() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.GraficoUMColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'GraficoUM' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.GraficoUMColumn) = value
            End Set
        End Property

        Public Property Passo() As Double
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.PassoColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Passo' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.PassoColumn) = value
            End Set
        End Property

        Public Function IsNomeFamigliaNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.NomeFamigliaColumn)
        End Function

        Public Sub SetNomeFamigliaNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.NomeFamigliaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCodiceModelloNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.CodiceModelloColumn)
        End Function

        Public Sub SetCodiceModelloNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.CodiceModelloColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdModelloNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.IdModelloColumn)
        End Function

        Public Sub SetIdModelloNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.IdModelloColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.frColumn)
        End Function

        Public Sub SetfrNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.frColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.plColumn)
        End Function

        Public Sub SetplNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.plColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.esColumn)
        End Function

        Public Sub SetesNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.esColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.ruColumn)
        End Function

        Public Sub SetruNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.ruColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.viColumn)
        End Function

        Public Sub SetviNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.viColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdMisuraNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.IdMisuraColumn)
        End Function

        Public Sub SetIdMisuraNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.IdMisuraColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdDispositivoNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.IdDispositivoColumn)
        End Function

        Public Sub SetIdDispositivoNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.IdDispositivoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsXNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.XColumn)
        End Function

        Public Sub SetXNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.XColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsYNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.YColumn)
        End Function

        Public Sub SetYNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.YColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMostraUDMNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.MostraUDMColumn)
        End Function

        Public Sub SetMostraUDMNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.MostraUDMColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMostraDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.MostraDescrizioneColumn)
        End Function

        Public Sub SetMostraDescrizioneNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.MostraDescrizioneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMostraHiLowNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.MostraHiLowColumn)
        End Function

        Public Sub SetMostraHiLowNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.MostraHiLowColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustomDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.CustomDescrizioneColumn)
        End Function

        Public Sub SetCustomDescrizioneNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.CustomDescrizioneColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustomMaxNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.CustomMaxColumn)
        End Function

        Public Sub SetCustomMaxNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.CustomMaxColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustomMinNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.CustomMinColumn)
        End Function

        Public Sub SetCustomMinNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.CustomMinColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsComandoNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.ComandoColumn)
        End Function

        Public Sub SetComandoNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.ComandoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsParametroNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.ParametroColumn)
        End Function

        Public Sub SetParametroNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.ParametroColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustomUMNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.CustomUMColumn)
        End Function

        Public Sub SetCustomUMNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.CustomUMColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsColoreBackgroundNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.ColoreBackgroundColumn)
        End Function

        Public Sub SetColoreBackgroundNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.ColoreBackgroundColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUrlImmagineNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.UrlImmagineColumn)
        End Function

        Public Sub SetUrlImmagineNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.UrlImmagineColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsLarghezzaNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.LarghezzaColumn)
        End Function

        Public Sub SetLarghezzaNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.LarghezzaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsAltezzaNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.AltezzaColumn)
        End Function

        Public Sub SetAltezzaNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.AltezzaColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsColoreForegroundNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.ColoreForegroundColumn)
        End Function

        Public Sub SetColoreForegroundNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.ColoreForegroundColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsDimensioneFontNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.DimensioneFontColumn)
        End Function

        Public Sub SetDimensioneFontNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.DimensioneFontColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSpessoreBordoNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.SpessoreBordoColumn)
        End Function

        Public Sub SetSpessoreBordoNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.SpessoreBordoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustomValoreNominaleNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.CustomValoreNominaleColumn)
        End Function

        Public Sub SetCustomValoreNominaleNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.CustomValoreNominaleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdLogNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.IdLogColumn)
        End Function

        Public Sub SetIdLogNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.IdLogColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdCampoCalcolatoNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.IdCampoCalcolatoColumn)
        End Function

        Public Sub SetIdCampoCalcolatoNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.IdCampoCalcolatoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdGraficoNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.IdGraficoColumn)
        End Function

        Public Sub SetIdGraficoNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.IdGraficoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsGraficoIntervalloNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.GraficoIntervalloColumn)
        End Function

        Public Sub SetGraficoIntervalloNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.GraficoIntervalloColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsTipoArmonicheNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.TipoArmonicheColumn)
        End Function

        Public Sub SetTipoArmonicheNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.TipoArmonicheColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsUrlNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.UrlColumn)
        End Function

        Public Sub SetUrlNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.UrlColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsLatitudineNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.LatitudineColumn)
        End Function

        Public Sub SetLatitudineNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.LatitudineColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsLongitudineNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.LongitudineColumn)
        End Function

        Public Sub SetLongitudineNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.LongitudineColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsZoomNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.ZoomColumn)
        End Function

        Public Sub SetZoomNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.ZoomColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsIdFontNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.IdFontColumn)
        End Function

        Public Sub SetIdFontNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.IdFontColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsGraficoUMNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.GraficoUMColumn)
        End Function

        Public Sub SetGraficoUMNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.GraficoUMColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPassoNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_PaginaIndicatore.PassoColumn)
        End Function

        Public Sub SetPassoNull()
            Me(Me.tableDRVEXPR_PaginaIndicatore.PassoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class DRVEXPR_EnumeratoreImmagineRow
        Inherits Global.System.Data.DataRow

        Private tableDRVEXPR_EnumeratoreImmagine As DRVEXPR_EnumeratoreImmagineDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_EnumeratoreImmagine = CType(Me.Table,DRVEXPR_EnumeratoreImmagineDataTable)
        End Sub

        Public Property IdIndicatore() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_EnumeratoreImmagine.IdIndicatoreColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_EnumeratoreImmagine.IdIndicatoreColumn) = value
            End Set
        End Property

        Public Property Value() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_EnumeratoreImmagine.ValueColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_EnumeratoreImmagine.ValueColumn) = value
            End Set
        End Property

        Public Property ImageUrl() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_EnumeratoreImmagine.ImageUrlColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_EnumeratoreImmagine.ImageUrlColumn) = value
            End Set
        End Property

        Public Property DescrizioneCustom() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_EnumeratoreImmagine.DescrizioneCustomColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'DescrizioneCustom' nella tabella 'DRVEXPR_EnumeratoreImmagine' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_EnumeratoreImmagine.DescrizioneCustomColumn) = value
            End Set
        End Property

        Public Function IsDescrizioneCustomNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_EnumeratoreImmagine.DescrizioneCustomColumn)
        End Function

        Public Sub SetDescrizioneCustomNull()
            Me(Me.tableDRVEXPR_EnumeratoreImmagine.DescrizioneCustomColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

End Class
