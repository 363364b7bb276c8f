Partial Public Class DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MisuraDataTable
        Inherits Global.System.Data.TypedTableBase(Of MisuraRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IdDizionarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdDizionario
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClasseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClasse
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property itColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnit
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property enColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnen
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property frColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfr
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property plColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpl
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property esColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnes
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ruColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnru
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property viColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvi
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDDizionarioBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDDizionarioBreve
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClasseBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClasseBreve
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property itBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnitBreve
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property enBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnenBreve
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property frBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfrBreve
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property plBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnplBreve
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property esBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnesBreve
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ruBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnruBreve
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property viBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnviBreve
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As MisuraRow
            Get
                Return CType(Me.Rows(index),MisuraRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event MisuraRowChanging As MisuraRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event MisuraRowChanged As MisuraRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event MisuraRowDeleting As MisuraRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event MisuraRowDeleted As MisuraRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddMisuraRow(ByVal row As MisuraRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddMisuraRow( _
                    ByVal IdModelloMisura As Long,  _
                    ByVal IdFamiglia As Long,  _
                    ByVal CodiceModello As String,  _
                    ByVal IdModello As Long,  _
                    ByVal IdMenuMisura As Short,  _
                    ByVal IndicatoreDefault As String,  _
                    ByVal FSIndicatore As Long,  _
                    ByVal IdMisura As Long,  _
                    ByVal UM As String,  _
                    ByVal Log As Boolean,  _
                    ByVal Tipo As String,  _
                    ByVal Indicatori As String,  _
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
                    ByVal viBreve As String) As MisuraRow
            Dim rowMisuraRow As MisuraRow = CType(Me.NewRow,MisuraRow)
            Dim columnValuesArray() As Object = New Object() {IdModelloMisura, IdFamiglia, CodiceModello, IdModello, IdMenuMisura, IndicatoreDefault, FSIndicatore, IdMisura, UM, Log, Tipo, Indicatori, Scalabile, TipoArmonica, IndiceArmonica, FaseArmonica, IdIndirizzo, IdMisuraMin, IdMisuraMax, IdMisuraAvg, IndirizzoModbus, Lunghezza, Formato, Accesso, Scala, IdMisuraEnumeratore, Precisione, Mask, IdDizionario, Classe, it, en, fr, pl, es, ru, vi, IDDizionarioBreve, ClasseBreve, itBreve, enBreve, frBreve, plBreve, esBreve, ruBreve, viBreve}
            rowMisuraRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowMisuraRow)
            Return rowMisuraRow
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByIdModelloMisura(ByVal IdModelloMisura As Long) As MisuraRow
            Return CType(Me.Rows.Find(New Object() {IdModelloMisura}),MisuraRow)
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As MisuraDataTable = CType(MyBase.Clone,MisuraDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MisuraDataTable()
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnIdModelloMisura = MyBase.Columns("IdModelloMisura")
            Me.columnIdFamiglia = MyBase.Columns("IdFamiglia")
            Me.columnCodiceModello = MyBase.Columns("CodiceModello")
            Me.columnIdModello = MyBase.Columns("IdModello")
            Me.columnIdMenuMisura = MyBase.Columns("IdMenuMisura")
            Me.columnIndicatoreDefault = MyBase.Columns("IndicatoreDefault")
            Me.columnFSIndicatore = MyBase.Columns("FSIndicatore")
            Me.columnIdMisura = MyBase.Columns("IdMisura")
            Me.columnUM = MyBase.Columns("UM")
            Me.columnLog = MyBase.Columns("Log")
            Me.columnTipo = MyBase.Columns("Tipo")
            Me.columnIndicatori = MyBase.Columns("Indicatori")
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
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            Me.columnFSIndicatore = New Global.System.Data.DataColumn("FSIndicatore", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFSIndicatore)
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
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIdModelloMisura}, true))
            Me.columnIdModelloMisura.AllowDBNull = false
            Me.columnIdModelloMisura.Unique = true
            Me.columnCodiceModello.MaxLength = 50
            Me.columnIndicatoreDefault.MaxLength = 10
            Me.columnIdMisura.AllowDBNull = false
            Me.columnUM.MaxLength = 10
            Me.columnLog.AllowDBNull = false
            Me.columnTipo.MaxLength = 10
            Me.columnIndicatori.MaxLength = 25
            Me.columnScalabile.AllowDBNull = false
            Me.columnTipoArmonica.MaxLength = 5
            Me.columnIndiceArmonica.AllowDBNull = false
            Me.columnIdIndirizzo.AllowDBNull = false
            Me.columnIndirizzoModbus.MaxLength = 20
            Me.columnLunghezza.AllowDBNull = false
            Me.columnFormato.MaxLength = 10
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
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewMisuraRow() As MisuraRow
            Return CType(Me.NewRow,MisuraRow)
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MisuraRow(builder)
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MisuraRow)
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.MisuraRowChangedEvent) Is Nothing) Then
                RaiseEvent MisuraRowChanged(Me, New MisuraRowChangeEvent(CType(e.Row,MisuraRow), e.Action))
            End If
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.MisuraRowChangingEvent) Is Nothing) Then
                RaiseEvent MisuraRowChanging(Me, New MisuraRowChangeEvent(CType(e.Row,MisuraRow), e.Action))
            End If
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.MisuraRowDeletedEvent) Is Nothing) Then
                RaiseEvent MisuraRowDeleted(Me, New MisuraRowChangeEvent(CType(e.Row,MisuraRow), e.Action))
            End If
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.MisuraRowDeletingEvent) Is Nothing) Then
                RaiseEvent MisuraRowDeleting(Me, New MisuraRowChangeEvent(CType(e.Row,MisuraRow), e.Action))
            End If
        End Sub
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveMisuraRow(ByVal row As MisuraRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
