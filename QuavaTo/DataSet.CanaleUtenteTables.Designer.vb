Option Strict Off
Option Explicit On

Partial Public Class DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Canale_CRUDDataTable
        Inherits Global.System.Data.TypedTableBase(Of Canale_CRUDRow)
        
        Private columnIdCanale As Global.System.Data.DataColumn
        
        Private columnStato As Global.System.Data.DataColumn
        
        Private columnDescrizione As Global.System.Data.DataColumn
        
        Private columnPorta As Global.System.Data.DataColumn
        
        Private columnVelocita As Global.System.Data.DataColumn
        
        Private columnFormato As Global.System.Data.DataColumn
        
        Private columnParita As Global.System.Data.DataColumn
        
        Private columnStopBit As Global.System.Data.DataColumn
        
        Private columnProtocolloModbus As Global.System.Data.DataColumn
        
        Private columnStringaInitModem As Global.System.Data.DataColumn
        
        Private columnNumeroTelefono As Global.System.Data.DataColumn
        
        Private columnUltimoIndirizzoIpIn As Global.System.Data.DataColumn
        
        Private columnKeepAlive As Global.System.Data.DataColumn
        
        Private columnStatoDescrizione As Global.System.Data.DataColumn
        
        Private columnIndirizzoIP As Global.System.Data.DataColumn
        
        Private columnSeriale As Global.System.Data.DataColumn
        
        Private columnVelocitaDescrizione As Global.System.Data.DataColumn
        
        Private columnFormatoDescrizione As Global.System.Data.DataColumn
        
        Private columnParitaDescrizione As Global.System.Data.DataColumn
        
        Private columnStopBitDescrizione As Global.System.Data.DataColumn
        
        Private columnProtocolloModbusDescrizione As Global.System.Data.DataColumn
        
        Private columnKeepAliveDescrizione As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddCanale_CRUDRow(ByVal row As Canale_CRUDRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddCanale_CRUDRow( _
                    ByVal IdCanale As Long,  _
                    ByVal Stato As Long,  _
                    ByVal Descrizione As String,  _
                    ByVal Porta As Long,  _
                    ByVal Velocita As Long,  _
                    ByVal Formato As Long,  _
                    ByVal Parita As Long,  _
                    ByVal StopBit As Long,  _
                    ByVal ProtocolloModbus As Long,  _
                    ByVal StringaInitModem As String,  _
                    ByVal NumeroTelefono As String,  _
                    ByVal UltimoIndirizzoIpIn As String,  _
                    ByVal KeepAlive As Long,  _
                    ByVal StatoDescrizione As String,  _
                    ByVal IndirizzoIP As Object,  _
                    ByVal Seriale As Object,  _
                    ByVal VelocitaDescrizione As Object,  _
                    ByVal FormatoDescrizione As Object,  _
                    ByVal ParitaDescrizione As Object,  _
                    ByVal StopBitDescrizione As Object,  _
                    ByVal ProtocolloModbusDescrizione As Object,  _
                    ByVal KeepAliveDescrizione As Object) As Canale_CRUDRow
            Dim rowCanale_CRUDRow As Canale_CRUDRow = CType(Me.NewRow,Canale_CRUDRow)
            Dim columnValuesArray() As Object = New Object() {IdCanale, Stato, Descrizione, Porta, Velocita, Formato, Parita, StopBit, ProtocolloModbus, StringaInitModem, NumeroTelefono, UltimoIndirizzoIpIn, KeepAlive, StatoDescrizione, IndirizzoIP, Seriale, VelocitaDescrizione, FormatoDescrizione, ParitaDescrizione, StopBitDescrizione, ProtocolloModbusDescrizione, KeepAliveDescrizione}
            rowCanale_CRUDRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCanale_CRUDRow)
            Return rowCanale_CRUDRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByIdCanale(ByVal IdCanale As Long) As Canale_CRUDRow
            Return CType(Me.Rows.Find(New Object() {IdCanale}),Canale_CRUDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Canale_CRUDDataTable = CType(MyBase.Clone,Canale_CRUDDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Canale_CRUDDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnIdCanale = MyBase.Columns("IdCanale")
            Me.columnStato = MyBase.Columns("Stato")
            Me.columnDescrizione = MyBase.Columns("Descrizione")
            Me.columnPorta = MyBase.Columns("Porta")
            Me.columnVelocita = MyBase.Columns("Velocita")
            Me.columnFormato = MyBase.Columns("Formato")
            Me.columnParita = MyBase.Columns("Parita")
            Me.columnStopBit = MyBase.Columns("StopBit")
            Me.columnProtocolloModbus = MyBase.Columns("ProtocolloModbus")
            Me.columnStringaInitModem = MyBase.Columns("StringaInitModem")
            Me.columnNumeroTelefono = MyBase.Columns("NumeroTelefono")
            Me.columnUltimoIndirizzoIpIn = MyBase.Columns("UltimoIndirizzoIpIn")
            Me.columnKeepAlive = MyBase.Columns("KeepAlive")
            Me.columnStatoDescrizione = MyBase.Columns("StatoDescrizione")
            Me.columnIndirizzoIP = MyBase.Columns("IndirizzoIP")
            Me.columnSeriale = MyBase.Columns("Seriale")
            Me.columnVelocitaDescrizione = MyBase.Columns("VelocitaDescrizione")
            Me.columnFormatoDescrizione = MyBase.Columns("FormatoDescrizione")
            Me.columnParitaDescrizione = MyBase.Columns("ParitaDescrizione")
            Me.columnStopBitDescrizione = MyBase.Columns("StopBitDescrizione")
            Me.columnProtocolloModbusDescrizione = MyBase.Columns("ProtocolloModbusDescrizione")
            Me.columnKeepAliveDescrizione = MyBase.Columns("KeepAliveDescrizione")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnIdCanale = New Global.System.Data.DataColumn("IdCanale", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdCanale)
            Me.columnStato = New Global.System.Data.DataColumn("Stato", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStato)
            Me.columnDescrizione = New Global.System.Data.DataColumn("Descrizione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescrizione)
            Me.columnPorta = New Global.System.Data.DataColumn("Porta", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPorta)
            Me.columnVelocita = New Global.System.Data.DataColumn("Velocita", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVelocita)
            Me.columnFormato = New Global.System.Data.DataColumn("Formato", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormato)
            Me.columnParita = New Global.System.Data.DataColumn("Parita", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParita)
            Me.columnStopBit = New Global.System.Data.DataColumn("StopBit", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStopBit)
            Me.columnProtocolloModbus = New Global.System.Data.DataColumn("ProtocolloModbus", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProtocolloModbus)
            Me.columnStringaInitModem = New Global.System.Data.DataColumn("StringaInitModem", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStringaInitModem)
            Me.columnNumeroTelefono = New Global.System.Data.DataColumn("NumeroTelefono", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroTelefono)
            Me.columnUltimoIndirizzoIpIn = New Global.System.Data.DataColumn("UltimoIndirizzoIpIn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUltimoIndirizzoIpIn)
            Me.columnKeepAlive = New Global.System.Data.DataColumn("KeepAlive", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeepAlive)
            Me.columnStatoDescrizione = New Global.System.Data.DataColumn("StatoDescrizione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatoDescrizione)
            Me.columnIndirizzoIP = New Global.System.Data.DataColumn("IndirizzoIP", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndirizzoIP)
            Me.columnSeriale = New Global.System.Data.DataColumn("Seriale", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSeriale)
            Me.columnVelocitaDescrizione = New Global.System.Data.DataColumn("VelocitaDescrizione", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVelocitaDescrizione)
            Me.columnFormatoDescrizione = New Global.System.Data.DataColumn("FormatoDescrizione", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormatoDescrizione)
            Me.columnParitaDescrizione = New Global.System.Data.DataColumn("ParitaDescrizione", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParitaDescrizione)
            Me.columnStopBitDescrizione = New Global.System.Data.DataColumn("StopBitDescrizione", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStopBitDescrizione)
            Me.columnProtocolloModbusDescrizione = New Global.System.Data.DataColumn("ProtocolloModbusDescrizione", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProtocolloModbusDescrizione)
            Me.columnKeepAliveDescrizione = New Global.System.Data.DataColumn("KeepAliveDescrizione", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeepAliveDescrizione)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIdCanale}, true))
            Me.columnIdCanale.AllowDBNull = false
            Me.columnIdCanale.Unique = true
            Me.columnStato.AllowDBNull = false
            Me.columnDescrizione.AllowDBNull = false
            Me.columnDescrizione.MaxLength = 2147483647
            Me.columnProtocolloModbus.AllowDBNull = false
            Me.columnStringaInitModem.MaxLength = 2147483647
            Me.columnNumeroTelefono.MaxLength = 2147483647
            Me.columnUltimoIndirizzoIpIn.MaxLength = 2147483647
            Me.columnStatoDescrizione.AllowDBNull = false
            Me.columnStatoDescrizione.MaxLength = 2147483647
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewCanale_CRUDRow() As Canale_CRUDRow
            Return CType(Me.NewRow,Canale_CRUDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Canale_CRUDRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Canale_CRUDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Canale_CRUDRowChanged(Me, New Canale_CRUDRowChangeEvent(CType(e.Row,Canale_CRUDRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Canale_CRUDRowChanging(Me, New Canale_CRUDRowChangeEvent(CType(e.Row,Canale_CRUDRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Canale_CRUDRowDeleted(Me, New Canale_CRUDRowChangeEvent(CType(e.Row,Canale_CRUDRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Canale_CRUDRowDeleting(Me, New Canale_CRUDRowChangeEvent(CType(e.Row,Canale_CRUDRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveCanale_CRUDRow(ByVal row As Canale_CRUDRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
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
            attribute2.FixedValue = "Canale_CRUDDataTable"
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
    Partial Public Class Utente_CRUDDataTable
        Inherits Global.System.Data.TypedTableBase(Of Utente_CRUDRow)
        
        Private columnUsername As Global.System.Data.DataColumn
        
        Private columnPassword As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnCultura As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Utente_CRUD"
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
        Public ReadOnly Property UsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsername
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassword
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CulturaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCultura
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Utente_CRUDRow
            Get
                Return CType(Me.Rows(index),Utente_CRUDRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Utente_CRUDRowChanging As Utente_CRUDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Utente_CRUDRowChanged As Utente_CRUDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Utente_CRUDRowDeleting As Utente_CRUDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Utente_CRUDRowDeleted As Utente_CRUDRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddUtente_CRUDRow(ByVal row As Utente_CRUDRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddUtente_CRUDRow(ByVal Username As String, ByVal Password As String, ByVal Email As String, ByVal Cultura As String) As Utente_CRUDRow
            Dim rowUtente_CRUDRow As Utente_CRUDRow = CType(Me.NewRow,Utente_CRUDRow)
            Dim columnValuesArray() As Object = New Object() {Username, Password, Email, Cultura}
            rowUtente_CRUDRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUtente_CRUDRow)
            Return rowUtente_CRUDRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByUsername(ByVal Username As String) As Utente_CRUDRow
            Return CType(Me.Rows.Find(New Object() {Username}),Utente_CRUDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Utente_CRUDDataTable = CType(MyBase.Clone,Utente_CRUDDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Utente_CRUDDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnUsername = MyBase.Columns("Username")
            Me.columnPassword = MyBase.Columns("Password")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnCultura = MyBase.Columns("Cultura")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnUsername = New Global.System.Data.DataColumn("Username", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsername)
            Me.columnPassword = New Global.System.Data.DataColumn("Password", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassword)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnCultura = New Global.System.Data.DataColumn("Cultura", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCultura)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnUsername}, true))
            Me.columnUsername.AllowDBNull = false
            Me.columnUsername.Unique = true
            Me.columnUsername.MaxLength = 2147483647
            Me.columnPassword.AllowDBNull = false
            Me.columnPassword.MaxLength = 2147483647
            Me.columnEmail.AllowDBNull = false
            Me.columnEmail.MaxLength = 2147483647
            Me.columnCultura.AllowDBNull = false
            Me.columnCultura.MaxLength = 2147483647
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewUtente_CRUDRow() As Utente_CRUDRow
            Return CType(Me.NewRow,Utente_CRUDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Utente_CRUDRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Utente_CRUDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Utente_CRUDRowChanged(Me, New Utente_CRUDRowChangeEvent(CType(e.Row,Utente_CRUDRow), e.Action))
        End Sub
        
    End Class
    
End Class
