Option Strict Off
Option Explicit On

Partial Public Class DataSetDriver

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DRVEXPR_ModelloDataTable

        Private columnIdModello As Global.System.Data.DataColumn
        Private columnCodiceModello As Global.System.Data.DataColumn
        Private columnRevisioneDa As Global.System.Data.DataColumn
        Private columnRevisioneA As Global.System.Data.DataColumn
        Private columnIdFamiglia As Global.System.Data.DataColumn
        Private columnNomeFamiglia As Global.System.Data.DataColumn
        Private columnIdDizionario As Global.System.Data.DataColumn
        Private columnPuntatoreEventi As Global.System.Data.DataColumn
        Private columnContatoriEventi As Global.System.Data.DataColumn
        Private columnComandoReboot As Global.System.Data.DataColumn
        Private columnValoreReboot As Global.System.Data.DataColumn
        Private columnDownloadEventi As Global.System.Data.DataColumn
        Private columnIndirizzoModbusParametro As Global.System.Data.DataColumn
        Private columnCodice As Global.System.Data.DataColumn
        Private columnFunzioneLettura As Global.System.Data.DataColumn
        Private columnEventiMax As Global.System.Data.DataColumn
        Private columnEventiLength As Global.System.Data.DataColumn
        Private columnIRPort As Global.System.Data.DataColumn
        Private columnIdComandoResetEventi As Global.System.Data.DataColumn
        Private columnIndirizzoAbilitazioneAreaMemoriaModem As Global.System.Data.DataColumn
        Private columnValoreAbilitazioneAreaMemoriaModem As Global.System.Data.DataColumn
        Private columnIndirizzoSelezioneAreaMemoriaModem As Global.System.Data.DataColumn
        Private columnValoreSelezioneAreaMemoriaModem As Global.System.Data.DataColumn
        Private columnFwUpdateParametri As Global.System.Data.DataColumn
        Private columnIdTabellaConfigurazione As Global.System.Data.DataColumn
        Private columnit As Global.System.Data.DataColumn
        Private columnen As Global.System.Data.DataColumn
        Private columnfr As Global.System.Data.DataColumn
        Private columnpl As Global.System.Data.DataColumn
        Private columnes As Global.System.Data.DataColumn
        Private columnru As Global.System.Data.DataColumn
        Private columnvi As Global.System.Data.DataColumn
        Private columnIndirizzoMemoriaConfigurazione As Global.System.Data.DataColumn
        Private columnPswEn As Global.System.Data.DataColumn
        Private columnPswUser As Global.System.Data.DataColumn
        Private columnPswAdv As Global.System.Data.DataColumn
        Private columnCCPosPayload As Global.System.Data.DataColumn
        Private columnFCPosPayload As Global.System.Data.DataColumn
        Private columnCustomerCode As Global.System.Data.DataColumn
        Private columnCodiceFamiglia As Global.System.Data.DataColumn
        Private columnIdModelloMisuraParAuth As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "DRVEXPR_Modello"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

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

        Public ReadOnly Property NomeFamigliaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNomeFamiglia
            End Get
        End Property

        Public ReadOnly Property IdDizionarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdDizionario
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

        Public ReadOnly Property IndirizzoMemoriaConfigurazioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndirizzoMemoriaConfigurazione
            End Get
        End Property
    End Class

    Partial Public Class DRVEXPR_MenuParametroCkbDataTable

        Public ReadOnly Property bitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbit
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

        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DRVEXPR_MenuParametroCkbDataTable = CType(MyBase.Clone,DRVEXPR_MenuParametroCkbDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DRVEXPR_MenuParametroCkbDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnIdMenuParametroCkb = MyBase.Columns("IdMenuParametroCkb")
            Me.columnbit = MyBase.Columns("bit")
            Me.columnit = MyBase.Columns("it")
            Me.columnen = MyBase.Columns("en")
            Me.columnfr = MyBase.Columns("fr")
            Me.columnpl = MyBase.Columns("pl")
            Me.columnes = MyBase.Columns("es")
            Me.columnru = MyBase.Columns("ru")
            Me.columnvi = MyBase.Columns("vi")
        End Sub

        Private Sub InitClass()
            Me.columnIdMenuParametroCkb = New Global.System.Data.DataColumn("IdMenuParametroCkb", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdMenuParametroCkb)
            Me.columnbit = New Global.System.Data.DataColumn("bit", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbit)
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
            Me.columnIdMenuParametroCkb.AllowDBNull = false
            Me.columnbit.AllowDBNull = false
            Me.columnit.AllowDBNull = false
            Me.columnen.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DRVEXPR_MenuParametroCkbRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DRVEXPR_MenuParametroCkbRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DRVEXPR_MenuParametroCkbRowChangedEvent) Is Nothing) Then
                RaiseEvent DRVEXPR_MenuParametroCkbRowChanged(Me, New DRVEXPR_MenuParametroCkbRowChangeEvent(CType(e.Row,DRVEXPR_MenuParametroCkbRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DRVEXPR_MenuParametroCkbRowChangingEvent) Is Nothing) Then
                RaiseEvent DRVEXPR_MenuParametroCkbRowChanging(Me, New DRVEXPR_MenuParametroCkbRowChangeEvent(CType(e.Row,DRVEXPR_MenuParametroCkbRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DRVEXPR_MenuParametroCkbRowDeletedEvent) Is Nothing) Then
                RaiseEvent DRVEXPR_MenuParametroCkbRowDeleted(Me, New DRVEXPR_MenuParametroCkbRowChangeEvent(CType(e.Row,DRVEXPR_MenuParametroCkbRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DRVEXPR_MenuParametroCkbRowDeletingEvent) Is Nothing) Then
                RaiseEvent DRVEXPR_MenuParametroCkbRowDeleting(Me, New DRVEXPR_MenuParametroCkbRowChangeEvent(CType(e.Row,DRVEXPR_MenuParametroCkbRow), e.Action))
            End If
        End Sub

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
            attribute2.FixedValue = "DRVEXPR_MenuParametroCkbDataTable"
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
    <Global.System.Serializable()>  _
    Public Class DRVEXPR_MenuParametroSottomenuDataTable
        Inherits Global.System.Data.TypedTableBase(Of DRVEXPR_MenuParametroSottomenuRow)

        Private columnIdFamiglia As Global.System.Data.DataColumn
        Private columnCodiceModello As Global.System.Data.DataColumn
        Private columnIdModello As Global.System.Data.DataColumn
        Private columnCodice As Global.System.Data.DataColumn
        Private columnSottoCodice As Global.System.Data.DataColumn
        Private columnit As Global.System.Data.DataColumn
        Private columnen As Global.System.Data.DataColumn
        Private columnfr As Global.System.Data.DataColumn
        Private columnpl As Global.System.Data.DataColumn
        Private columnes As Global.System.Data.DataColumn
        Private columnru As Global.System.Data.DataColumn
        Private columnvi As Global.System.Data.DataColumn
        Private columnId As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "DRVEXPR_MenuParametroSottomenu"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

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

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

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

        Public ReadOnly Property CodiceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCodice
            End Get
        End Property

        Public ReadOnly Property SottoCodiceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSottoCodice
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

        Public ReadOnly Property IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnId
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DRVEXPR_MenuParametroSottomenuDataTable = CType(MyBase.Clone,DRVEXPR_MenuParametroSottomenuDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DRVEXPR_MenuParametroSottomenuDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnIdFamiglia = MyBase.Columns("IdFamiglia")
            Me.columnCodiceModello = MyBase.Columns("CodiceModello")
            Me.columnIdModello = MyBase.Columns("IdModello")
            Me.columnCodice = MyBase.Columns("Codice")
            Me.columnSottoCodice = MyBase.Columns("SottoCodice")
            Me.columnit = MyBase.Columns("it")
            Me.columnen = MyBase.Columns("en")
            Me.columnfr = MyBase.Columns("fr")
            Me.columnpl = MyBase.Columns("pl")
            Me.columnes = MyBase.Columns("es")
            Me.columnru = MyBase.Columns("ru")
            Me.columnvi = MyBase.Columns("vi")
            Me.columnId = MyBase.Columns("Id")
        End Sub

        Private Sub InitClass()
            Me.columnIdFamiglia = New Global.System.Data.DataColumn("IdFamiglia", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdFamiglia)
            Me.columnCodiceModello = New Global.System.Data.DataColumn("CodiceModello", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceModello)
            Me.columnIdModello = New Global.System.Data.DataColumn("IdModello", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdModello)
            Me.columnCodice = New Global.System.Data.DataColumn("Codice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodice)
            Me.columnSottoCodice = New Global.System.Data.DataColumn("SottoCodice", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSottoCodice)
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
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
            Me.columnit.AllowDBNull = false
            Me.columnen.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DRVEXPR_MenuParametroSottomenuRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DRVEXPR_MenuParametroSottomenuRow)
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DRVEXPR_MisuraDataTable

        Private columnIdModelloMisura As Global.System.Data.DataColumn
        Private columnIdFamiglia As Global.System.Data.DataColumn
        Private columnCodiceModello As Global.System.Data.DataColumn
        Private columnIdModello As Global.System.Data.DataColumn
        Private columnIdMenuMisura As Global.System.Data.DataColumn
        Private columnIndicatoreDefault As Global.System.Data.DataColumn
        Private columnIdMisura As Global.System.Data.DataColumn
        Private columnUM As Global.System.Data.DataColumn
        Private columnLog As Global.System.Data.DataColumn
        Private columnTipo As Global.System.Data.DataColumn
        Private columnIndicatori As Global.System.Data.DataColumn
        Private columnFSIndicatore As Global.System.Data.DataColumn
        Private columnScalabile As Global.System.Data.DataColumn
        Private columnTipoArmonica As Global.System.Data.DataColumn
        Private columnIndiceArmonica As Global.System.Data.DataColumn
        Private columnFaseArmonica As Global.System.Data.DataColumn
        Private columnIdIndirizzo As Global.System.Data.DataColumn
        Private columnIdMisuraMin As Global.System.Data.DataColumn
        Private columnIdMisuraMax As Global.System.Data.DataColumn
        Private columnIdMisuraAvg As Global.System.Data.DataColumn
        Private columnIndirizzoModbus As Global.System.Data.DataColumn
        Private columnLunghezza As Global.System.Data.DataColumn
        Private columnFormato As Global.System.Data.DataColumn
        Private columnAccesso As Global.System.Data.DataColumn
        Private columnScala As Global.System.Data.DataColumn
        Private columnIdMisuraEnumeratore As Global.System.Data.DataColumn
        Private columnPrecisione As Global.System.Data.DataColumn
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
        Private columnIDDizionarioBreve As Global.System.Data.DataColumn
        Private columnClasseBreve As Global.System.Data.DataColumn
        Private columnitBreve As Global.System.Data.DataColumn
        Private columnenBreve As Global.System.Data.DataColumn
        Private columnfrBreve As Global.System.Data.DataColumn
        Private columnplBreve As Global.System.Data.DataColumn
        Private columnesBreve As Global.System.Data.DataColumn
        Private columnruBreve As Global.System.Data.DataColumn
        Private columnviBreve As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "DRVEXPR_Misura"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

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

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        Public ReadOnly Property IdModelloMisuraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdModelloMisura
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

        Public ReadOnly Property IdMenuMisuraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdMenuMisura
            End Get
        End Property

        Public ReadOnly Property IndicatoreDefaultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndicatoreDefault
            End Get
        End Property

        Public ReadOnly Property IdMisuraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdMisura
            End Get
        End Property

        Public ReadOnly Property UMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUM
            End Get
        End Property

        Public ReadOnly Property LogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLog
            End Get
        End Property

        Public ReadOnly Property TipoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipo
            End Get
        End Property

        Public ReadOnly Property IndicatoriColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndicatori
            End Get
        End Property

        Public ReadOnly Property FSIndicatoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFSIndicatore
            End Get
        End Property

        Public ReadOnly Property ScalabileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScalabile
            End Get
        End Property

        Public ReadOnly Property TipoArmonicaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoArmonica
            End Get
        End Property

        Public ReadOnly Property IndiceArmonicaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndiceArmonica
            End Get
        End Property

        Public ReadOnly Property FaseArmonicaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFaseArmonica
            End Get
        End Property

        Public ReadOnly Property IdIndirizzoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdIndirizzo
            End Get
        End Property

        Public ReadOnly Property IdMisuraMinColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdMisuraMin
            End Get
        End Property

        Public ReadOnly Property IdMisuraMaxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdMisuraMax
            End Get
        End Property

        Public ReadOnly Property IdMisuraAvgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdMisuraAvg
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

        Public ReadOnly Property AccessoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccesso
            End Get
        End Property

        Public ReadOnly Property ScalaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScala
            End Get
        End Property

        Public ReadOnly Property IdMisuraEnumeratoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdMisuraEnumeratore
            End Get
        End Property

        Public ReadOnly Property PrecisioneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrecisione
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

        Public ReadOnly Property IDDizionarioBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDDizionarioBreve
            End Get
        End Property

        Public ReadOnly Property ClasseBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClasseBreve
            End Get
        End Property

        Public ReadOnly Property itBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnitBreve
            End Get
        End Property

        Public ReadOnly Property enBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnenBreve
            End Get
        End Property

        Public ReadOnly Property frBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfrBreve
            End Get
        End Property

        Public ReadOnly Property plBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnplBreve
            End Get
        End Property

        Public ReadOnly Property esBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnesBreve
            End Get
        End Property

        Public ReadOnly Property ruBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnruBreve
            End Get
        End Property

        Public ReadOnly Property viBreveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnviBreve
            End Get
        End Property
    End Class

    Partial Public Class DRVEXPR_MisuraEnumeratoreDataTable

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        Public ReadOnly Property IdMisuraEnumeratoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdMisuraEnumeratore
            End Get
        End Property

        Public ReadOnly Property ValoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValore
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

        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DRVEXPR_MisuraEnumeratoreDataTable = CType(MyBase.Clone,DRVEXPR_MisuraEnumeratoreDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DRVEXPR_MisuraEnumeratoreDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnIdMisuraEnumeratore = MyBase.Columns("IdMisuraEnumeratore")
            Me.columnValore = MyBase.Columns("Valore")
            Me.columnIdDizionario = MyBase.Columns("IdDizionario")
            Me.columnClasse = MyBase.Columns("Classe")
            Me.columnit = MyBase.Columns("it")
            Me.columnen = MyBase.Columns("en")
            Me.columnfr = MyBase.Columns("fr")
            Me.columnpl = MyBase.Columns("pl")
            Me.columnes = MyBase.Columns("es")
            Me.columnru = MyBase.Columns("ru")
            Me.columnvi = MyBase.Columns("vi")
        End Sub

        Private Sub InitClass()
            Me.columnIdMisuraEnumeratore = New Global.System.Data.DataColumn("IdMisuraEnumeratore", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdMisuraEnumeratore)
            Me.columnValore = New Global.System.Data.DataColumn("Valore", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValore)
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
            Me.columnIdMisuraEnumeratore.AllowDBNull = false
            Me.columnValore.AllowDBNull = false
            Me.columnIdDizionario.AllowDBNull = false
            Me.columnClasse.AllowDBNull = false
            Me.columnit.AllowDBNull = false
            Me.columnen.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DRVEXPR_MisuraEnumeratoreRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DRVEXPR_MisuraEnumeratoreRow)
        End Function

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
            attribute2.FixedValue = "DRVEXPR_MisuraEnumeratoreDataTable"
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
    <Global.System.Serializable()>  _
    Public Class DRVEXPR_ModelloMisuraOfflineDataTable
        Inherits Global.System.Data.TypedTableBase(Of DRVEXPR_ModelloMisuraOfflineRow)

        Private columnIdModello As Global.System.Data.DataColumn
        Private columnIdMisura As Global.System.Data.DataColumn
        Private columnIndiceMisura As Global.System.Data.DataColumn
        Private columnTipo As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "DRVEXPR_ModelloMisuraOffline"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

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

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        Public ReadOnly Property IdModelloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdModello
            End Get
        End Property

        Public ReadOnly Property IdMisuraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdMisura
            End Get
        End Property

        Public ReadOnly Property IndiceMisuraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndiceMisura
            End Get
        End Property

        Public ReadOnly Property TipoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipo
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DRVEXPR_ModelloMisuraOfflineDataTable = CType(MyBase.Clone,DRVEXPR_ModelloMisuraOfflineDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DRVEXPR_ModelloMisuraOfflineDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnIdModello = MyBase.Columns("IdModello")
            Me.columnIdMisura = MyBase.Columns("IdMisura")
            Me.columnIndiceMisura = MyBase.Columns("IndiceMisura")
            Me.columnTipo = MyBase.Columns("Tipo")
        End Sub

        Private Sub InitClass()
            Me.columnIdModello = New Global.System.Data.DataColumn("IdModello", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdModello)
            Me.columnIdMisura = New Global.System.Data.DataColumn("IdMisura", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdMisura)
            Me.columnIndiceMisura = New Global.System.Data.DataColumn("IndiceMisura", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndiceMisura)
            Me.columnTipo = New Global.System.Data.DataColumn("Tipo", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipo)
            Me.columnIdModello.AllowDBNull = false
            Me.columnIdMisura.AllowDBNull = false
            Me.columnIndiceMisura.AllowDBNull = false
            Me.columnTipo.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DRVEXPR_ModelloMisuraOfflineRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DRVEXPR_ModelloMisuraOfflineRow)
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DRVEXPR_ParametroDataTable

        Public Sub New()
            MyBase.New
            Me.TableName = "DRVEXPR_Parametro"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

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

        Public Event DRVEXPR_ParametroRowChanging As DRVEXPR_ParametroRowChangeEventHandler
        Public Event DRVEXPR_ParametroRowChanged As DRVEXPR_ParametroRowChangeEventHandler
        Public Event DRVEXPR_ParametroRowDeleting As DRVEXPR_ParametroRowChangeEventHandler
        Public Event DRVEXPR_ParametroRowDeleted As DRVEXPR_ParametroRowChangeEventHandler

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DRVEXPR_ParametroDataTable = CType(MyBase.Clone,DRVEXPR_ParametroDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DRVEXPR_ParametroDataTable()
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable()>  _
    Public Class DRVEXPR_PaginaIndicatoreDataTable
        Inherits Global.System.Data.TypedTableBase(Of DRVEXPR_PaginaIndicatoreRow)

        Private columnId As Global.System.Data.DataColumn
        Private columnIdScenario As Global.System.Data.DataColumn
        Private columnNomeFamiglia As Global.System.Data.DataColumn
        Private columnCodiceModello As Global.System.Data.DataColumn
        Private columnIdModello As Global.System.Data.DataColumn
        Private columnit As Global.System.Data.DataColumn
        Private columnen As Global.System.Data.DataColumn
        Private columnfr As Global.System.Data.DataColumn
        Private columnpl As Global.System.Data.DataColumn
        Private columnes As Global.System.Data.DataColumn
        Private columnru As Global.System.Data.DataColumn
        Private columnvi As Global.System.Data.DataColumn
        Private columnDescrizionePagina As Global.System.Data.DataColumn
        Private columnTipoIndicatore As Global.System.Data.DataColumn
        Private columnIdPagina As Global.System.Data.DataColumn
        Private columnIdMisura As Global.System.Data.DataColumn
        Private columnIdDispositivo As Global.System.Data.DataColumn
        Private columnX As Global.System.Data.DataColumn
        Private columnY As Global.System.Data.DataColumn
        Private columnMostraUDM As Global.System.Data.DataColumn
        Private columnMostraDescrizione As Global.System.Data.DataColumn
        Private columnMostraHiLow As Global.System.Data.DataColumn
        Private columnCustomDescrizione As Global.System.Data.DataColumn
        Private columnCustomMax As Global.System.Data.DataColumn
        Private columnCustomMin As Global.System.Data.DataColumn
        Private columnComando As Global.System.Data.DataColumn
        Private columnParametro As Global.System.Data.DataColumn
        Private columnCustomUM As Global.System.Data.DataColumn
        Private columnColoreBackground As Global.System.Data.DataColumn
        Private columnUrlImmagine As Global.System.Data.DataColumn
        Private columnLarghezza As Global.System.Data.DataColumn
        Private columnAltezza As Global.System.Data.DataColumn
        Private columnColoreForeground As Global.System.Data.DataColumn
        Private columnDimensioneFont As Global.System.Data.DataColumn
        Private columnSpessoreBordo As Global.System.Data.DataColumn
        Private columnCustomValoreNominale As Global.System.Data.DataColumn
        Private column_Z_order As Global.System.Data.DataColumn
        Private columnIdLog As Global.System.Data.DataColumn
        Private columnIdCampoCalcolato As Global.System.Data.DataColumn
        Private columnIdGrafico As Global.System.Data.DataColumn
        Private columnGraficoIntervallo As Global.System.Data.DataColumn
        Private columnTipoArmoniche As Global.System.Data.DataColumn
        Private columnDimensione As Global.System.Data.DataColumn
        Private columnTrasparenza As Global.System.Data.DataColumn
        Private columnUrl As Global.System.Data.DataColumn
        Private columnLatitudine As Global.System.Data.DataColumn
        Private columnLongitudine As Global.System.Data.DataColumn
        Private columnZoom As Global.System.Data.DataColumn
        Private columnIsDelta As Global.System.Data.DataColumn
        Private columnIdFont As Global.System.Data.DataColumn
        Private columnGraficoUM As Global.System.Data.DataColumn
        Private columnPasso As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "DRVEXPR_PaginaIndicatore"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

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

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        Public ReadOnly Property IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnId
            End Get
        End Property

        Public ReadOnly Property IdScenarioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdScenario
            End Get
        End Property

        Public ReadOnly Property NomeFamigliaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNomeFamiglia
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

        Public ReadOnly Property DescrizionePaginaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescrizionePagina
            End Get
        End Property

        Public ReadOnly Property TipoIndicatoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTipoIndicatore
            End Get
        End Property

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

        Public ReadOnly Property _Z_orderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column_Z_order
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

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DRVEXPR_PaginaIndicatoreDataTable = CType(MyBase.Clone,DRVEXPR_PaginaIndicatoreDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DRVEXPR_PaginaIndicatoreDataTable()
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
            Me.column_Z_order = MyBase.Columns("Z-order")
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

        Private Sub InitClass()
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
            Me.columnIdScenario = New Global.System.Data.DataColumn("IdScenario", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdScenario)
            Me.columnNomeFamiglia = New Global.System.Data.DataColumn("NomeFamiglia", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNomeFamiglia)
            Me.columnCodiceModello = New Global.System.Data.DataColumn("CodiceModello", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCodiceModello)
            Me.columnIdModello = New Global.System.Data.DataColumn("IdModello", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdModello)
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
            Me.columnDescrizionePagina = New Global.System.Data.DataColumn("DescrizionePagina", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescrizionePagina)
            Me.columnTipoIndicatore = New Global.System.Data.DataColumn("TipoIndicatore", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoIndicatore)
            Me.columnIdPagina = New Global.System.Data.DataColumn("IdPagina", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdPagina)
            Me.columnIdMisura = New Global.System.Data.DataColumn("IdMisura", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdMisura)
            Me.columnIdDispositivo = New Global.System.Data.DataColumn("IdDispositivo", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdDispositivo)
            Me.columnX = New Global.System.Data.DataColumn("X", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnX)
            Me.columnY = New Global.System.Data.DataColumn("Y", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnY)
            Me.columnMostraUDM = New Global.System.Data.DataColumn("MostraUDM", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMostraUDM)
            Me.columnMostraDescrizione = New Global.System.Data.DataColumn("MostraDescrizione", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMostraDescrizione)
            Me.columnMostraHiLow = New Global.System.Data.DataColumn("MostraHiLow", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMostraHiLow)
            Me.columnCustomDescrizione = New Global.System.Data.DataColumn("CustomDescrizione", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomDescrizione)
            Me.columnCustomMax = New Global.System.Data.DataColumn("CustomMax", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomMax)
            Me.columnCustomMin = New Global.System.Data.DataColumn("CustomMin", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomMin)
            Me.columnComando = New Global.System.Data.DataColumn("Comando", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComando)
            Me.columnParametro = New Global.System.Data.DataColumn("Parametro", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParametro)
            Me.columnCustomUM = New Global.System.Data.DataColumn("CustomUM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomUM)
            Me.columnColoreBackground = New Global.System.Data.DataColumn("ColoreBackground", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColoreBackground)
            Me.columnUrlImmagine = New Global.System.Data.DataColumn("UrlImmagine", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUrlImmagine)
            Me.columnLarghezza = New Global.System.Data.DataColumn("Larghezza", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLarghezza)
            Me.columnAltezza = New Global.System.Data.DataColumn("Altezza", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAltezza)
            Me.columnColoreForeground = New Global.System.Data.DataColumn("ColoreForeground", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColoreForeground)
            Me.columnDimensioneFont = New Global.System.Data.DataColumn("DimensioneFont", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDimensioneFont)
            Me.columnSpessoreBordo = New Global.System.Data.DataColumn("SpessoreBordo", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpessoreBordo)
            Me.columnCustomValoreNominale = New Global.System.Data.DataColumn("CustomValoreNominale", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomValoreNominale)
            Me.column_Z_order = New Global.System.Data.DataColumn("Z-order", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_Z_order)
            Me.columnIdLog = New Global.System.Data.DataColumn("IdLog", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdLog)
            Me.columnIdCampoCalcolato = New Global.System.Data.DataColumn("IdCampoCalcolato", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdCampoCalcolato)
            Me.columnIdGrafico = New Global.System.Data.DataColumn("IdGrafico", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdGrafico)
            Me.columnGraficoIntervallo = New Global.System.Data.DataColumn("GraficoIntervallo", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGraficoIntervallo)
            Me.columnTipoArmoniche = New Global.System.Data.DataColumn("TipoArmoniche", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTipoArmoniche)
            Me.columnDimensione = New Global.System.Data.DataColumn("Dimensione", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDimensione)
            Me.columnTrasparenza = New Global.System.Data.DataColumn("Trasparenza", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTrasparenza)
            Me.columnUrl = New Global.System.Data.DataColumn("Url", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUrl)
            Me.columnLatitudine = New Global.System.Data.DataColumn("Latitudine", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLatitudine)
            Me.columnLongitudine = New Global.System.Data.DataColumn("Longitudine", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLongitudine)
            Me.columnZoom = New Global.System.Data.DataColumn("Zoom", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZoom)
            Me.columnIsDelta = New Global.System.Data.DataColumn("IsDelta", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsDelta)
            Me.columnIdFont = New Global.System.Data.DataColumn("IdFont", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdFont)
            Me.columnGraficoUM = New Global.System.Data.DataColumn("GraficoUM", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGraficoUM)
            Me.columnPasso = New Global.System.Data.DataColumn("Passo", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPasso)
            Me.columnId.AllowDBNull = false
            Me.columnIdScenario.AllowDBNull = false
            Me.columnit.AllowDBNull = false
            Me.columnen.AllowDBNull = false
            Me.columnDescrizionePagina.AllowDBNull = false
            Me.columnTipoIndicatore.AllowDBNull = false
            Me.columnIdPagina.AllowDBNull = false
            Me.column_Z_order.AllowDBNull = false
            Me.columnDimensione.AllowDBNull = false
            Me.columnTrasparenza.AllowDBNull = false
            Me.columnIsDelta.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DRVEXPR_PaginaIndicatoreRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DRVEXPR_PaginaIndicatoreRow)
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable()>  _
    Public Class DRVEXPR_EnumeratoreImmagineDataTable
        Inherits Global.System.Data.TypedTableBase(Of DRVEXPR_EnumeratoreImmagineRow)

        Private columnIdIndicatore As Global.System.Data.DataColumn
        Private columnValue As Global.System.Data.DataColumn
        Private columnImageUrl As Global.System.Data.DataColumn
        Private columnDescrizioneCustom As Global.System.Data.DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "DRVEXPR_EnumeratoreImmagine"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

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

        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        Public ReadOnly Property IdIndicatoreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIdIndicatore
            End Get
        End Property

        Public ReadOnly Property ValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValue
            End Get
        End Property

        Public ReadOnly Property ImageUrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImageUrl
            End Get
        End Property

        Public ReadOnly Property DescrizioneCustomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescrizioneCustom
            End Get
        End Property

        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DRVEXPR_EnumeratoreImmagineDataTable = CType(MyBase.Clone,DRVEXPR_EnumeratoreImmagineDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DRVEXPR_EnumeratoreImmagineDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnIdIndicatore = MyBase.Columns("IdIndicatore")
            Me.columnValue = MyBase.Columns("Value")
            Me.columnImageUrl = MyBase.Columns("ImageUrl")
            Me.columnDescrizioneCustom = MyBase.Columns("DescrizioneCustom")
        End Sub

        Private Sub InitClass()
            Me.columnIdIndicatore = New Global.System.Data.DataColumn("IdIndicatore", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdIndicatore)
            Me.columnValue = New Global.System.Data.DataColumn("Value", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue)
            Me.columnImageUrl = New Global.System.Data.DataColumn("ImageUrl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImageUrl)
            Me.columnDescrizioneCustom = New Global.System.Data.DataColumn("DescrizioneCustom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescrizioneCustom)
            Me.columnIdIndicatore.AllowDBNull = false
            Me.columnValue.AllowDBNull = false
            Me.columnImageUrl.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DRVEXPR_EnumeratoreImmagineRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DRVEXPR_EnumeratoreImmagineRow)
        End Function
    End Class

End Class
