Option Strict Off
Option Explicit On

Partial Public Class DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ModelloDataTable
        Inherits Global.System.Data.TypedTableBase(Of ModelloRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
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
            Me.columnFwUpdateParametri = New Global.System.Data.DataColumn("FwUpdateParametri", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFwUpdateParametri)
            Me.columnIdTabellaConfigurazione = New Global.System.Data.DataColumn("IdTabellaConfigurazione", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdTabellaConfigurazione)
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
            Me.columnNomeFamiglia = New Global.System.Data.DataColumn("NomeFamiglia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNomeFamiglia)
            Me.columnIdModelloMisuraParAuth = New Global.System.Data.DataColumn("IdModelloMisuraParAuth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdModelloMisuraParAuth)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIdModello}, true))
            Me.columnIdModello.AllowDBNull = false
            Me.columnIdModello.Unique = true
            Me.columnCodiceModello.AllowDBNull = false
            Me.columnCodiceModello.MaxLength = 50
            Me.columnRevisioneDa.AllowDBNull = false
            Me.columnRevisioneA.AllowDBNull = false
            Me.columnIdFamiglia.AllowDBNull = false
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
            Me.columnit.AllowDBNull = false
            Me.columnit.MaxLength = 256
            Me.columnen.AllowDBNull = false
            Me.columnen.MaxLength = 256
            Me.columnfr.MaxLength = 256
            Me.columnpl.MaxLength = 256
            Me.columnes.MaxLength = 256
            Me.columnru.MaxLength = 256
            Me.columnvi.MaxLength = 256
            Me.columnFwUpdateParametri.MaxLength = 2147483647
            Me.columnIndirizzoMemoriaConfigurazione.MaxLength = 2147483647
            Me.columnNomeFamiglia.AllowDBNull = false
            Me.columnIdModelloMisuraParAuth.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function NewModelloRow() As ModelloRow
            Return CType(Me.NewRow,ModelloRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ModelloRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ModelloRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ModelloRowChangedEvent) Is Nothing) Then
                RaiseEvent ModelloRowChanged(Me, New ModelloRowChangeEvent(CType(e.Row,ModelloRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ModelloRowChangingEvent) Is Nothing) Then
                RaiseEvent ModelloRowChanging(Me, New ModelloRowChangeEvent(CType(e.Row,ModelloRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ModelloRowDeletedEvent) Is Nothing) Then
                RaiseEvent ModelloRowDeleted(Me, New ModelloRowChangeEvent(CType(e.Row,ModelloRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ModelloRowDeletingEvent) Is Nothing) Then
                RaiseEvent ModelloRowDeleting(Me, New ModelloRowChangeEvent(CType(e.Row,ModelloRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub RemoveModelloRow(ByVal row As ModelloRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DataSet = New DataSet
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ModelloDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    Partial Public Class TabellaConfigurazioneDataTable
        Inherits Global.System.Data.TypedTableBase(Of TabellaConfigurazioneRow)
        
        Private columnIdTabellaConfigurazione As Global.System.Data.DataColumn
        
        Private columnIdConfigurazione As Global.System.Data.DataColumn
        
        Private columnLen As Global.System.Data.DataColumn
        
        Private columnIndirizzoModbus As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TabellaConfigurazione"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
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
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IdTabellaConfigurazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdTabellaConfigurazione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IdConfigurazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdConfigurazione
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IndirizzoModbusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndirizzoModbus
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TabellaConfigurazioneRow
            Get
                Return CType(Me.Rows(index),TabellaConfigurazioneRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TabellaConfigurazioneRowChanging As TabellaConfigurazioneRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TabellaConfigurazioneRowChanged As TabellaConfigurazioneRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TabellaConfigurazioneRowDeleting As TabellaConfigurazioneRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TabellaConfigurazioneRowDeleted As TabellaConfigurazioneRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddTabellaConfigurazioneRow(ByVal row As TabellaConfigurazioneRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddTabellaConfigurazioneRow(ByVal IdTabellaConfigurazione As Long, ByVal IdConfigurazione As String, ByVal Len As Long, ByVal IndirizzoModbus As String) As TabellaConfigurazioneRow
            Dim rowTabellaConfigurazioneRow As TabellaConfigurazioneRow = CType(Me.NewRow,TabellaConfigurazioneRow)
            Dim columnValuesArray() As Object = New Object() {IdTabellaConfigurazione, IdConfigurazione, Len, IndirizzoModbus}
            rowTabellaConfigurazioneRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTabellaConfigurazioneRow)
            Return rowTabellaConfigurazioneRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByIdTabellaConfigurazioneIdConfigurazione(ByVal IdTabellaConfigurazione As Long, ByVal IdConfigurazione As String) As TabellaConfigurazioneRow
            Return CType(Me.Rows.Find(New Object() {IdTabellaConfigurazione, IdConfigurazione}),TabellaConfigurazioneRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TabellaConfigurazioneDataTable = CType(MyBase.Clone,TabellaConfigurazioneDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TabellaConfigurazioneDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnIdTabellaConfigurazione = MyBase.Columns("IdTabellaConfigurazione")
            Me.columnIdConfigurazione = MyBase.Columns("IdConfigurazione")
            Me.columnLen = MyBase.Columns("Len")
            Me.columnIndirizzoModbus = MyBase.Columns("IndirizzoModbus")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnIdTabellaConfigurazione = New Global.System.Data.DataColumn("IdTabellaConfigurazione", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdTabellaConfigurazione)
            Me.columnIdConfigurazione = New Global.System.Data.DataColumn("IdConfigurazione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdConfigurazione)
            Me.columnLen = New Global.System.Data.DataColumn("Len", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLen)
            Me.columnIndirizzoModbus = New Global.System.Data.DataColumn("IndirizzoModbus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndirizzoModbus)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIdTabellaConfigurazione, Me.columnIdConfigurazione}, true))
            Me.columnIdTabellaConfigurazione.AllowDBNull = false
            Me.columnIdConfigurazione.AllowDBNull = false
            Me.columnIdConfigurazione.MaxLength = 2147483647
            Me.columnIndirizzoModbus.MaxLength = 2147483647
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewTabellaConfigurazioneRow() As TabellaConfigurazioneRow
            Return CType(Me.NewRow,TabellaConfigurazioneRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TabellaConfigurazioneRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TabellaConfigurazioneRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TabellaConfigurazioneRowChangedEvent) Is Nothing) Then
                RaiseEvent TabellaConfigurazioneRowChanged(Me, New TabellaConfigurazioneRowChangeEvent(CType(e.Row,TabellaConfigurazioneRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TabellaConfigurazioneRowChangingEvent) Is Nothing) Then
                RaiseEvent TabellaConfigurazioneRowChanging(Me, New TabellaConfigurazioneRowChangeEvent(CType(e.Row,TabellaConfigurazioneRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
