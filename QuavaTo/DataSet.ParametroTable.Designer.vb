Option Strict Off
Option Explicit On

Partial Public Class DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ParametroDataTable
        Inherits Global.System.Data.TypedTableBase(Of ParametroRow)
        
        Private columnIdModelloParametro As Global.System.Data.DataColumn
        
        Private columnIdFamiglia As Global.System.Data.DataColumn
        
        Private columnCodiceModello As Global.System.Data.DataColumn
        
        Private columnIdModello As Global.System.Data.DataColumn
        
        Private columnIdMenuParametro As Global.System.Data.DataColumn
        
        Private columnIdMenuParametroCkb As Global.System.Data.DataColumn
        
        Private columnIdParametro As Global.System.Data.DataColumn
        
        Private columnUM As Global.System.Data.DataColumn
        
        Private columnTipo As Global.System.Data.DataColumn
        
        Private columnIdIndirizzoParametro As Global.System.Data.DataColumn
        
        Private columnCodiceParametro As Global.System.Data.DataColumn
        
        Private columnIndirizzoModbus As Global.System.Data.DataColumn
        
        Private columnLunghezza As Global.System.Data.DataColumn
        
        Private columnFormato As Global.System.Data.DataColumn
        
        Private columnIdParametroEnumeratore As Global.System.Data.DataColumn
        
        Private columnScala As Global.System.Data.DataColumn
        
        Private columnValoreMin As Global.System.Data.DataColumn
        
        Private columnValoreMax As Global.System.Data.DataColumn
        
        Private columnValoreDefault As Global.System.Data.DataColumn
        
        Private columnLivelloAccesso As Global.System.Data.DataColumn
        
        Private columnIndirizzo As Global.System.Data.DataColumn
        
        Private columnFunzioneScrittura As Global.System.Data.DataColumn
        
        Private columnMask As Global.System.Data.DataColumn
        
        Private columnIdDizionario As Global.System.Data.DataColumn
        
        Private columnClasse As Global.System.Data.DataColumn
        
        Private columnit As Global.System.Data.DataColumn
        
        Private columnen As Global.System.Data.DataColumn
        
        Private columnfr As Global.System.Data.DataColumn
        
        Private columnpl As Global.System.Data.DataColumn
        
        Private columnes As Global.System.Data.DataColumn
        
        Private columnru As Global.System.Data.DataColumn
        
        Private columnvi As Global.System.Data.DataColumn
        
        Private columnPsw As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ParametroRowDeleted As ParametroRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddParametroRow(ByVal row As ParametroRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddParametroRow( _
                    ByVal IdModelloParametro As Long,  _
                    ByVal IdFamiglia As Long,  _
                    ByVal CodiceModello As String,  _
                    ByVal IdModello As Long,  _
                    ByVal IdMenuParametro As Long,  _
                    ByVal IdMenuParametroCkb As Long,  _
                    ByVal IdParametro As Long,  _
                    ByVal UM As String,  _
                    ByVal Tipo As String,  _
                    ByVal IdIndirizzoParametro As Long,  _
                    ByVal CodiceParametro As String,  _
                    ByVal IndirizzoModbus As String,  _
                    ByVal Lunghezza As Short,  _
                    ByVal Formato As String,  _
                    ByVal IdParametroEnumeratore As Long,  _
                    ByVal Scala As Long,  _
                    ByVal ValoreMin As Long,  _
                    ByVal ValoreMax As Long,  _
                    ByVal ValoreDefault As String,  _
                    ByVal LivelloAccesso As String,  _
                    ByVal Indirizzo As String,  _
                    ByVal FunzioneScrittura As Short,  _
                    ByVal Mask As String,  _
                    ByVal IdDizionario As String,  _
                    ByVal Classe As String,  _
                    ByVal it As String,  _
                    ByVal en As String,  _
                    ByVal fr As String,  _
                    ByVal pl As String,  _
                    ByVal es As String,  _
                    ByVal ru As String,  _
                    ByVal vi As String,  _
                    ByVal Psw As Long) As ParametroRow
            Dim rowParametroRow As ParametroRow = CType(Me.NewRow,ParametroRow)
            Dim columnValuesArray() As Object = New Object() {IdModelloParametro, IdFamiglia, CodiceModello, IdModello, IdMenuParametro, IdMenuParametroCkb, IdParametro, UM, Tipo, IdIndirizzoParametro, CodiceParametro, IndirizzoModbus, Lunghezza, Formato, IdParametroEnumeratore, Scala, ValoreMin, ValoreMax, ValoreDefault, LivelloAccesso, Indirizzo, FunzioneScrittura, Mask, IdDizionario, Classe, it, en, fr, pl, es, ru, vi, Psw}
            rowParametroRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowParametroRow)
            Return rowParametroRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByIdModelloParametro(ByVal IdModelloParametro As Long) As ParametroRow
            Return CType(Me.Rows.Find(New Object() {IdModelloParametro}),ParametroRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ParametroDataTable = CType(MyBase.Clone,ParametroDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ParametroDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnIdModelloParametro = MyBase.Columns("IdModelloParametro")
            Me.columnIdFamiglia = MyBase.Columns("IdFamiglia")
            Me.columnCodiceModello = MyBase.Columns("CodiceModello")
            Me.columnIdModello = MyBase.Columns("IdModello")
            Me.columnIdMenuParametro = MyBase.Columns("IdMenuParametro")
            Me.columnIdMenuParametroCkb = MyBase.Columns("IdMenuParametroCkb")
            Me.columnIdParametro = MyBase.Columns("IdParametro")
            Me.columnUM = MyBase.Columns("UM")
            Me.columnTipo = MyBase.Columns("Tipo")
            Me.columnIdIndirizzoParametro = MyBase.Columns("IdIndirizzoParametro")
            Me.columnCodiceParametro = MyBase.Columns("CodiceParametro")
            Me.columnIndirizzoModbus = MyBase.Columns("IndirizzoModbus")
            Me.columnLunghezza = MyBase.Columns("Lunghezza")
            Me.columnFormato = MyBase.Columns("Formato")
            Me.columnIdParametroEnumeratore = MyBase.Columns("IdParametroEnumeratore")
            Me.columnScala = MyBase.Columns("Scala")
            Me.columnValoreMin = MyBase.Columns("ValoreMin")
            Me.columnValoreMax = MyBase.Columns("ValoreMax")
            Me.columnValoreDefault = MyBase.Columns("ValoreDefault")
            Me.columnLivelloAccesso = MyBase.Columns("LivelloAccesso")
            Me.columnIndirizzo = MyBase.Columns("Indirizzo")
            Me.columnFunzioneScrittura = MyBase.Columns("FunzioneScrittura")
            Me.columnMask = MyBase.Columns("Mask")
            Me.columnIdDizionario = MyBase.Columns("IdDizionario")
            Me.columnClasse = MyBase.Columns("Classe")
            Me.columnit = MyBase.Columns("it")
            Me.columnen = MyBase.Columns("en")
            Me.columnfr = MyBase.Columns("fr")
            Me.columnpl = MyBase.Columns("pl")
            Me.columnes = MyBase.Columns("es")
            Me.columnru = MyBase.Columns("ru")
            Me.columnvi = MyBase.Columns("vi")
            Me.columnPsw = MyBase.Columns("Psw")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnIdModelloParametro = New Global.System.Data.DataColumn("IdModelloParametro", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdModelloParametro)
            Me.columnIdFamiglia = New Global.System.Data.DataColumn("IdFamiglia", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdFamiglia)
            Me.columnCodiceModello = New Global.System.Data.DataColumn("CodiceModello", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceModello)
            Me.columnIdModello = New Global.System.Data.DataColumn("IdModello", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdModello)
            Me.columnIdMenuParametro = New Global.System.Data.DataColumn("IdMenuParametro", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdMenuParametro)
            Me.columnIdMenuParametroCkb = New Global.System.Data.DataColumn("IdMenuParametroCkb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdMenuParametroCkb)
            Me.columnIdParametro = New Global.System.Data.DataColumn("IdParametro", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdParametro)
            Me.columnUM = New Global.System.Data.DataColumn("UM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUM)
            Me.columnTipo = New Global.System.Data.DataColumn("Tipo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipo)
            Me.columnIdIndirizzoParametro = New Global.System.Data.DataColumn("IdIndirizzoParametro", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdIndirizzoParametro)
            Me.columnCodiceParametro = New Global.System.Data.DataColumn("CodiceParametro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceParametro)
            Me.columnIndirizzoModbus = New Global.System.Data.DataColumn("IndirizzoModbus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndirizzoModbus)
            Me.columnLunghezza = New Global.System.Data.DataColumn("Lunghezza", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLunghezza)
            Me.columnFormato = New Global.System.Data.DataColumn("Formato", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormato)
            Me.columnIdParametroEnumeratore = New Global.System.Data.DataColumn("IdParametroEnumeratore", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdParametroEnumeratore)
            Me.columnScala = New Global.System.Data.DataColumn("Scala", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScala)
            Me.columnValoreMin = New Global.System.Data.DataColumn("ValoreMin", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValoreMin)
            Me.columnValoreMax = New Global.System.Data.DataColumn("ValoreMax", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValoreMax)
            Me.columnValoreDefault = New Global.System.Data.DataColumn("ValoreDefault", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValoreDefault)
            Me.columnLivelloAccesso = New Global.System.Data.DataColumn("LivelloAccesso", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLivelloAccesso)
            Me.columnIndirizzo = New Global.System.Data.DataColumn("Indirizzo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndirizzo)
            Me.columnFunzioneScrittura = New Global.System.Data.DataColumn("FunzioneScrittura", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFunzioneScrittura)
            Me.columnMask = New Global.System.Data.DataColumn("Mask", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMask)
            Me.columnIdDizionario = New Global.System.Data.DataColumn("IdDizionario", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdDizionario)
            Me.columnClasse = New Global.System.Data.DataColumn("Classe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClasse)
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
            Me.columnPsw = New Global.System.Data.DataColumn("Psw", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPsw)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIdModelloParametro}, true))
            Me.columnIdModelloParametro.AllowDBNull = false
            Me.columnIdModelloParametro.Unique = true
            Me.columnCodiceModello.MaxLength = 50
            Me.columnIdParametro.AllowDBNull = false
            Me.columnUM.MaxLength = 10
            Me.columnTipo.AllowDBNull = false
            Me.columnTipo.MaxLength = 10
            Me.columnIdIndirizzoParametro.AllowDBNull = false
            Me.columnCodiceParametro.AllowDBNull = false
            Me.columnCodiceParametro.MaxLength = 20
            Me.columnIndirizzoModbus.AllowDBNull = false
            Me.columnIndirizzoModbus.MaxLength = 20
            Me.columnLunghezza.AllowDBNull = false
            Me.columnFormato.AllowDBNull = false
            Me.columnFormato.MaxLength = 20
            Me.columnValoreMin.AllowDBNull = false
            Me.columnValoreDefault.AllowDBNull = false
            Me.columnValoreDefault.MaxLength = 50
            Me.columnLivelloAccesso.AllowDBNull = false
            Me.columnLivelloAccesso.MaxLength = 10
            Me.columnIndirizzo.MaxLength = 10
            Me.columnMask.MaxLength = 10
            Me.columnIdDizionario.AllowDBNull = false
            Me.columnIdDizionario.MaxLength = 256
            Me.columnClasse.AllowDBNull = false
            Me.columnClasse.MaxLength = 50
            Me.columnit.AllowDBNull = false
            Me.columnit.MaxLength = 256
            Me.columnen.AllowDBNull = false
            Me.columnen.MaxLength = 256
            Me.columnfr.MaxLength = 256
            Me.columnpl.MaxLength = 256
            Me.columnes.MaxLength = 256
            Me.columnru.MaxLength = 256
            Me.columnvi.MaxLength = 256
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewParametroRow() As ParametroRow
            Return CType(Me.NewRow,ParametroRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ParametroRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ParametroRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ParametroRowChangedEvent) Is Nothing) Then
                RaiseEvent ParametroRowChanged(Me, New ParametroRowChangeEvent(CType(e.Row,ParametroRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ParametroRowChangingEvent) Is Nothing) Then
                RaiseEvent ParametroRowChanging(Me, New ParametroRowChangeEvent(CType(e.Row,ParametroRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ParametroRowDeletedEvent) Is Nothing) Then
                RaiseEvent ParametroRowDeleted(Me, New ParametroRowChangeEvent(CType(e.Row,ParametroRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ParametroRowDeletingEvent) Is Nothing) Then
                RaiseEvent ParametroRowDeleting(Me, New ParametroRowChangeEvent(CType(e.Row,ParametroRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveParametroRow(ByVal row As ParametroRow)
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
            attribute2.FixedValue = "ParametroDataTable"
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
    Partial Public Class ParametroEnumeratoreDataTable
        Inherits Global.System.Data.TypedTableBase(Of ParametroEnumeratoreRow)
        
        Private columnIdParametroEnumeratore As Global.System.Data.DataColumn
        
        Private columnValore As Global.System.Data.DataColumn
        
        Private columnIdDizionario As Global.System.Data.DataColumn
        
        Private columnClasse As Global.System.Data.DataColumn
        
        Private columnit As Global.System.Data.DataColumn
        
        Private columnen As Global.System.Data.DataColumn
        
        Private columnfr As Global.System.Data.DataColumn
        
        Private columnpl As Global.System.Data.DataColumn
        
        Private columnes As Global.System.Data.DataColumn
        
        Private columnru As Global.System.Data.DataColumn
        
        Private columnvi As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "ParametroEnumeratore"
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
        Public ReadOnly Property IdParametroEnumeratoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdParametroEnumeratore
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ValoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValore
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IdDizionarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdDizionario
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ClasseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClasse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property itColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property enColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property frColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property plColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property esColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ruColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnru
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property viColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvi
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ParametroEnumeratoreRow
            Get
                Return CType(Me.Rows(index),ParametroEnumeratoreRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ParametroEnumeratoreRowChanging As ParametroEnumeratoreRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ParametroEnumeratoreRowChanged As ParametroEnumeratoreRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ParametroEnumeratoreRowDeleting As ParametroEnumeratoreRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event ParametroEnumeratoreRowDeleted As ParametroEnumeratoreRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddParametroEnumeratoreRow(ByVal row As ParametroEnumeratoreRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
