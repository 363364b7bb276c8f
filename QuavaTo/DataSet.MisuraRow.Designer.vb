Option Strict Off
Option Explicit On

Partial Public Class DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class MenuParametroSottomenuRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsenNull() As Boolean
            Return Me.IsNull(Me.tableMenuParametroSottomenu.enColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetenNull()
            Me(Me.tableMenuParametroSottomenu.enColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableMenuParametroSottomenu.frColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetfrNull()
            Me(Me.tableMenuParametroSottomenu.frColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableMenuParametroSottomenu.plColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetplNull()
            Me(Me.tableMenuParametroSottomenu.plColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableMenuParametroSottomenu.esColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetesNull()
            Me(Me.tableMenuParametroSottomenu.esColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableMenuParametroSottomenu.ruColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetruNull()
            Me(Me.tableMenuParametroSottomenu.ruColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableMenuParametroSottomenu.viColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetviNull()
            Me(Me.tableMenuParametroSottomenu.viColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class MisuraRow
        Inherits Global.System.Data.DataRow
        
        Private tableMisura As MisuraDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMisura = CType(Me.Table,MisuraDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdModelloMisura() As Long
            Get
                Return CType(Me(Me.tableMisura.IdModelloMisuraColumn),Long)
            End Get
            Set
                Me(Me.tableMisura.IdModelloMisuraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdFamiglia() As Long
            Get
                Try 
                    Return CType(Me(Me.tableMisura.IdFamigliaColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdFamiglia' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.IdFamigliaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CodiceModello() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisura.CodiceModelloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceModello' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.CodiceModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdModello() As Long
            Get
                Try 
                    Return CType(Me(Me.tableMisura.IdModelloColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdModello' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.IdModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMenuMisura() As Short
            Get
                Try 
                    Return CType(Me(Me.tableMisura.IdMenuMisuraColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMenuMisura' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.IdMenuMisuraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IndicatoreDefault() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisura.IndicatoreDefaultColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IndicatoreDefault' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.IndicatoreDefaultColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FSIndicatore() As Long
            Get
                Try 
                    Return CType(Me(Me.tableMisura.FSIndicatoreColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'FSIndicatore' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.FSIndicatoreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMisura() As Long
            Get
                Return CType(Me(Me.tableMisura.IdMisuraColumn),Long)
            End Get
            Set
                Me(Me.tableMisura.IdMisuraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UM() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisura.UMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'UM' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.UMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Log() As Boolean
            Get
                Return CType(Me(Me.tableMisura.LogColumn),Boolean)
            End Get
            Set
                Me(Me.tableMisura.LogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tipo() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisura.TipoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Tipo' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.TipoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Indicatori() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisura.IndicatoriColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Indicatori' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.IndicatoriColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Scalabile() As Boolean
            Get
                Return CType(Me(Me.tableMisura.ScalabileColumn),Boolean)
            End Get
            Set
                Me(Me.tableMisura.ScalabileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TipoArmonica() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisura.TipoArmonicaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'TipoArmonica' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.TipoArmonicaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IndiceArmonica() As Short
            Get
                Return CType(Me(Me.tableMisura.IndiceArmonicaColumn),Short)
            End Get
            Set
                Me(Me.tableMisura.IndiceArmonicaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FaseArmonica() As Short
            Get
                Try 
                    Return CType(Me(Me.tableMisura.FaseArmonicaColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'FaseArmonica' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.FaseArmonicaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdIndirizzo() As Long
            Get
                Return CType(Me(Me.tableMisura.IdIndirizzoColumn),Long)
            End Get
            Set
                Me(Me.tableMisura.IdIndirizzoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMisuraMin() As Long
            Get
                Try 
                    Return CType(Me(Me.tableMisura.IdMisuraMinColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMisuraMin' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.IdMisuraMinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMisuraMax() As Long
            Get
                Try 
                    Return CType(Me(Me.tableMisura.IdMisuraMaxColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMisuraMax' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.IdMisuraMaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMisuraAvg() As Long
            Get
                Try 
                    Return CType(Me(Me.tableMisura.IdMisuraAvgColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMisuraAvg' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.IdMisuraAvgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IndirizzoModbus() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisura.IndirizzoModbusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IndirizzoModbus' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.IndirizzoModbusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lunghezza() As Short
            Get
                Return CType(Me(Me.tableMisura.LunghezzaColumn),Short)
            End Get
            Set
                Me(Me.tableMisura.LunghezzaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Formato() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisura.FormatoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Formato' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.FormatoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Accesso() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisura.AccessoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Accesso' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.AccessoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Scala() As Long
            Get
                Return CType(Me(Me.tableMisura.ScalaColumn),Long)
            End Get
            Set
                Me(Me.tableMisura.ScalaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMisuraEnumeratore() As Long
            Get
                Try 
                    Return CType(Me(Me.tableMisura.IdMisuraEnumeratoreColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMisuraEnumeratore' nella tabella 'Misura' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.IdMisuraEnumeratoreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Precisione() As Short
            Get
                Try 
                    Return CType(Me(Me.tableMisura.PrecisioneColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Precisione' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.PrecisioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Mask() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisura.MaskColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Mask' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.MaskColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdDizionario() As String
            Get
                Return CType(Me(Me.tableMisura.IdDizionarioColumn),String)
            End Get
            Set
                Me(Me.tableMisura.IdDizionarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Classe() As String
            Get
                Return CType(Me(Me.tableMisura.ClasseColumn),String)
            End Get
            Set
                Me(Me.tableMisura.ClasseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property it() As String
            Get
                Return CType(Me(Me.tableMisura.itColumn),String)
            End Get
            Set
                Me(Me.tableMisura.itColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property en() As String
            Get
                Return CType(Me(Me.tableMisura.enColumn),String)
            End Get
            Set
                Me(Me.tableMisura.enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisura.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.frColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisura.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.plColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisura.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.esColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisura.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.ruColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableMisura.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMisura.viColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IDDizionarioBreve() As String
            Get
                Return CType(Me(Me.tableMisura.IDDizionarioBreveColumn),String)
            End Get
            Set
                Me(Me.tableMisura.IDDizionarioBreveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClasseBreve() As String
            Get
                Return CType(Me(Me.tableMisura.ClasseBreveColumn),String)
            End Get
            Set
                Me(Me.tableMisura.ClasseBreveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property itBreve() As String
            Get
                Return CType(Me(Me.tableMisura.itBreveColumn),String)
            End Get
            Set
                Me(Me.tableMisura.itBreveColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
