Option Strict Off
Option Explicit On

Partial Public Class DataSetDriver
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DRVEXPR_MenuParametroRow
        Inherits Global.System.Data.DataRow
        
        Private tableDRVEXPR_MenuParametro As DRVEXPR_MenuParametroDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametro.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'DRVEXPR_MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametro.frColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametro.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'DRVEXPR_MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametro.plColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametro.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'DRVEXPR_MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametro.esColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametro.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'DRVEXPR_MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametro.ruColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametro.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'DRVEXPR_MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametro.viColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Gruppo() As Short
            Get
                Return CType(Me(Me.tableDRVEXPR_MenuParametro.GruppoColumn),Short)
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametro.GruppoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Id() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametro.IdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Id' nella tabella 'DRVEXPR_MenuParametro' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametro.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIdFamigliaNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametro.IdFamigliaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIdFamigliaNull()
            Me(Me.tableDRVEXPR_MenuParametro.IdFamigliaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCodiceModelloNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametro.CodiceModelloColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCodiceModelloNull()
            Me(Me.tableDRVEXPR_MenuParametro.CodiceModelloColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIdModelloNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametro.IdModelloColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIdModelloNull()
            Me(Me.tableDRVEXPR_MenuParametro.IdModelloColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCodiceNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametro.CodiceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCodiceNull()
            Me(Me.tableDRVEXPR_MenuParametro.CodiceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametro.frColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetfrNull()
            Me(Me.tableDRVEXPR_MenuParametro.frColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametro.plColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetplNull()
            Me(Me.tableDRVEXPR_MenuParametro.plColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametro.esColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetesNull()
            Me(Me.tableDRVEXPR_MenuParametro.esColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametro.ruColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetruNull()
            Me(Me.tableDRVEXPR_MenuParametro.ruColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametro.viColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetviNull()
            Me(Me.tableDRVEXPR_MenuParametro.viColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIdNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametro.IdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIdNull()
            Me(Me.tableDRVEXPR_MenuParametro.IdColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class DRVEXPR_MenuParametroCkbRow
        Inherits Global.System.Data.DataRow
        
        Private tableDRVEXPR_MenuParametroCkb As DRVEXPR_MenuParametroCkbDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_MenuParametroCkb = CType(Me.Table,DRVEXPR_MenuParametroCkbDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMenuParametroCkb() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_MenuParametroCkb.IdMenuParametroCkbColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroCkb.IdMenuParametroCkbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bit() As Short
            Get
                Return CType(Me(Me.tableDRVEXPR_MenuParametroCkb.bitColumn),Short)
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroCkb.bitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property it() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_MenuParametroCkb.itColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroCkb.itColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property en() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_MenuParametroCkb.enColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroCkb.enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroCkb.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'DRVEXPR_MenuParametroCkb' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroCkb.frColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroCkb.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'DRVEXPR_MenuParametroCkb' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroCkb.plColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroCkb.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'DRVEXPR_MenuParametroCkb' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroCkb.esColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroCkb.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'DRVEXPR_MenuParametroCkb' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroCkb.ruColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroCkb.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'DRVEXPR_MenuParametroCkb' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroCkb.viColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroCkb.frColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetfrNull()
            Me(Me.tableDRVEXPR_MenuParametroCkb.frColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroCkb.plColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetplNull()
            Me(Me.tableDRVEXPR_MenuParametroCkb.plColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroCkb.esColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetesNull()
            Me(Me.tableDRVEXPR_MenuParametroCkb.esColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroCkb.ruColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetruNull()
            Me(Me.tableDRVEXPR_MenuParametroCkb.ruColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroCkb.viColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetviNull()
            Me(Me.tableDRVEXPR_MenuParametroCkb.viColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class DRVEXPR_MenuParametroSottomenuRow
        Inherits Global.System.Data.DataRow
        
        Private tableDRVEXPR_MenuParametroSottomenu As DRVEXPR_MenuParametroSottomenuDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_MenuParametroSottomenu = CType(Me.Table,DRVEXPR_MenuParametroSottomenuDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdFamiglia() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroSottomenu.IdFamigliaColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdFamiglia' nella tabella 'DRVEXPR_MenuParametroSottome" & _ 
                            "nu' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroSottomenu.IdFamigliaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CodiceModello() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroSottomenu.CodiceModelloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceModello' nella tabella 'DRVEXPR_MenuParametroSott" & _ 
                            "omenu' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroSottomenu.CodiceModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdModello() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroSottomenu.IdModelloColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdModello' nella tabella 'DRVEXPR_MenuParametroSottomen" & _ 
                            "u' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroSottomenu.IdModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Codice() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroSottomenu.CodiceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Codice' nella tabella 'DRVEXPR_MenuParametroSottomenu' " & _ 
                            "è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroSottomenu.CodiceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SottoCodice() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroSottomenu.SottoCodiceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'SottoCodice' nella tabella 'DRVEXPR_MenuParametroSotto" & _ 
                            "menu' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroSottomenu.SottoCodiceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property it() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_MenuParametroSottomenu.itColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroSottomenu.itColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property en() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_MenuParametroSottomenu.enColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroSottomenu.enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroSottomenu.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'DRVEXPR_MenuParametroSottomenu' è D" & _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroSottomenu.frColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroSottomenu.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'DRVEXPR_MenuParametroSottomenu' è D" & _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroSottomenu.plColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
