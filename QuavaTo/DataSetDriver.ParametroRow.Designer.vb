Partial Public Class DataSetDriver
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DRVEXPR_MisuraRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetviBreveNull()
            Me(Me.tableDRVEXPR_Misura.viBreveColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class DRVEXPR_MisuraEnumeratoreRow
        Inherits Global.System.Data.DataRow
        
        Private tableDRVEXPR_MisuraEnumeratore As DRVEXPR_MisuraEnumeratoreDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_MisuraEnumeratore = CType(Me.Table,DRVEXPR_MisuraEnumeratoreDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMisuraEnumeratore() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_MisuraEnumeratore.IdMisuraEnumeratoreColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_MisuraEnumeratore.IdMisuraEnumeratoreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Valore() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_MisuraEnumeratore.ValoreColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_MisuraEnumeratore.ValoreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdDizionario() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_MisuraEnumeratore.IdDizionarioColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_MisuraEnumeratore.IdDizionarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Classe() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_MisuraEnumeratore.ClasseColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_MisuraEnumeratore.ClasseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property it() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_MisuraEnumeratore.itColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_MisuraEnumeratore.itColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property en() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_MisuraEnumeratore.enColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_MisuraEnumeratore.enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MisuraEnumeratore.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'DRVEXPR_MisuraEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MisuraEnumeratore.frColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MisuraEnumeratore.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'DRVEXPR_MisuraEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MisuraEnumeratore.plColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MisuraEnumeratore.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'DRVEXPR_MisuraEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MisuraEnumeratore.esColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MisuraEnumeratore.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'DRVEXPR_MisuraEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MisuraEnumeratore.ruColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MisuraEnumeratore.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'DRVEXPR_MisuraEnumeratore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MisuraEnumeratore.viColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MisuraEnumeratore.frColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetfrNull()
            Me(Me.tableDRVEXPR_MisuraEnumeratore.frColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MisuraEnumeratore.plColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetplNull()
            Me(Me.tableDRVEXPR_MisuraEnumeratore.plColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MisuraEnumeratore.esColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetesNull()
            Me(Me.tableDRVEXPR_MisuraEnumeratore.esColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MisuraEnumeratore.ruColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetruNull()
            Me(Me.tableDRVEXPR_MisuraEnumeratore.ruColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MisuraEnumeratore.viColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetviNull()
            Me(Me.tableDRVEXPR_MisuraEnumeratore.viColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class DRVEXPR_ModelloMisuraOfflineRow
        Inherits Global.System.Data.DataRow
        
        Private tableDRVEXPR_ModelloMisuraOffline As DRVEXPR_ModelloMisuraOfflineDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_ModelloMisuraOffline = CType(Me.Table,DRVEXPR_ModelloMisuraOfflineDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdModello() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_ModelloMisuraOffline.IdModelloColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_ModelloMisuraOffline.IdModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMisura() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_ModelloMisuraOffline.IdMisuraColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_ModelloMisuraOffline.IdMisuraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IndiceMisura() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_ModelloMisuraOffline.IndiceMisuraColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_ModelloMisuraOffline.IndiceMisuraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tipo() As Short
            Get
                Return CType(Me(Me.tableDRVEXPR_ModelloMisuraOffline.TipoColumn),Short)
            End Get
            Set
                Me(Me.tableDRVEXPR_ModelloMisuraOffline.TipoColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class DRVEXPR_ParametroRow
        Inherits Global.System.Data.DataRow
        
        Private tableDRVEXPR_Parametro As DRVEXPR_ParametroDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_Parametro = CType(Me.Table,DRVEXPR_ParametroDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdModelloParametro() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Parametro.IdModelloParametroColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.IdModelloParametroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdFamiglia() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.IdFamigliaColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdFamiglia' nella tabella 'DRVEXPR_Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.IdFamigliaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CodiceModello() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.CodiceModelloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceModello' nella tabella 'DRVEXPR_Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.CodiceModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdModello() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.IdModelloColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdModello' nella tabella 'DRVEXPR_Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.IdModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMenuParametro() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.IdMenuParametroColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMenuParametro' nella tabella 'DRVEXPR_Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.IdMenuParametroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMenuParametroCkb() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.IdMenuParametroCkbColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMenuParametroCkb' nella tabella 'DRVEXPR_Parametro' è DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.IdMenuParametroCkbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdParametro() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Parametro.IdParametroColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.IdParametroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UM() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.UMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'UM' nella tabella 'DRVEXPR_Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.UMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tipo() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Parametro.TipoColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.TipoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdIndirizzoParametro() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Parametro.IdIndirizzoParametroColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.IdIndirizzoParametroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CodiceParametro() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Parametro.CodiceParametroColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.CodiceParametroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IndirizzoModbus() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Parametro.IndirizzoModbusColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.IndirizzoModbusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lunghezza() As Short
            Get
                Return CType(Me(Me.tableDRVEXPR_Parametro.LunghezzaColumn),Short)
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.LunghezzaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Formato() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Parametro.FormatoColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.FormatoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdParametroEnumeratore() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.IdParametroEnumeratoreColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdParametroEnumeratore' nella tabella 'DRVEXPR_Parametro' è"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.IdParametroEnumeratoreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Scala() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.ScalaColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Scala' nella tabella 'DRVEXPR_Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.ScalaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValoreMin() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Parametro.ValoreMinColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.ValoreMinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValoreMax() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.ValoreMaxColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ValoreMax' nella tabella 'DRVEXPR_Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.ValoreMaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ValoreDefault() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Parametro.ValoreDefaultColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.ValoreDefaultColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LivelloAccesso() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Parametro.LivelloAccessoColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.LivelloAccessoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Indirizzo() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.IndirizzoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Indirizzo' nella tabella 'DRVEXPR_Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.IndirizzoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FunzioneScrittura() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.FunzioneScritturaColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'FunzioneScrittura' nella tabella 'DRVEXPR_Parametro' è DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.FunzioneScritturaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Mask() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Parametro.MaskColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Mask' nella tabella 'DRVEXPR_Parametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Parametro.MaskColumn) = value
            End Set
        End Property
    End Class
    
End Class
