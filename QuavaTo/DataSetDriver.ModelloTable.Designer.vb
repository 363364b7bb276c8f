Option Strict Off
Option Explicit On

Partial Public Class DataSetDriver
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DRVEXPR_ModelloDataTable
        Inherits Global.System.Data.TypedTableBase(Of DRVEXPR_ModelloRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PswEnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPswEn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PswUserColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPswUser
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PswAdvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPswAdv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CCPosPayloadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCCPosPayload
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FCPosPayloadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFCPosPayload
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CustomerCodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerCode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CodiceFamigliaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodiceFamiglia
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IdModelloMisuraParAuthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdModelloMisuraParAuth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DRVEXPR_ModelloRow
            Get
                Return CType(Me.Rows(index),DRVEXPR_ModelloRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DRVEXPR_ModelloRowChanging As DRVEXPR_ModelloRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DRVEXPR_ModelloRowChanged As DRVEXPR_ModelloRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DRVEXPR_ModelloRowDeleting As DRVEXPR_ModelloRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DRVEXPR_ModelloRowDeleted As DRVEXPR_ModelloRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddDRVEXPR_ModelloRow(ByVal row As DRVEXPR_ModelloRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddDRVEXPR_ModelloRow( _
                    ByVal IdModello As Long,  _
                    ByVal CodiceModello As String,  _
                    ByVal RevisioneDa As Long,  _
                    ByVal RevisioneA As Long,  _
                    ByVal IdFamiglia As Long,  _
                    ByVal NomeFamiglia As String,  _
                    ByVal IdDizionario As String,  _
                    ByVal PuntatoreEventi As String,  _
                    ByVal ContatoriEventi As String,  _
                    ByVal ComandoReboot As String,  _
                    ByVal ValoreReboot As Long,  _
                    ByVal DownloadEventi As Short,  _
                    ByVal IndirizzoModbusParametro As String,  _
                    ByVal Codice As String,  _
                    ByVal FunzioneLettura As Short,  _
                    ByVal EventiMax As String,  _
                    ByVal EventiLength As String,  _
                    ByVal IRPort As Short,  _
                    ByVal IdComandoResetEventi As Long,  _
                    ByVal IndirizzoAbilitazioneAreaMemoriaModem As String,  _
                    ByVal ValoreAbilitazioneAreaMemoriaModem As Long,  _
                    ByVal IndirizzoSelezioneAreaMemoriaModem As String,  _
                    ByVal ValoreSelezioneAreaMemoriaModem As Long,  _
                    ByVal FwUpdateParametri As String,  _
                    ByVal IdTabellaConfigurazione As Long,  _
                    ByVal it As String,  _
                    ByVal en As String,  _
                    ByVal fr As String,  _
                    ByVal pl As String,  _
                    ByVal es As String,  _
                    ByVal ru As String,  _
                    ByVal vi As String,  _
                    ByVal IndirizzoMemoriaConfigurazione As String,  _
                    ByVal PswEn As String,  _
                    ByVal PswUser As String,  _
                    ByVal PswAdv As String,  _
                    ByVal CCPosPayload As Long,  _
                    ByVal FCPosPayload As Long,  _
                    ByVal CustomerCode As Long,  _
                    ByVal CodiceFamiglia As Long,  _
                    ByVal IdModelloMisuraParAuth As String) As DRVEXPR_ModelloRow
            Dim rowDRVEXPR_ModelloRow As DRVEXPR_ModelloRow = CType(Me.NewRow,DRVEXPR_ModelloRow)
            Dim columnValuesArray() As Object = New Object() {IdModello, CodiceModello, RevisioneDa, RevisioneA, IdFamiglia, NomeFamiglia, IdDizionario, PuntatoreEventi, ContatoriEventi, ComandoReboot, ValoreReboot, DownloadEventi, IndirizzoModbusParametro, Codice, FunzioneLettura, EventiMax, EventiLength, IRPort, IdComandoResetEventi, IndirizzoAbilitazioneAreaMemoriaModem, ValoreAbilitazioneAreaMemoriaModem, IndirizzoSelezioneAreaMemoriaModem, ValoreSelezioneAreaMemoriaModem, FwUpdateParametri, IdTabellaConfigurazione, it, en, fr, pl, es, ru, vi, IndirizzoMemoriaConfigurazione, PswEn, PswUser, PswAdv, CCPosPayload, FCPosPayload, CustomerCode, CodiceFamiglia, IdModelloMisuraParAuth}
            rowDRVEXPR_ModelloRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDRVEXPR_ModelloRow)
            Return rowDRVEXPR_ModelloRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DRVEXPR_ModelloDataTable = CType(MyBase.Clone,DRVEXPR_ModelloDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DRVEXPR_ModelloDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnIdModello = MyBase.Columns("IdModello")
            Me.columnCodiceModello = MyBase.Columns("CodiceModello")
            Me.columnRevisioneDa = MyBase.Columns("RevisioneDa")
            Me.columnRevisioneA = MyBase.Columns("RevisioneA")
            Me.columnIdFamiglia = MyBase.Columns("IdFamiglia")
            Me.columnNomeFamiglia = MyBase.Columns("NomeFamiglia")
            Me.columnIdDizionario = MyBase.Columns("IdDizionario")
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
            Me.columnFwUpdateParametri = MyBase.Columns("FwUpdateParametri")
            Me.columnIdTabellaConfigurazione = MyBase.Columns("IdTabellaConfigurazione")
            Me.columnit = MyBase.Columns("it")
            Me.columnen = MyBase.Columns("en")
            Me.columnfr = MyBase.Columns("fr")
            Me.columnpl = MyBase.Columns("pl")
            Me.columnes = MyBase.Columns("es")
            Me.columnru = MyBase.Columns("ru")
            Me.columnvi = MyBase.Columns("vi")
            Me.columnIndirizzoMemoriaConfigurazione = MyBase.Columns("IndirizzoMemoriaConfigurazione")
            Me.columnPswEn = MyBase.Columns("PswEn")
            Me.columnPswUser = MyBase.Columns("PswUser")
            Me.columnPswAdv = MyBase.Columns("PswAdv")
            Me.columnCCPosPayload = MyBase.Columns("CCPosPayload")
            Me.columnFCPosPayload = MyBase.Columns("FCPosPayload")
            Me.columnCustomerCode = MyBase.Columns("CustomerCode")
            Me.columnCodiceFamiglia = MyBase.Columns("CodiceFamiglia")
            Me.columnIdModelloMisuraParAuth = MyBase.Columns("IdModelloMisuraParAuth")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnIdModello = New Global.System.Data.DataColumn("IdModello", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdModello)
            Me.columnCodiceModello = New Global.System.Data.DataColumn("CodiceModello", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceModello)
            Me.columnRevisioneDa = New Global.System.Data.DataColumn("RevisioneDa", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRevisioneDa)
            Me.columnRevisioneA = New Global.System.Data.DataColumn("RevisioneA", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRevisioneA)
            Me.columnIdFamiglia = New Global.System.Data.DataColumn("IdFamiglia", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdFamiglia)
            Me.columnNomeFamiglia = New Global.System.Data.DataColumn("NomeFamiglia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNomeFamiglia)
            Me.columnIdDizionario = New Global.System.Data.DataColumn("IdDizionario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdDizionario)
            Me.columnPuntatoreEventi = New Global.System.Data.DataColumn("PuntatoreEventi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPuntatoreEventi)
            Me.columnContatoriEventi = New Global.System.Data.DataColumn("ContatoriEventi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContatoriEventi)
            Me.columnComandoReboot = New Global.System.Data.DataColumn("ComandoReboot", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComandoReboot)
            Me.columnValoreReboot = New Global.System.Data.DataColumn("ValoreReboot", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValoreReboot)
            Me.columnDownloadEventi = New Global.System.Data.DataColumn("DownloadEventi", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDownloadEventi)
            Me.columnIndirizzoModbusParametro = New Global.System.Data.DataColumn("IndirizzoModbusParametro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndirizzoModbusParametro)
            Me.columnCodice = New Global.System.Data.DataColumn("Codice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodice)
            Me.columnFunzioneLettura = New Global.System.Data.DataColumn("FunzioneLettura", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunzioneLettura)
            Me.columnEventiMax = New Global.System.Data.DataColumn("EventiMax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventiMax)
            Me.columnEventiLength = New Global.System.Data.DataColumn("EventiLength", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventiLength)
            Me.columnIRPort = New Global.System.Data.DataColumn("IRPort", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIRPort)
            Me.columnIdComandoResetEventi = New Global.System.Data.DataColumn("IdComandoResetEventi", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdComandoResetEventi)
            Me.columnIndirizzoAbilitazioneAreaMemoriaModem = New Global.System.Data.DataColumn("IndirizzoAbilitazioneAreaMemoriaModem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndirizzoAbilitazioneAreaMemoriaModem)
            Me.columnValoreAbilitazioneAreaMemoriaModem = New Global.System.Data.DataColumn("ValoreAbilitazioneAreaMemoriaModem", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValoreAbilitazioneAreaMemoriaModem)
            Me.columnIndirizzoSelezioneAreaMemoriaModem = New Global.System.Data.DataColumn("IndirizzoSelezioneAreaMemoriaModem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndirizzoSelezioneAreaMemoriaModem)
            Me.columnValoreSelezioneAreaMemoriaModem = New Global.System.Data.DataColumn("ValoreSelezioneAreaMemoriaModem", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValoreSelezioneAreaMemoriaModem)
            Me.columnFwUpdateParametri = New Global.System.Data.DataColumn("FwUpdateParametri", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFwUpdateParametri)
            Me.columnIdTabellaConfigurazione = New Global.System.Data.DataColumn("IdTabellaConfigurazione", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdTabellaConfigurazione)
            Me.columnit = New Global.System.Data.DataColumn("it", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnit)
            Me.columnen = New Global.System.Data.DataColumn("en", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnen)
            Me.columnfr = New Global.System.Data.DataColumn("fr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfr)
            Me.columnpl = New Global.System.Data.DataColumn("pl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpl)
            Me.columnes = New Global.System.Data.DataColumn("es", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnes)
            Me.columnru = New Global.System.Data.DataColumn("ru", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnru)
            Me.columnvi = New Global.System.Data.DataColumn("vi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvi)
            Me.columnIndirizzoMemoriaConfigurazione = New Global.System.Data.DataColumn("IndirizzoMemoriaConfigurazione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndirizzoMemoriaConfigurazione)
            Me.columnPswEn = New Global.System.Data.DataColumn("PswEn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPswEn)
            Me.columnPswUser = New Global.System.Data.DataColumn("PswUser", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPswUser)
            Me.columnPswAdv = New Global.System.Data.DataColumn("PswAdv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPswAdv)
            Me.columnCCPosPayload = New Global.System.Data.DataColumn("CCPosPayload", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCCPosPayload)
            Me.columnFCPosPayload = New Global.System.Data.DataColumn("FCPosPayload", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFCPosPayload)
            Me.columnCustomerCode = New Global.System.Data.DataColumn("CustomerCode", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerCode)
            Me.columnCodiceFamiglia = New Global.System.Data.DataColumn("CodiceFamiglia", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceFamiglia)
            Me.columnIdModelloMisuraParAuth = New Global.System.Data.DataColumn("IdModelloMisuraParAuth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdModelloMisuraParAuth)
            Me.columnIdModello.AllowDBNull = false
            Me.columnCodiceModello.AllowDBNull = false
            Me.columnCodiceModello.MaxLength = 50
            Me.columnRevisioneDa.AllowDBNull = false
            Me.columnRevisioneA.AllowDBNull = false
            Me.columnIdFamiglia.AllowDBNull = false
            Me.columnNomeFamiglia.AllowDBNull = false
            Me.columnIdDizionario.AllowDBNull = false
            Me.columnIdDizionario.MaxLength = 256
            Me.columnPuntatoreEventi.MaxLength = 20
            Me.columnContatoriEventi.MaxLength = 20
            Me.columnComandoReboot.MaxLength = 20
            Me.columnDownloadEventi.AllowDBNull = false
            Me.columnIndirizzoModbusParametro.MaxLength = 20
            Me.columnCodice.MaxLength = 20
            Me.columnEventiMax.MaxLength = 20
            Me.columnEventiLength.MaxLength = 20
            Me.columnIndirizzoAbilitazioneAreaMemoriaModem.MaxLength = 20
            Me.columnIndirizzoSelezioneAreaMemoriaModem.MaxLength = 20
            Me.columnFwUpdateParametri.MaxLength = 256
            Me.columnit.AllowDBNull = false
            Me.columnit.MaxLength = 256
            Me.columnen.AllowDBNull = false
            Me.columnen.MaxLength = 256
            Me.columnfr.MaxLength = 256
            Me.columnpl.MaxLength = 256
            Me.columnes.MaxLength = 256
            Me.columnru.MaxLength = 256
            Me.columnvi.MaxLength = 256
            Me.columnIndirizzoMemoriaConfigurazione.MaxLength = 20
            Me.columnIdModelloMisuraParAuth.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewDRVEXPR_ModelloRow() As DRVEXPR_ModelloRow
            Return CType(Me.NewRow,DRVEXPR_ModelloRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DRVEXPR_ModelloRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DRVEXPR_ModelloRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DRVEXPR_ModelloRowChangedEvent) Is Nothing) Then
                RaiseEvent DRVEXPR_ModelloRowChanged(Me, New DRVEXPR_ModelloRowChangeEvent(CType(e.Row,DRVEXPR_ModelloRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DRVEXPR_ModelloRowChangingEvent) Is Nothing) Then
                RaiseEvent DRVEXPR_ModelloRowChanging(Me, New DRVEXPR_ModelloRowChangeEvent(CType(e.Row,DRVEXPR_ModelloRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DRVEXPR_ModelloRowDeletedEvent) Is Nothing) Then
                RaiseEvent DRVEXPR_ModelloRowDeleted(Me, New DRVEXPR_ModelloRowChangeEvent(CType(e.Row,DRVEXPR_ModelloRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DRVEXPR_ModelloRowDeletingEvent) Is Nothing) Then
                RaiseEvent DRVEXPR_ModelloRowDeleting(Me, New DRVEXPR_ModelloRowChangeEvent(CType(e.Row,DRVEXPR_ModelloRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveDRVEXPR_ModelloRow(ByVal row As DRVEXPR_ModelloRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetDriver = New DataSetDriver()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "DRVEXPR_ModelloDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class
