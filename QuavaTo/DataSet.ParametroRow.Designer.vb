Option Strict Off
Option Explicit On

Partial Public Class DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MisuraEnumeratoreRow
        Inherits Global.System.Data.DataRow
        
        Private tableMisuraEnumeratore As MisuraEnumeratoreDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisuraEnumeratore.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'MisuraEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisuraEnumeratore.viColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableMisuraEnumeratore.frColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetfrNull()
            Me(Me.tableMisuraEnumeratore.frColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableMisuraEnumeratore.plColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetplNull()
            Me(Me.tableMisuraEnumeratore.plColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableMisuraEnumeratore.esColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetesNull()
            Me(Me.tableMisuraEnumeratore.esColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableMisuraEnumeratore.ruColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetruNull()
            Me(Me.tableMisuraEnumeratore.ruColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableMisuraEnumeratore.viColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetviNull()
            Me(Me.tableMisuraEnumeratore.viColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ModelloMisuraOfflineRow
        Inherits Global.System.Data.DataRow
        
        Private tableModelloMisuraOffline As ModelloMisuraOfflineDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableModelloMisuraOffline = CType(Me.Table,ModelloMisuraOfflineDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdModello() As Long
            Get
                Return CType(Me(Me.tableModelloMisuraOffline.IdModelloColumn),Long)
            End Get
            Set
                Me(Me.tableModelloMisuraOffline.IdModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMisura() As Long
            Get
                Return CType(Me(Me.tableModelloMisuraOffline.IdMisuraColumn),Long)
            End Get
            Set
                Me(Me.tableModelloMisuraOffline.IdMisuraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IndiceMisura() As Long
            Get
                Return CType(Me(Me.tableModelloMisuraOffline.IndiceMisuraColumn),Long)
            End Get
            Set
                Me(Me.tableModelloMisuraOffline.IndiceMisuraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tipo() As Short
            Get
                Return CType(Me(Me.tableModelloMisuraOffline.TipoColumn),Short)
            End Get
            Set
                Me(Me.tableModelloMisuraOffline.TipoColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ParametroRow
        Inherits Global.System.Data.DataRow
        
        Private tableParametro As ParametroDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableParametro = CType(Me.Table,ParametroDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdModelloParametro() As Long
            Get
                Return CType(Me(Me.tableParametro.IdModelloParametroColumn),Long)
            End Get
            Set
                Me(Me.tableParametro.IdModelloParametroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdFamiglia() As Long
            Get
                Try 
                    Return CType(Me(Me.tableParametro.IdFamigliaColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdFamiglia' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.IdFamigliaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CodiceModello() As String
            Get
                Try 
                    Return CType(Me(Me.tableParametro.CodiceModelloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceModello' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.CodiceModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdModello() As Long
            Get
                Try 
                    Return CType(Me(Me.tableParametro.IdModelloColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdModello' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.IdModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMenuParametro() As Long
            Get
                Try 
                    Return CType(Me(Me.tableParametro.IdMenuParametroColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMenuParametro' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.IdMenuParametroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMenuParametroCkb() As Long
            Get
                Try 
                    Return CType(Me(Me.tableParametro.IdMenuParametroCkbColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMenuParametroCkb' nella tabella 'Parametro' è DBNull" & _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.IdMenuParametroCkbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdParametro() As Long
            Get
                Return CType(Me(Me.tableParametro.IdParametroColumn),Long)
            End Get
            Set
                Me(Me.tableParametro.IdParametroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UM() As String
            Get
                Try 
                    Return CType(Me(Me.tableParametro.UMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'UM' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.UMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tipo() As String
            Get
                Return CType(Me(Me.tableParametro.TipoColumn),String)
            End Get
            Set
                Me(Me.tableParametro.TipoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdIndirizzoParametro() As Long
            Get
                Return CType(Me(Me.tableParametro.IdIndirizzoParametroColumn),Long)
            End Get
            Set
                Me(Me.tableParametro.IdIndirizzoParametroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CodiceParametro() As String
            Get
                Return CType(Me(Me.tableParametro.CodiceParametroColumn),String)
            End Get
            Set
                Me(Me.tableParametro.CodiceParametroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IndirizzoModbus() As String
            Get
                Return CType(Me(Me.tableParametro.IndirizzoModbusColumn),String)
            End Get
            Set
                Me(Me.tableParametro.IndirizzoModbusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lunghezza() As Short
            Get
                Return CType(Me(Me.tableParametro.LunghezzaColumn),Short)
            End Get
            Set
                Me(Me.tableParametro.LunghezzaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Formato() As String
            Get
                Return CType(Me(Me.tableParametro.FormatoColumn),String)
            End Get
            Set
                Me(Me.tableParametro.FormatoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdParametroEnumeratore() As Long
            Get
                Try 
                    Return CType(Me(Me.tableParametro.IdParametroEnumeratoreColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdParametroEnumeratore' nella tabella 'Parametro' è DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.IdParametroEnumeratoreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Scala() As Long
            Get
                Try 
                    Return CType(Me(Me.tableParametro.ScalaColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Scala' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.ScalaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValoreMin() As Long
            Get
                Return CType(Me(Me.tableParametro.ValoreMinColumn),Long)
            End Get
            Set
                Me(Me.tableParametro.ValoreMinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValoreMax() As Long
            Get
                Try 
                    Return CType(Me(Me.tableParametro.ValoreMaxColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ValoreMax' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.ValoreMaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValoreDefault() As String
            Get
                Return CType(Me(Me.tableParametro.ValoreDefaultColumn),String)
            End Get
            Set
                Me(Me.tableParametro.ValoreDefaultColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LivelloAccesso() As String
            Get
                Return CType(Me(Me.tableParametro.LivelloAccessoColumn),String)
            End Get
            Set
                Me(Me.tableParametro.LivelloAccessoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Indirizzo() As String
            Get
                Try 
                    Return CType(Me(Me.tableParametro.IndirizzoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Indirizzo' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.IndirizzoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FunzioneScrittura() As Short
            Get
                Try 
                    Return CType(Me(Me.tableParametro.FunzioneScritturaColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'FunzioneScrittura' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.FunzioneScritturaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Mask() As String
            Get
                Try 
                    Return CType(Me(Me.tableParametro.MaskColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Mask' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.MaskColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdDizionario() As String
            Get
                Return CType(Me(Me.tableParametro.IdDizionarioColumn),String)
            End Get
            Set
                Me(Me.tableParametro.IdDizionarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Classe() As String
            Get
                Return CType(Me(Me.tableParametro.ClasseColumn),String)
            End Get
            Set
                Me(Me.tableParametro.ClasseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property it() As String
            Get
                Return CType(Me(Me.tableParametro.itColumn),String)
            End Get
            Set
                Me(Me.tableParametro.itColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property en() As String
            Get
                Return CType(Me(Me.tableParametro.enColumn),String)
            End Get
            Set
                Me(Me.tableParametro.enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tableParametro.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.frColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tableParametro.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.plColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tableParametro.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.esColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tableParametro.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.ruColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableParametro.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.viColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Psw() As Long
            Get
                Try 
                    Return CType(Me(Me.tableParametro.PswColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Psw' nella tabella 'Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableParametro.PswColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIdFamigliaNull() As Boolean
            Return Me.IsNull(Me.tableParametro.IdFamigliaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIdFamigliaNull()
            Me(Me.tableParametro.IdFamigliaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCodiceModelloNull() As Boolean
            Return Me.IsNull(Me.tableParametro.CodiceModelloColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCodiceModelloNull()
            Me(Me.tableParametro.CodiceModelloColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIdModelloNull() As Boolean
            Return Me.IsNull(Me.tableParametro.IdModelloColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIdModelloNull()
            Me(Me.tableParametro.IdModelloColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIdMenuParametroNull() As Boolean
            Return Me.IsNull(Me.tableParametro.IdMenuParametroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIdMenuParametroNull()
            Me(Me.tableParametro.IdMenuParametroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIdMenuParametroCkbNull() As Boolean
            Return Me.IsNull(Me.tableParametro.IdMenuParametroCkbColumn)
        End Function
        
    End Class
    
    
End Class
