Option Strict Off
Option Explicit On

Partial Public Class DataSetDriver
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DRVEXPR_MisuraDataTable
        Inherits Global.System.Data.TypedTableBase(Of DRVEXPR_MisuraRow)
        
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DRVEXPR_MisuraRow
            Get
                Return CType(Me.Rows(index),DRVEXPR_MisuraRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DRVEXPR_MisuraRowChanging As DRVEXPR_MisuraRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DRVEXPR_MisuraRowChanged As DRVEXPR_MisuraRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DRVEXPR_MisuraRowDeleting As DRVEXPR_MisuraRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event DRVEXPR_MisuraRowDeleted As DRVEXPR_MisuraRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddDRVEXPR_MisuraRow(ByVal row As DRVEXPR_MisuraRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddDRVEXPR_MisuraRow( _
                    ByVal IdModelloMisura As Long,  _
                    ByVal IdFamiglia As Long,  _
                    ByVal CodiceModello As String,  _
                    ByVal IdModello As Long,  _
                    ByVal IdMenuMisura As Short,  _
                    ByVal IndicatoreDefault As String,  _
                    ByVal IdMisura As Long,  _
                    ByVal UM As String,  _
                    ByVal Log As Boolean,  _
                    ByVal Tipo As String,  _
                    ByVal Indicatori As String,  _
                    ByVal FSIndicatore As Long,  _
                    ByVal Scalabile As Boolean,  _
                    ByVal TipoArmonica As String,  _
                    ByVal IndiceArmonica As Short,  _
                    ByVal FaseArmonica As Short,  _
                    ByVal IdIndirizzo As Long,  _
                    ByVal IdMisuraMin As Long,  _
                    ByVal IdMisuraMax As Long,  _
                    ByVal IdMisuraAvg As Long,  _
                    ByVal IndirizzoModbus As String,  _
                    ByVal Lunghezza As Short,  _
                    ByVal Formato As String,  _
                    ByVal Accesso As String,  _
                    ByVal Scala As Long,  _
                    ByVal IdMisuraEnumeratore As Long,  _
                    ByVal Precisione As Short,  _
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
                    ByVal IDDizionarioBreve As String,  _
                    ByVal ClasseBreve As String,  _
                    ByVal itBreve As String,  _
                    ByVal enBreve As String,  _
                    ByVal frBreve As String,  _
                    ByVal plBreve As String,  _
                    ByVal esBreve As String,  _
                    ByVal ruBreve As String,  _
                    ByVal viBreve As String) As DRVEXPR_MisuraRow
            Dim rowDRVEXPR_MisuraRow As DRVEXPR_MisuraRow = CType(Me.NewRow,DRVEXPR_MisuraRow)
            Dim columnValuesArray() As Object = New Object() {IdModelloMisura, IdFamiglia, CodiceModello, IdModello, IdMenuMisura, IndicatoreDefault, IdMisura, UM, Log, Tipo, Indicatori, FSIndicatore, Scalabile, TipoArmonica, IndiceArmonica, FaseArmonica, IdIndirizzo, IdMisuraMin, IdMisuraMax, IdMisuraAvg, IndirizzoModbus, Lunghezza, Formato, Accesso, Scala, IdMisuraEnumeratore, Precisione, Mask, IdDizionario, Classe, it, en, fr, pl, es, ru, vi, IDDizionarioBreve, ClasseBreve, itBreve, enBreve, frBreve, plBreve, esBreve, ruBreve, viBreve}
            rowDRVEXPR_MisuraRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDRVEXPR_MisuraRow)
            Return rowDRVEXPR_MisuraRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DRVEXPR_MisuraDataTable = CType(MyBase.Clone,DRVEXPR_MisuraDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DRVEXPR_MisuraDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnIdModelloMisura = MyBase.Columns("IdModelloMisura")
            Me.columnIdFamiglia = MyBase.Columns("IdFamiglia")
            Me.columnCodiceModello = MyBase.Columns("CodiceModello")
            Me.columnIdModello = MyBase.Columns("IdModello")
            Me.columnIdMenuMisura = MyBase.Columns("IdMenuMisura")
            Me.columnIndicatoreDefault = MyBase.Columns("IndicatoreDefault")
            Me.columnIdMisura = MyBase.Columns("IdMisura")
            Me.columnUM = MyBase.Columns("UM")
            Me.columnLog = MyBase.Columns("Log")
            Me.columnTipo = MyBase.Columns("Tipo")
            Me.columnIndicatori = MyBase.Columns("Indicatori")
            Me.columnFSIndicatore = MyBase.Columns("FSIndicatore")
            Me.columnScalabile = MyBase.Columns("Scalabile")
            Me.columnTipoArmonica = MyBase.Columns("TipoArmonica")
            Me.columnIndiceArmonica = MyBase.Columns("IndiceArmonica")
            Me.columnFaseArmonica = MyBase.Columns("FaseArmonica")
            Me.columnIdIndirizzo = MyBase.Columns("IdIndirizzo")
            Me.columnIdMisuraMin = MyBase.Columns("IdMisuraMin")
            Me.columnIdMisuraMax = MyBase.Columns("IdMisuraMax")
            Me.columnIdMisuraAvg = MyBase.Columns("IdMisuraAvg")
            Me.columnIndirizzoModbus = MyBase.Columns("IndirizzoModbus")
            Me.columnLunghezza = MyBase.Columns("Lunghezza")
            Me.columnFormato = MyBase.Columns("Formato")
            Me.columnAccesso = MyBase.Columns("Accesso")
            Me.columnScala = MyBase.Columns("Scala")
            Me.columnIdMisuraEnumeratore = MyBase.Columns("IdMisuraEnumeratore")
            Me.columnPrecisione = MyBase.Columns("Precisione")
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
            Me.columnIDDizionarioBreve = MyBase.Columns("IDDizionarioBreve")
            Me.columnClasseBreve = MyBase.Columns("ClasseBreve")
            Me.columnitBreve = MyBase.Columns("itBreve")
            Me.columnenBreve = MyBase.Columns("enBreve")
            Me.columnfrBreve = MyBase.Columns("frBreve")
            Me.columnplBreve = MyBase.Columns("plBreve")
            Me.columnesBreve = MyBase.Columns("esBreve")
            Me.columnruBreve = MyBase.Columns("ruBreve")
            Me.columnviBreve = MyBase.Columns("viBreve")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnIdModelloMisura = New Global.System.Data.DataColumn("IdModelloMisura", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdModelloMisura)
            Me.columnIdFamiglia = New Global.System.Data.DataColumn("IdFamiglia", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdFamiglia)
            Me.columnCodiceModello = New Global.System.Data.DataColumn("CodiceModello", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceModello)
            Me.columnIdModello = New Global.System.Data.DataColumn("IdModello", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdModello)
            Me.columnIdMenuMisura = New Global.System.Data.DataColumn("IdMenuMisura", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdMenuMisura)
            Me.columnIndicatoreDefault = New Global.System.Data.DataColumn("IndicatoreDefault", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndicatoreDefault)
            Me.columnIdMisura = New Global.System.Data.DataColumn("IdMisura", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdMisura)
            Me.columnUM = New Global.System.Data.DataColumn("UM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUM)
            Me.columnLog = New Global.System.Data.DataColumn("Log", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLog)
            Me.columnTipo = New Global.System.Data.DataColumn("Tipo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipo)
            Me.columnIndicatori = New Global.System.Data.DataColumn("Indicatori", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndicatori)
            Me.columnFSIndicatore = New Global.System.Data.DataColumn("FSIndicatore", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFSIndicatore)
            Me.columnScalabile = New Global.System.Data.DataColumn("Scalabile", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScalabile)
            Me.columnTipoArmonica = New Global.System.Data.DataColumn("TipoArmonica", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoArmonica)
            Me.columnIndiceArmonica = New Global.System.Data.DataColumn("IndiceArmonica", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndiceArmonica)
            Me.columnFaseArmonica = New Global.System.Data.DataColumn("FaseArmonica", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFaseArmonica)
            Me.columnIdIndirizzo = New Global.System.Data.DataColumn("IdIndirizzo", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdIndirizzo)
            Me.columnIdMisuraMin = New Global.System.Data.DataColumn("IdMisuraMin", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdMisuraMin)
            Me.columnIdMisuraMax = New Global.System.Data.DataColumn("IdMisuraMax", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdMisuraMax)
            Me.columnIdMisuraAvg = New Global.System.Data.DataColumn("IdMisuraAvg", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdMisuraAvg)
            Me.columnIndirizzoModbus = New Global.System.Data.DataColumn("IndirizzoModbus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndirizzoModbus)
            Me.columnLunghezza = New Global.System.Data.DataColumn("Lunghezza", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLunghezza)
            Me.columnFormato = New Global.System.Data.DataColumn("Formato", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormato)
            Me.columnAccesso = New Global.System.Data.DataColumn("Accesso", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccesso)
            Me.columnScala = New Global.System.Data.DataColumn("Scala", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScala)
            Me.columnIdMisuraEnumeratore = New Global.System.Data.DataColumn("IdMisuraEnumeratore", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdMisuraEnumeratore)
            Me.columnPrecisione = New Global.System.Data.DataColumn("Precisione", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrecisione)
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
            Me.columnIDDizionarioBreve = New Global.System.Data.DataColumn("IDDizionarioBreve", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDDizionarioBreve)
            Me.columnClasseBreve = New Global.System.Data.DataColumn("ClasseBreve", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClasseBreve)
            Me.columnitBreve = New Global.System.Data.DataColumn("itBreve", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnitBreve)
            Me.columnenBreve = New Global.System.Data.DataColumn("enBreve", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnenBreve)
            Me.columnfrBreve = New Global.System.Data.DataColumn("frBreve", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfrBreve)
            Me.columnplBreve = New Global.System.Data.DataColumn("plBreve", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnplBreve)
            Me.columnesBreve = New Global.System.Data.DataColumn("esBreve", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnesBreve)
            Me.columnruBreve = New Global.System.Data.DataColumn("ruBreve", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnruBreve)
            Me.columnviBreve = New Global.System.Data.DataColumn("viBreve", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnviBreve)
            Me.columnIdModelloMisura.AllowDBNull = false
            Me.columnCodiceModello.MaxLength = 50
            Me.columnIndicatoreDefault.MaxLength = 10
            Me.columnIdMisura.AllowDBNull = false
            Me.columnUM.AllowDBNull = false
            Me.columnUM.MaxLength = 10
            Me.columnLog.AllowDBNull = false
            Me.columnTipo.MaxLength = 10
            Me.columnIndicatori.MaxLength = 25
            Me.columnScalabile.AllowDBNull = false
            Me.columnTipoArmonica.MaxLength = 5
            Me.columnIndiceArmonica.AllowDBNull = false
            Me.columnIdIndirizzo.AllowDBNull = false
            Me.columnIndirizzoModbus.AllowDBNull = false
            Me.columnIndirizzoModbus.MaxLength = 20
            Me.columnLunghezza.AllowDBNull = false
            Me.columnFormato.AllowDBNull = false
            Me.columnFormato.MaxLength = 10
            Me.columnAccesso.AllowDBNull = false
            Me.columnAccesso.MaxLength = 10
            Me.columnScala.AllowDBNull = false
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
            Me.columnIDDizionarioBreve.AllowDBNull = false
            Me.columnIDDizionarioBreve.MaxLength = 256
            Me.columnClasseBreve.AllowDBNull = false
            Me.columnClasseBreve.MaxLength = 50
            Me.columnitBreve.AllowDBNull = false
            Me.columnitBreve.MaxLength = 256
            Me.columnenBreve.AllowDBNull = false
            Me.columnenBreve.MaxLength = 256
            Me.columnfrBreve.MaxLength = 256
            Me.columnplBreve.MaxLength = 256
            Me.columnesBreve.MaxLength = 256
            Me.columnruBreve.MaxLength = 256
            Me.columnviBreve.MaxLength = 256
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewDRVEXPR_MisuraRow() As DRVEXPR_MisuraRow
            Return CType(Me.NewRow,DRVEXPR_MisuraRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DRVEXPR_MisuraRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DRVEXPR_MisuraRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DRVEXPR_MisuraRowChangedEvent) Is Nothing) Then
                RaiseEvent DRVEXPR_MisuraRowChanged(Me, New DRVEXPR_MisuraRowChangeEvent(CType(e.Row,DRVEXPR_MisuraRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DRVEXPR_MisuraRowChangingEvent) Is Nothing) Then
                RaiseEvent DRVEXPR_MisuraRowChanging(Me, New DRVEXPR_MisuraRowChangeEvent(CType(e.Row,DRVEXPR_MisuraRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DRVEXPR_MisuraRowDeletedEvent) Is Nothing) Then
                RaiseEvent DRVEXPR_MisuraRowDeleted(Me, New DRVEXPR_MisuraRowChangeEvent(CType(e.Row,DRVEXPR_MisuraRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DRVEXPR_MisuraRowDeletingEvent) Is Nothing) Then
                RaiseEvent DRVEXPR_MisuraRowDeleting(Me, New DRVEXPR_MisuraRowChangeEvent(CType(e.Row,DRVEXPR_MisuraRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveDRVEXPR_MisuraRow(ByVal row As DRVEXPR_MisuraRow)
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
            attribute2.FixedValue = "DRVEXPR_MisuraDataTable"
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
    Partial Public Class DRVEXPR_MisuraEnumeratoreDataTable
        Inherits Global.System.Data.TypedTableBase(Of DRVEXPR_MisuraEnumeratoreRow)
        
        Private columnIdMisuraEnumeratore As Global.System.Data.DataColumn
        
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
            Me.TableName = "DRVEXPR_MisuraEnumeratore"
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
        
    End Class
    
End Class
