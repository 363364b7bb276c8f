Option Strict Off
Option Explicit On

Partial Public Class DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Dispositivo_CRUDDataTable
        Inherits Global.System.Data.TypedTableBase(Of Dispositivo_CRUDRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function AddDispositivo_CRUDRow(IdDispositivo As Long, IdModello As Long, IdCanale As Long, Stato As Long, Descrizione As String, IndirizzoNodo As Long, V_Max As Long, V_NV As Long, A_Max As Long, A_NV As Long, W_Max As Long, W_NV As Long, KVA_Max As Long, KVA_NV As Long, KVAR_Max As Long, KVAR_NV As Long, IdModelloReale As Long, ContatoriEventi As Long, Allarme As Long, NumeroEventi As Long, NumeroEventiDaScaricare As Long, Log As Long, FormeOnda As Long, DatalogIntegrato As Long, NumeroRevisione As Long, NumeroSeriale As Long, DescrizioneModello As String, DescrizioneModelloReale As Object, DescrizioneCanale As String, FunzioneLettura As Short, PuntatoreEventi As String, ModelloContatoriEventi As String, ComandoReboot As String, ValoreReboot As Long, EventiLength As String, EventiMax As String, IdComandoResetEventi As Long, Codice As String, CodiceModello As String, FwUpdateParametri As String, IndirizzoMemoriaConfigurazione As String, PswEn As String, PswUser As String, PswAdv As String, CCPosPayload As Long, FCPosPayload As Long, CustomerCode As Long, CodiceFamiglia As Long, IdModelloMisuraParAuth As String) As Dispositivo_CRUDRow
            Dim rowDispositivo_CRUDRow As Dispositivo_CRUDRow = CType(Me.NewRow,Dispositivo_CRUDRow)
            Dim columnValuesArray() As Object = New Object() {IdDispositivo, IdModello, IdCanale, Stato, Descrizione, IndirizzoNodo, V_Max, V_NV, A_Max, A_NV, W_Max, W_NV, KVA_Max, KVA_NV, KVAR_Max, KVAR_NV, IdModelloReale, ContatoriEventi, Allarme, NumeroEventi, NumeroEventiDaScaricare, Log, FormeOnda, DatalogIntegrato, NumeroRevisione, NumeroSeriale, DescrizioneModello, DescrizioneModelloReale, DescrizioneCanale, FunzioneLettura, PuntatoreEventi, ModelloContatoriEventi, ComandoReboot, ValoreReboot, EventiLength, EventiMax, IdComandoResetEventi, Codice, CodiceModello, FwUpdateParametri, IndirizzoMemoriaConfigurazione, PswEn, PswUser, PswAdv, CCPosPayload, FCPosPayload, CustomerCode, CodiceFamiglia, IdModelloMisuraParAuth}
            rowDispositivo_CRUDRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDispositivo_CRUDRow)
            Return rowDispositivo_CRUDRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByIdDispositivo(IdDispositivo As Long) As Dispositivo_CRUDRow
            Return CType(Me.Rows.Find(New Object() {IdDispositivo}),Dispositivo_CRUDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Dispositivo_CRUDDataTable = CType(MyBase.Clone,Dispositivo_CRUDDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Dispositivo_CRUDDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnIdDispositivo = MyBase.Columns("IdDispositivo")
            Me.columnIdModello = MyBase.Columns("IdModello")
            Me.columnIdCanale = MyBase.Columns("IdCanale")
            Me.columnStato = MyBase.Columns("Stato")
            Me.columnDescrizione = MyBase.Columns("Descrizione")
            Me.columnIndirizzoNodo = MyBase.Columns("IndirizzoNodo")
            Me.columnV_Max = MyBase.Columns("V_Max")
            Me.columnV_NV = MyBase.Columns("V_NV")
            Me.columnA_Max = MyBase.Columns("A_Max")
            Me.columnA_NV = MyBase.Columns("A_NV")
            Me.columnW_Max = MyBase.Columns("W_Max")
            Me.columnW_NV = MyBase.Columns("W_NV")
            Me.columnKVA_Max = MyBase.Columns("KVA_Max")
            Me.columnKVA_NV = MyBase.Columns("KVA_NV")
            Me.columnKVAR_Max = MyBase.Columns("KVAR_Max")
            Me.columnKVAR_NV = MyBase.Columns("KVAR_NV")
            Me.columnIdModelloReale = MyBase.Columns("IdModelloReale")
            Me.columnContatoriEventi = MyBase.Columns("ContatoriEventi")
            Me.columnAllarme = MyBase.Columns("Allarme")
            Me.columnNumeroEventi = MyBase.Columns("NumeroEventi")
            Me.columnNumeroEventiDaScaricare = MyBase.Columns("NumeroEventiDaScaricare")
            Me.columnLog = MyBase.Columns("Log")
            Me.columnFormeOnda = MyBase.Columns("FormeOnda")
            Me.columnDatalogIntegrato = MyBase.Columns("DatalogIntegrato")
            Me.columnNumeroRevisione = MyBase.Columns("NumeroRevisione")
            Me.columnNumeroSeriale = MyBase.Columns("NumeroSeriale")
            Me.columnDescrizioneModello = MyBase.Columns("DescrizioneModello")
            Me.columnDescrizioneModelloReale = MyBase.Columns("DescrizioneModelloReale")
            Me.columnDescrizioneCanale = MyBase.Columns("DescrizioneCanale")
            Me.columnFunzioneLettura = MyBase.Columns("FunzioneLettura")
            Me.columnPuntatoreEventi = MyBase.Columns("PuntatoreEventi")
            Me.columnModelloContatoriEventi = MyBase.Columns("ModelloContatoriEventi")
            Me.columnComandoReboot = MyBase.Columns("ComandoReboot")
            Me.columnValoreReboot = MyBase.Columns("ValoreReboot")
            Me.columnEventiLength = MyBase.Columns("EventiLength")
            Me.columnEventiMax = MyBase.Columns("EventiMax")
            Me.columnIdComandoResetEventi = MyBase.Columns("IdComandoResetEventi")
            Me.columnCodice = MyBase.Columns("Codice")
            Me.columnCodiceModello = MyBase.Columns("CodiceModello")
            Me.columnFwUpdateParametri = MyBase.Columns("FwUpdateParametri")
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
            Me.columnIdDispositivo = New Global.System.Data.DataColumn("IdDispositivo", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdDispositivo)
            Me.columnIdModello = New Global.System.Data.DataColumn("IdModello", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdModello)
            Me.columnIdCanale = New Global.System.Data.DataColumn("IdCanale", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdCanale)
            Me.columnStato = New Global.System.Data.DataColumn("Stato", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStato)
            Me.columnDescrizione = New Global.System.Data.DataColumn("Descrizione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescrizione)
            Me.columnIndirizzoNodo = New Global.System.Data.DataColumn("IndirizzoNodo", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndirizzoNodo)
            Me.columnV_Max = New Global.System.Data.DataColumn("V_Max", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnV_Max)
            Me.columnV_NV = New Global.System.Data.DataColumn("V_NV", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnV_NV)
            Me.columnA_Max = New Global.System.Data.DataColumn("A_Max", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA_Max)
            Me.columnA_NV = New Global.System.Data.DataColumn("A_NV", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnA_NV)
            Me.columnW_Max = New Global.System.Data.DataColumn("W_Max", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnW_Max)
            Me.columnW_NV = New Global.System.Data.DataColumn("W_NV", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnW_NV)
            Me.columnKVA_Max = New Global.System.Data.DataColumn("KVA_Max", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKVA_Max)
            Me.columnKVA_NV = New Global.System.Data.DataColumn("KVA_NV", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKVA_NV)
            Me.columnKVAR_Max = New Global.System.Data.DataColumn("KVAR_Max", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKVAR_Max)
            Me.columnKVAR_NV = New Global.System.Data.DataColumn("KVAR_NV", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKVAR_NV)
            Me.columnIdModelloReale = New Global.System.Data.DataColumn("IdModelloReale", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdModelloReale)
            Me.columnContatoriEventi = New Global.System.Data.DataColumn("ContatoriEventi", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnContatoriEventi)
            Me.columnAllarme = New Global.System.Data.DataColumn("Allarme", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAllarme)
            Me.columnNumeroEventi = New Global.System.Data.DataColumn("NumeroEventi", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroEventi)
            Me.columnNumeroEventiDaScaricare = New Global.System.Data.DataColumn("NumeroEventiDaScaricare", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroEventiDaScaricare)
            Me.columnLog = New Global.System.Data.DataColumn("Log", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog)
            Me.columnFormeOnda = New Global.System.Data.DataColumn("FormeOnda", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormeOnda)
            Me.columnDatalogIntegrato = New Global.System.Data.DataColumn("DatalogIntegrato", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatalogIntegrato)
            Me.columnNumeroRevisione = New Global.System.Data.DataColumn("NumeroRevisione", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroRevisione)
            Me.columnNumeroSeriale = New Global.System.Data.DataColumn("NumeroSeriale", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroSeriale)
            Me.columnDescrizioneModello = New Global.System.Data.DataColumn("DescrizioneModello", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescrizioneModello)
            Me.columnDescrizioneModelloReale = New Global.System.Data.DataColumn("DescrizioneModelloReale", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescrizioneModelloReale)
            Me.columnDescrizioneCanale = New Global.System.Data.DataColumn("DescrizioneCanale", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescrizioneCanale)
            Me.columnFunzioneLettura = New Global.System.Data.DataColumn("FunzioneLettura", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunzioneLettura)
            Me.columnPuntatoreEventi = New Global.System.Data.DataColumn("PuntatoreEventi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPuntatoreEventi)
            Me.columnModelloContatoriEventi = New Global.System.Data.DataColumn("ModelloContatoriEventi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelloContatoriEventi)
            Me.columnComandoReboot = New Global.System.Data.DataColumn("ComandoReboot", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComandoReboot)
            Me.columnValoreReboot = New Global.System.Data.DataColumn("ValoreReboot", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValoreReboot)
            Me.columnEventiLength = New Global.System.Data.DataColumn("EventiLength", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventiLength)
            Me.columnEventiMax = New Global.System.Data.DataColumn("EventiMax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEventiMax)
            Me.columnIdComandoResetEventi = New Global.System.Data.DataColumn("IdComandoResetEventi", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdComandoResetEventi)
            Me.columnCodice = New Global.System.Data.DataColumn("Codice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodice)
            Me.columnCodiceModello = New Global.System.Data.DataColumn("CodiceModello", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceModello)
            Me.columnFwUpdateParametri = New Global.System.Data.DataColumn("FwUpdateParametri", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFwUpdateParametri)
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
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIdDispositivo}, true))
            Me.columnIdDispositivo.AllowDBNull = false
            Me.columnIdDispositivo.Unique = true
            Me.columnIdModello.AllowDBNull = false
            Me.columnIdCanale.AllowDBNull = false
            Me.columnStato.AllowDBNull = false
            Me.columnDescrizione.AllowDBNull = false
            Me.columnDescrizione.MaxLength = 2147483647
            Me.columnIndirizzoNodo.AllowDBNull = false
            Me.columnLog.AllowDBNull = false
            Me.columnFormeOnda.AllowDBNull = false
            Me.columnDatalogIntegrato.AllowDBNull = false
            Me.columnNumeroRevisione.AllowDBNull = false
            Me.columnNumeroSeriale.AllowDBNull = false
            Me.columnDescrizioneModello.AllowDBNull = false
            Me.columnDescrizioneModello.MaxLength = 256
            Me.columnDescrizioneCanale.AllowDBNull = false
            Me.columnDescrizioneCanale.MaxLength = 2147483647
            Me.columnPuntatoreEventi.MaxLength = 2147483647
            Me.columnModelloContatoriEventi.MaxLength = 2147483647
            Me.columnComandoReboot.MaxLength = 2147483647
            Me.columnEventiLength.MaxLength = 2147483647
            Me.columnEventiMax.MaxLength = 2147483647
            Me.columnCodice.MaxLength = 2147483647
            Me.columnCodiceModello.AllowDBNull = false
            Me.columnCodiceModello.MaxLength = 2147483647
            Me.columnFwUpdateParametri.MaxLength = 2147483647
            Me.columnIndirizzoMemoriaConfigurazione.MaxLength = 2147483647
            Me.columnPswEn.MaxLength = 2147483647
            Me.columnPswUser.MaxLength = 2147483647
            Me.columnPswAdv.MaxLength = 2147483647
            Me.columnIdModelloMisuraParAuth.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewDispositivo_CRUDRow() As Dispositivo_CRUDRow
            Return CType(Me.NewRow,Dispositivo_CRUDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Dispositivo_CRUDRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Dispositivo_CRUDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Dispositivo_CRUDRowChangedEvent) Is Nothing) Then
                RaiseEvent Dispositivo_CRUDRowChanged(Me, New Dispositivo_CRUDRowChangeEvent(CType(e.Row,Dispositivo_CRUDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Dispositivo_CRUDRowChangingEvent) Is Nothing) Then
                RaiseEvent Dispositivo_CRUDRowChanging(Me, New Dispositivo_CRUDRowChangeEvent(CType(e.Row,Dispositivo_CRUDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Dispositivo_CRUDRowDeletedEvent) Is Nothing) Then
                RaiseEvent Dispositivo_CRUDRowDeleted(Me, New Dispositivo_CRUDRowChangeEvent(CType(e.Row,Dispositivo_CRUDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Dispositivo_CRUDRowDeletingEvent) Is Nothing) Then
                RaiseEvent Dispositivo_CRUDRowDeleting(Me, New Dispositivo_CRUDRowChangeEvent(CType(e.Row,Dispositivo_CRUDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveDispositivo_CRUDRow(row As Dispositivo_CRUDRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSet = New DataSet()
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
            attribute2.FixedValue = "Dispositivo_CRUDDataTable"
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Grafico_CRUDDataTable
        Inherits Global.System.Data.TypedTableBase(Of Grafico_CRUDRow)
        
        Private columnIdGrafico As Global.System.Data.DataColumn
        
        Private columnIdDispositivo As Global.System.Data.DataColumn
        
        Private columnDescrizione As Global.System.Data.DataColumn
        
        Private columnDescrizioneDispositivo As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Grafico_CRUD"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(info As Global.System.Runtime.Serialization.SerializationInfo, context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IdGraficoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdGrafico
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IdDispositivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdDispositivo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DescrizioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescrizione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DescrizioneDispositivoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescrizioneDispositivo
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
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Grafico_CRUDRowChanging As Grafico_CRUDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Grafico_CRUDRowChanged As Grafico_CRUDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Grafico_CRUDRowDeleting As Grafico_CRUDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Grafico_CRUDRowDeleted As Grafico_CRUDRowChangeEventHandler
        
    End Class
    
End Class
