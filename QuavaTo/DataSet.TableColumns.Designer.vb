Option Strict Off
Option Explicit On

Partial Public Class DataSet

    Partial Public Class Canale_CRUDDataTable

        Public Sub New()
            MyBase.New
            Me.TableName = "Canale_CRUD"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then Me.CaseSensitive = table.CaseSensitive
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then Me.Locale = table.Locale
            If (table.Namespace <> table.DataSet.Namespace) Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        Public ReadOnly Property IdCanaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdCanale
            End Get
        End Property
        Public ReadOnly Property StatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStato
            End Get
        End Property
        Public ReadOnly Property DescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescrizione
            End Get
        End Property
        Public ReadOnly Property PortaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPorta
            End Get
        End Property
        Public ReadOnly Property VelocitaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVelocita
            End Get
        End Property
        Public ReadOnly Property FormatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormato
            End Get
        End Property
        Public ReadOnly Property ParitaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParita
            End Get
        End Property
        Public ReadOnly Property StopBitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStopBit
            End Get
        End Property
        Public ReadOnly Property ProtocolloModbusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProtocolloModbus
            End Get
        End Property
        Public ReadOnly Property StringaInitModemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStringaInitModem
            End Get
        End Property
        Public ReadOnly Property NumeroTelefonoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumeroTelefono
            End Get
        End Property
        Public ReadOnly Property UltimoIndirizzoIpInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUltimoIndirizzoIpIn
            End Get
        End Property
        Public ReadOnly Property KeepAliveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeepAlive
            End Get
        End Property
        Public ReadOnly Property StatoDescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatoDescrizione
            End Get
        End Property
        Public ReadOnly Property IndirizzoIPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndirizzoIP
            End Get
        End Property
        Public ReadOnly Property SerialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSeriale
            End Get
        End Property
        Public ReadOnly Property VelocitaDescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVelocitaDescrizione
            End Get
        End Property
        Public ReadOnly Property FormatoDescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormatoDescrizione
            End Get
        End Property
        Public ReadOnly Property ParitaDescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParitaDescrizione
            End Get
        End Property
        Public ReadOnly Property StopBitDescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStopBitDescrizione
            End Get
        End Property
        Public ReadOnly Property ProtocolloModbusDescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProtocolloModbusDescrizione
            End Get
        End Property
        Public ReadOnly Property KeepAliveDescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKeepAliveDescrizione
            End Get
        End Property
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Public Default ReadOnly Property Item(ByVal index As Integer) As Canale_CRUDRow
            Get
                Return CType(Me.Rows(index),Canale_CRUDRow)
            End Get
        End Property
        Public Event Canale_CRUDRowChanging As Canale_CRUDRowChangeEventHandler
        Public Event Canale_CRUDRowChanged As Canale_CRUDRowChangeEventHandler
        Public Event Canale_CRUDRowDeleting As Canale_CRUDRowChangeEventHandler
        Public Event Canale_CRUDRowDeleted As Canale_CRUDRowChangeEventHandler

    End Class

    Partial Public Class Dispositivo_CRUDDataTable

        Private columnIdDispositivo, columnIdModello, columnIdCanale, columnStato, columnDescrizione, columnIndirizzoNodo, columnV_Max, columnV_NV, columnA_Max, columnA_NV, columnW_Max, columnW_NV, columnKVA_Max, columnKVA_NV, columnKVAR_Max, columnKVAR_NV, columnIdModelloReale, columnContatoriEventi, columnAllarme, columnNumeroEventi, columnNumeroEventiDaScaricare, columnLog, columnFormeOnda, columnDatalogIntegrato, columnNumeroRevisione, columnNumeroSeriale, columnDescrizioneModello, columnDescrizioneModelloReale, columnDescrizioneCanale, columnFunzioneLettura, columnPuntatoreEventi, columnModelloContatoriEventi, columnComandoReboot, columnValoreReboot, columnEventiLength, columnEventiMax, columnIdComandoResetEventi, columnCodice, columnCodiceModello, columnFwUpdateParametri, columnIndirizzoMemoriaConfigurazione, columnPswEn, columnPswUser, columnPswAdv, columnCCPosPayload, columnFCPosPayload, columnCustomerCode, columnCodiceFamiglia, columnIdModelloMisuraParAuth As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Dispositivo_CRUD"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then Me.CaseSensitive = table.CaseSensitive
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then Me.Locale = table.Locale
            If (table.Namespace <> table.DataSet.Namespace) Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        Public ReadOnly Property IdDispositivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdDispositivo
            End Get
        End Property
        Public ReadOnly Property IdModelloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdModello
            End Get
        End Property
        Public ReadOnly Property IdCanaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdCanale
            End Get
        End Property
        Public ReadOnly Property StatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStato
            End Get
        End Property
        Public ReadOnly Property DescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescrizione
            End Get
        End Property
        Public ReadOnly Property IndirizzoNodoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndirizzoNodo
            End Get
        End Property
        Public ReadOnly Property V_MaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnV_Max
            End Get
        End Property
        Public ReadOnly Property V_NVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnV_NV
            End Get
        End Property
        Public ReadOnly Property A_MaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnA_Max
            End Get
        End Property
        Public ReadOnly Property A_NVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnA_NV
            End Get
        End Property
        Public ReadOnly Property W_MaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnW_Max
            End Get
        End Property
        Public ReadOnly Property W_NVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnW_NV
            End Get
        End Property
        Public ReadOnly Property KVA_MaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKVA_Max
            End Get
        End Property
        Public ReadOnly Property KVA_NVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKVA_NV
            End Get
        End Property
        Public ReadOnly Property KVAR_MaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKVAR_Max
            End Get
        End Property
        Public ReadOnly Property KVAR_NVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKVAR_NV
            End Get
        End Property
        Public ReadOnly Property IdModelloRealeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdModelloReale
            End Get
        End Property
        Public ReadOnly Property ContatoriEventiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContatoriEventi
            End Get
        End Property
        Public ReadOnly Property AllarmeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAllarme
            End Get
        End Property
        Public ReadOnly Property NumeroEventiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumeroEventi
            End Get
        End Property
        Public ReadOnly Property NumeroEventiDaScaricareColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumeroEventiDaScaricare
            End Get
        End Property
        Public ReadOnly Property LogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLog
            End Get
        End Property
        Public ReadOnly Property FormeOndaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormeOnda
            End Get
        End Property
        Public ReadOnly Property DatalogIntegratoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatalogIntegrato
            End Get
        End Property
        Public ReadOnly Property NumeroRevisioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumeroRevisione
            End Get
        End Property
        Public ReadOnly Property NumeroSerialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNumeroSeriale
            End Get
        End Property
        Public ReadOnly Property DescrizioneModelloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescrizioneModello
            End Get
        End Property
        Public ReadOnly Property DescrizioneModelloRealeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescrizioneModelloReale
            End Get
        End Property
        Public ReadOnly Property DescrizioneCanaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescrizioneCanale
            End Get
        End Property
        Public ReadOnly Property FunzioneLetturaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFunzioneLettura
            End Get
        End Property
        Public ReadOnly Property PuntatoreEventiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPuntatoreEventi
            End Get
        End Property
        Public ReadOnly Property ModelloContatoriEventiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModelloContatoriEventi
            End Get
        End Property
        Public ReadOnly Property ComandoRebootColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComandoReboot
            End Get
        End Property
        Public ReadOnly Property ValoreRebootColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValoreReboot
            End Get
        End Property
        Public ReadOnly Property EventiLengthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventiLength
            End Get
        End Property
        Public ReadOnly Property EventiMaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventiMax
            End Get
        End Property
        Public ReadOnly Property IdComandoResetEventiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdComandoResetEventi
            End Get
        End Property
        Public ReadOnly Property CodiceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodice
            End Get
        End Property
        Public ReadOnly Property CodiceModelloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodiceModello
            End Get
        End Property
        Public ReadOnly Property FwUpdateParametriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFwUpdateParametri
            End Get
        End Property
        Public ReadOnly Property IndirizzoMemoriaConfigurazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndirizzoMemoriaConfigurazione
            End Get
        End Property
        Public ReadOnly Property PswEnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPswEn
            End Get
        End Property
        Public ReadOnly Property PswUserColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPswUser
            End Get
        End Property
        Public ReadOnly Property PswAdvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPswAdv
            End Get
        End Property
        Public ReadOnly Property CCPosPayloadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCCPosPayload
            End Get
        End Property
        Public ReadOnly Property FCPosPayloadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFCPosPayload
            End Get
        End Property
        Public ReadOnly Property CustomerCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerCode
            End Get
        End Property
        Public ReadOnly Property CodiceFamigliaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodiceFamiglia
            End Get
        End Property
        Public ReadOnly Property IdModelloMisuraParAuthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdModelloMisuraParAuth
            End Get
        End Property
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Public Default ReadOnly Property Item(ByVal index As Integer) As Dispositivo_CRUDRow
            Get
                Return CType(Me.Rows(index),Dispositivo_CRUDRow)
            End Get
        End Property
        Public Event Dispositivo_CRUDRowChanging As Dispositivo_CRUDRowChangeEventHandler
        Public Event Dispositivo_CRUDRowChanged As Dispositivo_CRUDRowChangeEventHandler
        Public Event Dispositivo_CRUDRowDeleting As Dispositivo_CRUDRowChangeEventHandler
        Public Event Dispositivo_CRUDRowDeleted As Dispositivo_CRUDRowChangeEventHandler

    End Class

    Partial Public Class ModelloDataTable

        Private columnIdModello, columnCodiceModello, columnRevisioneDa, columnRevisioneA, columnIdFamiglia, columnPuntatoreEventi, columnContatoriEventi, columnComandoReboot, columnValoreReboot, columnDownloadEventi, columnIndirizzoModbusParametro, columnCodice, columnFunzioneLettura, columnEventiMax, columnEventiLength, columnIRPort, columnIdComandoResetEventi, columnIndirizzoAbilitazioneAreaMemoriaModem, columnValoreAbilitazioneAreaMemoriaModem, columnIndirizzoSelezioneAreaMemoriaModem, columnValoreSelezioneAreaMemoriaModem, columnit, columnen, columnfr, columnpl, columnes, columnru, columnvi, columnFwUpdateParametri, columnIdTabellaConfigurazione, columnIndirizzoMemoriaConfigurazione, columnPswEn, columnPswUser, columnPswAdv, columnCCPosPayload, columnFCPosPayload, columnCustomerCode, columnCodiceFamiglia, columnNomeFamiglia, columnIdModelloMisuraParAuth As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Modello"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then Me.CaseSensitive = table.CaseSensitive
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then Me.Locale = table.Locale
            If (table.Namespace <> table.DataSet.Namespace) Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        Public ReadOnly Property IdModelloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdModello
            End Get
        End Property
        Public ReadOnly Property CodiceModelloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodiceModello
            End Get
        End Property
        Public ReadOnly Property RevisioneDaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevisioneDa
            End Get
        End Property
        Public ReadOnly Property RevisioneAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRevisioneA
            End Get
        End Property
        Public ReadOnly Property IdFamigliaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdFamiglia
            End Get
        End Property
        Public ReadOnly Property PuntatoreEventiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPuntatoreEventi
            End Get
        End Property
        Public ReadOnly Property ContatoriEventiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContatoriEventi
            End Get
        End Property
        Public ReadOnly Property ComandoRebootColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComandoReboot
            End Get
        End Property
        Public ReadOnly Property ValoreRebootColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValoreReboot
            End Get
        End Property
        Public ReadOnly Property DownloadEventiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDownloadEventi
            End Get
        End Property
        Public ReadOnly Property IndirizzoModbusParametroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndirizzoModbusParametro
            End Get
        End Property
        Public ReadOnly Property CodiceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodice
            End Get
        End Property
        Public ReadOnly Property FunzioneLetturaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFunzioneLettura
            End Get
        End Property
        Public ReadOnly Property EventiMaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventiMax
            End Get
        End Property
        Public ReadOnly Property EventiLengthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEventiLength
            End Get
        End Property
        Public ReadOnly Property IRPortColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIRPort
            End Get
        End Property
        Public ReadOnly Property IdComandoResetEventiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdComandoResetEventi
            End Get
        End Property
        Public ReadOnly Property IndirizzoAbilitazioneAreaMemoriaModemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndirizzoAbilitazioneAreaMemoriaModem
            End Get
        End Property
        Public ReadOnly Property ValoreAbilitazioneAreaMemoriaModemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValoreAbilitazioneAreaMemoriaModem
            End Get
        End Property
        Public ReadOnly Property IndirizzoSelezioneAreaMemoriaModemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndirizzoSelezioneAreaMemoriaModem
            End Get
        End Property
        Public ReadOnly Property ValoreSelezioneAreaMemoriaModemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValoreSelezioneAreaMemoriaModem
            End Get
        End Property
        Public ReadOnly Property itColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnit
            End Get
        End Property
        Public ReadOnly Property enColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnen
            End Get
        End Property
        Public ReadOnly Property frColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfr
            End Get
        End Property
        Public ReadOnly Property plColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpl
            End Get
        End Property
        Public ReadOnly Property esColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnes
            End Get
        End Property
        Public ReadOnly Property ruColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnru
            End Get
        End Property
        Public ReadOnly Property viColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvi
            End Get
        End Property
        Public ReadOnly Property FwUpdateParametriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFwUpdateParametri
            End Get
        End Property
        Public ReadOnly Property IdTabellaConfigurazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdTabellaConfigurazione
            End Get
        End Property
        Public ReadOnly Property IndirizzoMemoriaConfigurazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndirizzoMemoriaConfigurazione
            End Get
        End Property
        Public ReadOnly Property PswEnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPswEn
            End Get
        End Property
        Public ReadOnly Property PswUserColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPswUser
            End Get
        End Property
        Public ReadOnly Property PswAdvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPswAdv
            End Get
        End Property
        Public ReadOnly Property CCPosPayloadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCCPosPayload
            End Get
        End Property
        Public ReadOnly Property FCPosPayloadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFCPosPayload
            End Get
        End Property
        Public ReadOnly Property CustomerCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerCode
            End Get
        End Property
        Public ReadOnly Property CodiceFamigliaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodiceFamiglia
            End Get
        End Property
        Public ReadOnly Property NomeFamigliaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNomeFamiglia
            End Get
        End Property
        Public ReadOnly Property IdModelloMisuraParAuthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdModelloMisuraParAuth
            End Get
        End Property
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Public Default ReadOnly Property Item(ByVal index As Integer) As ModelloRow
            Get
                Return CType(Me.Rows(index),ModelloRow)
            End Get
        End Property
        Public Event ModelloRowChanging As ModelloRowChangeEventHandler
        Public Event ModelloRowChanged As ModelloRowChangeEventHandler
        Public Event ModelloRowDeleting As ModelloRowChangeEventHandler
        Public Event ModelloRowDeleted As ModelloRowChangeEventHandler

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ModelloDataTable = CType(MyBase.Clone,ModelloDataTable)
            cln.InitVars
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ModelloDataTable()
        End Function
        Friend Sub InitVars()
            Me.columnIdModello = MyBase.Columns("IdModello")
            Me.columnCodiceModello = MyBase.Columns("CodiceModello")
            Me.columnRevisioneDa = MyBase.Columns("RevisioneDa")
            Me.columnRevisioneA = MyBase.Columns("RevisioneA")
            Me.columnIdFamiglia = MyBase.Columns("IdFamiglia")
            Me.columnPuntatoreEventi = MyBase.Columns("PuntatoreEventi")
            Me.columnContatoriEventi = MyBase.Columns("ContatoriEventi")
            Me.columnComandoReboot = MyBase.Columns("ComandoReboot")
            Me.columnValoreReboot = MyBase.Columns("ValoreReboot")
            Me.columnDownloadEventi = MyBase.Columns("DownloadEventi")
            Me.columnIndirizzoModbusParametro = MyBase.Columns("IndirizzoModbusParametro")
            Me.columnCodice = MyBase.Columns("Codice")
            Me.columnFunzioneLettura = MyBase.Columns("FunzioneLettura")
            Me.columnEventiMax = MyBase.Columns("EventiMax")
            Me.columnEventiLength = MyBase.Columns("EventiLength")
            Me.columnIRPort = MyBase.Columns("IRPort")
            Me.columnIdComandoResetEventi = MyBase.Columns("IdComandoResetEventi")
            Me.columnIndirizzoAbilitazioneAreaMemoriaModem = MyBase.Columns("IndirizzoAbilitazioneAreaMemoriaModem")
            Me.columnValoreAbilitazioneAreaMemoriaModem = MyBase.Columns("ValoreAbilitazioneAreaMemoriaModem")
            Me.columnIndirizzoSelezioneAreaMemoriaModem = MyBase.Columns("IndirizzoSelezioneAreaMemoriaModem")
            Me.columnValoreSelezioneAreaMemoriaModem = MyBase.Columns("ValoreSelezioneAreaMemoriaModem")
            Me.columnit = MyBase.Columns("it")
            Me.columnen = MyBase.Columns("en")
            Me.columnfr = MyBase.Columns("fr")
            Me.columnpl = MyBase.Columns("pl")
            Me.columnes = MyBase.Columns("es")
            Me.columnru = MyBase.Columns("ru")
            Me.columnvi = MyBase.Columns("vi")
            Me.columnFwUpdateParametri = MyBase.Columns("FwUpdateParametri")
            Me.columnIdTabellaConfigurazione = MyBase.Columns("IdTabellaConfigurazione")
            Me.columnIndirizzoMemoriaConfigurazione = MyBase.Columns("IndirizzoMemoriaConfigurazione")
            Me.columnPswEn = MyBase.Columns("PswEn")
            Me.columnPswUser = MyBase.Columns("PswUser")
            Me.columnPswAdv = MyBase.Columns("PswAdv")
            Me.columnCCPosPayload = MyBase.Columns("CCPosPayload")
            Me.columnFCPosPayload = MyBase.Columns("FCPosPayload")
            Me.columnCustomerCode = MyBase.Columns("CustomerCode")
            Me.columnCodiceFamiglia = MyBase.Columns("CodiceFamiglia")
            Me.columnNomeFamiglia = MyBase.Columns("NomeFamiglia")
            Me.columnIdModelloMisuraParAuth = MyBase.Columns("IdModelloMisuraParAuth")
        End Sub

    End Class

    Partial Public Class ModelloMisuraOfflineDataTable

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ModelloMisuraOfflineDataTable = CType(MyBase.Clone,ModelloMisuraOfflineDataTable)
            cln.InitVars
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ModelloMisuraOfflineDataTable()
        End Function
        Friend Sub InitVars()
            Me.columnIdModello = MyBase.Columns("IdModello")
            Me.columnIdMisura = MyBase.Columns("IdMisura")
            Me.columnIndiceMisura = MyBase.Columns("IndiceMisura")
            Me.columnTipo = MyBase.Columns("Tipo")
        End Sub

        Private Sub InitClass()
            Me.columnIdModello = MyBase.Columns.Add("IdModello", GetType(Long))
            Me.columnIdMisura = MyBase.Columns.Add("IdMisura", GetType(Long))
            Me.columnIndiceMisura = MyBase.Columns.Add("IndiceMisura", GetType(Long))
            Me.columnTipo = MyBase.Columns.Add("Tipo", GetType(Short))
            Me.columnIdModello.AllowDBNull = false : Me.columnIdMisura.AllowDBNull = false : Me.columnIndiceMisura.AllowDBNull = false : Me.columnTipo.AllowDBNull = false
        End Sub

        Public Function NewModelloMisuraOfflineRow() As ModelloMisuraOfflineRow
            Return CType(Me.NewRow,ModelloMisuraOfflineRow)
        End Function
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ModelloMisuraOfflineRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ModelloMisuraOfflineRow)
        End Function
    End Class

    Partial Public Class ParametroDataTable

        Public Sub New()
            MyBase.New
            Me.TableName = "Parametro"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then Me.CaseSensitive = table.CaseSensitive
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then Me.Locale = table.Locale
            If (table.Namespace <> table.DataSet.Namespace) Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        Public ReadOnly Property IdModelloParametroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdModelloParametro
            End Get
        End Property
        Public ReadOnly Property IdFamigliaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdFamiglia
            End Get
        End Property
        Public ReadOnly Property CodiceModelloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodiceModello
            End Get
        End Property
        Public ReadOnly Property IdModelloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdModello
            End Get
        End Property
        Public ReadOnly Property IdMenuParametroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdMenuParametro
            End Get
        End Property
        Public ReadOnly Property IdMenuParametroCkbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdMenuParametroCkb
            End Get
        End Property
        Public ReadOnly Property IdParametroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdParametro
            End Get
        End Property
        Public ReadOnly Property UMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUM
            End Get
        End Property
        Public ReadOnly Property TipoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipo
            End Get
        End Property
        Public ReadOnly Property IdIndirizzoParametroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdIndirizzoParametro
            End Get
        End Property
        Public ReadOnly Property CodiceParametroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodiceParametro
            End Get
        End Property
        Public ReadOnly Property IndirizzoModbusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndirizzoModbus
            End Get
        End Property
        Public ReadOnly Property LunghezzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLunghezza
            End Get
        End Property
        Public ReadOnly Property FormatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormato
            End Get
        End Property
        Public ReadOnly Property IdParametroEnumeratoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdParametroEnumeratore
            End Get
        End Property
        Public ReadOnly Property ScalaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScala
            End Get
        End Property
        Public ReadOnly Property ValoreMinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValoreMin
            End Get
        End Property
        Public ReadOnly Property ValoreMaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValoreMax
            End Get
        End Property
        Public ReadOnly Property ValoreDefaultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValoreDefault
            End Get
        End Property
        Public ReadOnly Property LivelloAccessoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLivelloAccesso
            End Get
        End Property
        Public ReadOnly Property IndirizzoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndirizzo
            End Get
        End Property
        Public ReadOnly Property FunzioneScritturaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFunzioneScrittura
            End Get
        End Property
        Public ReadOnly Property MaskColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMask
            End Get
        End Property
        Public ReadOnly Property IdDizionarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdDizionario
            End Get
        End Property
        Public ReadOnly Property ClasseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClasse
            End Get
        End Property
        Public ReadOnly Property itColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnit
            End Get
        End Property
        Public ReadOnly Property enColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnen
            End Get
        End Property
        Public ReadOnly Property frColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfr
            End Get
        End Property
        Public ReadOnly Property plColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpl
            End Get
        End Property
        Public ReadOnly Property esColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnes
            End Get
        End Property
        Public ReadOnly Property ruColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnru
            End Get
        End Property
        Public ReadOnly Property viColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvi
            End Get
        End Property
        Public ReadOnly Property PswColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPsw
            End Get
        End Property
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Public Default ReadOnly Property Item(ByVal index As Integer) As ParametroRow
            Get
                Return CType(Me.Rows(index),ParametroRow)
            End Get
        End Property
        Public Event ParametroRowChanging As ParametroRowChangeEventHandler
        Public Event ParametroRowChanged As ParametroRowChangeEventHandler
        Public Event ParametroRowDeleting As ParametroRowChangeEventHandler

    End Class

    Partial Public Class PaginaIndicatoreDataTable

        Public ReadOnly Property IdPaginaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdPagina
            End Get
        End Property
        Public ReadOnly Property IdMisuraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdMisura
            End Get
        End Property
        Public ReadOnly Property IdDispositivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdDispositivo
            End Get
        End Property
        Public ReadOnly Property XColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnX
            End Get
        End Property
        Public ReadOnly Property YColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnY
            End Get
        End Property
        Public ReadOnly Property MostraUDMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMostraUDM
            End Get
        End Property
        Public ReadOnly Property MostraDescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMostraDescrizione
            End Get
        End Property
        Public ReadOnly Property MostraHiLowColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMostraHiLow
            End Get
        End Property
        Public ReadOnly Property CustomDescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomDescrizione
            End Get
        End Property
        Public ReadOnly Property CustomMaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomMax
            End Get
        End Property
        Public ReadOnly Property CustomMinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomMin
            End Get
        End Property
        Public ReadOnly Property ComandoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComando
            End Get
        End Property
        Public ReadOnly Property ParametroColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParametro
            End Get
        End Property
        Public ReadOnly Property CustomUMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomUM
            End Get
        End Property
        Public ReadOnly Property ColoreBackgroundColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnColoreBackground
            End Get
        End Property
        Public ReadOnly Property UrlImmagineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUrlImmagine
            End Get
        End Property
        Public ReadOnly Property LarghezzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLarghezza
            End Get
        End Property
        Public ReadOnly Property AltezzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAltezza
            End Get
        End Property
        Public ReadOnly Property ColoreForegroundColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnColoreForeground
            End Get
        End Property
        Public ReadOnly Property DimensioneFontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDimensioneFont
            End Get
        End Property
        Public ReadOnly Property SpessoreBordoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSpessoreBordo
            End Get
        End Property
        Public ReadOnly Property CustomValoreNominaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomValoreNominale
            End Get
        End Property
        Public ReadOnly Property ZorderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZorder
            End Get
        End Property
        Public ReadOnly Property IdLogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdLog
            End Get
        End Property
        Public ReadOnly Property IdCampoCalcolatoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdCampoCalcolato
            End Get
        End Property
        Public ReadOnly Property IdGraficoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdGrafico
            End Get
        End Property
        Public ReadOnly Property GraficoIntervalloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGraficoIntervallo
            End Get
        End Property
        Public ReadOnly Property TipoArmonicheColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoArmoniche
            End Get
        End Property
        Public ReadOnly Property DimensioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDimensione
            End Get
        End Property
        Public ReadOnly Property TrasparenzaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTrasparenza
            End Get
        End Property
        Public ReadOnly Property UrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUrl
            End Get
        End Property
        Public ReadOnly Property LatitudineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLatitudine
            End Get
        End Property
        Public ReadOnly Property LongitudineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLongitudine
            End Get
        End Property
        Public ReadOnly Property ZoomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZoom
            End Get
        End Property
        Public ReadOnly Property IsDeltaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsDelta
            End Get
        End Property
        Public ReadOnly Property IdFontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdFont
            End Get
        End Property
        Public ReadOnly Property GraficoUMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGraficoUM
            End Get
        End Property
        Public ReadOnly Property PassoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPasso
            End Get
        End Property
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Public Default ReadOnly Property Item(ByVal index As Integer) As PaginaIndicatoreRow
            Get
                Return CType(Me.Rows(index),PaginaIndicatoreRow)
            End Get
        End Property
        Public Event PaginaIndicatoreRowChanging As PaginaIndicatoreRowChangeEventHandler
        Public Event PaginaIndicatoreRowChanged As PaginaIndicatoreRowChangeEventHandler
        Public Event PaginaIndicatoreRowDeleting As PaginaIndicatoreRowChangeEventHandler
        Public Event PaginaIndicatoreRowDeleted As PaginaIndicatoreRowChangeEventHandler

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PaginaIndicatoreDataTable = CType(MyBase.Clone,PaginaIndicatoreDataTable)
            cln.InitVars
            Return cln
        End Function
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PaginaIndicatoreDataTable()
        End Function
        Friend Sub InitVars()
            Me.columnId = MyBase.Columns("Id")
            Me.columnIdScenario = MyBase.Columns("IdScenario")
            Me.columnNomeFamiglia = MyBase.Columns("NomeFamiglia")
            Me.columnCodiceModello = MyBase.Columns("CodiceModello")
            Me.columnIdModello = MyBase.Columns("IdModello")
            Me.columnit = MyBase.Columns("it")
            Me.columnen = MyBase.Columns("en")
            Me.columnfr = MyBase.Columns("fr")
            Me.columnpl = MyBase.Columns("pl")
            Me.columnes = MyBase.Columns("es")
            Me.columnru = MyBase.Columns("ru")
            Me.columnvi = MyBase.Columns("vi")
            Me.columnDescrizionePagina = MyBase.Columns("DescrizionePagina")
            Me.columnTipoIndicatore = MyBase.Columns("TipoIndicatore")
            Me.columnIdPagina = MyBase.Columns("IdPagina")
            Me.columnIdMisura = MyBase.Columns("IdMisura")
            Me.columnIdDispositivo = MyBase.Columns("IdDispositivo")
            Me.columnX = MyBase.Columns("X")
            Me.columnY = MyBase.Columns("Y")
            Me.columnMostraUDM = MyBase.Columns("MostraUDM")
            Me.columnMostraDescrizione = MyBase.Columns("MostraDescrizione")
            Me.columnMostraHiLow = MyBase.Columns("MostraHiLow")
            Me.columnCustomDescrizione = MyBase.Columns("CustomDescrizione")
            Me.columnCustomMax = MyBase.Columns("CustomMax")
            Me.columnCustomMin = MyBase.Columns("CustomMin")
            Me.columnComando = MyBase.Columns("Comando")
            Me.columnParametro = MyBase.Columns("Parametro")
            Me.columnCustomUM = MyBase.Columns("CustomUM")
            Me.columnColoreBackground = MyBase.Columns("ColoreBackground")
            Me.columnUrlImmagine = MyBase.Columns("UrlImmagine")
            Me.columnLarghezza = MyBase.Columns("Larghezza")
            Me.columnAltezza = MyBase.Columns("Altezza")
            Me.columnColoreForeground = MyBase.Columns("ColoreForeground")
            Me.columnDimensioneFont = MyBase.Columns("DimensioneFont")
            Me.columnSpessoreBordo = MyBase.Columns("SpessoreBordo")
            Me.columnCustomValoreNominale = MyBase.Columns("CustomValoreNominale")
            Me.columnZorder = MyBase.Columns("Zorder")
            Me.columnIdLog = MyBase.Columns("IdLog")
            Me.columnIdCampoCalcolato = MyBase.Columns("IdCampoCalcolato")
            Me.columnIdGrafico = MyBase.Columns("IdGrafico")
            Me.columnGraficoIntervallo = MyBase.Columns("GraficoIntervallo")
            Me.columnTipoArmoniche = MyBase.Columns("TipoArmoniche")
            Me.columnDimensione = MyBase.Columns("Dimensione")
            Me.columnTrasparenza = MyBase.Columns("Trasparenza")
            Me.columnUrl = MyBase.Columns("Url")
            Me.columnLatitudine = MyBase.Columns("Latitudine")
            Me.columnLongitudine = MyBase.Columns("Longitudine")
            Me.columnZoom = MyBase.Columns("Zoom")
            Me.columnIsDelta = MyBase.Columns("IsDelta")
            Me.columnIdFont = MyBase.Columns("IdFont")
            Me.columnGraficoUM = MyBase.Columns("GraficoUM")
            Me.columnPasso = MyBase.Columns("Passo")
        End Sub

    End Class

End Class
