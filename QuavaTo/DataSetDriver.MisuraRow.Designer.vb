Partial Public Class DataSetDriver
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DRVEXPR_MenuParametroSottomenuRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroSottomenu.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'DRVEXPR_MenuParametroSottomenu' è DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroSottomenu.esColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroSottomenu.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'DRVEXPR_MenuParametroSottomenu' è DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroSottomenu.ruColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroSottomenu.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'DRVEXPR_MenuParametroSottomenu' è DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroSottomenu.viColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Id() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_MenuParametroSottomenu.IdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Id' nella tabella 'DRVEXPR_MenuParametroSottomenu' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_MenuParametroSottomenu.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIdFamigliaNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroSottomenu.IdFamigliaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIdFamigliaNull()
            Me(Me.tableDRVEXPR_MenuParametroSottomenu.IdFamigliaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCodiceModelloNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroSottomenu.CodiceModelloColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCodiceModelloNull()
            Me(Me.tableDRVEXPR_MenuParametroSottomenu.CodiceModelloColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIdModelloNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroSottomenu.IdModelloColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIdModelloNull()
            Me(Me.tableDRVEXPR_MenuParametroSottomenu.IdModelloColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCodiceNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroSottomenu.CodiceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCodiceNull()
            Me(Me.tableDRVEXPR_MenuParametroSottomenu.CodiceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSottoCodiceNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroSottomenu.SottoCodiceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSottoCodiceNull()
            Me(Me.tableDRVEXPR_MenuParametroSottomenu.SottoCodiceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsfrNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroSottomenu.frColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetfrNull()
            Me(Me.tableDRVEXPR_MenuParametroSottomenu.frColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsplNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroSottomenu.plColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetplNull()
            Me(Me.tableDRVEXPR_MenuParametroSottomenu.plColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsesNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroSottomenu.esColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetesNull()
            Me(Me.tableDRVEXPR_MenuParametroSottomenu.esColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsruNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroSottomenu.ruColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetruNull()
            Me(Me.tableDRVEXPR_MenuParametroSottomenu.ruColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsviNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroSottomenu.viColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetviNull()
            Me(Me.tableDRVEXPR_MenuParametroSottomenu.viColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIdNull() As Boolean
            Return Me.IsNull(Me.tableDRVEXPR_MenuParametroSottomenu.IdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIdNull()
            Me(Me.tableDRVEXPR_MenuParametroSottomenu.IdColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class DRVEXPR_MisuraRow
        Inherits Global.System.Data.DataRow
        
        Private tableDRVEXPR_Misura As DRVEXPR_MisuraDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_Misura = CType(Me.Table,DRVEXPR_MisuraDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdModelloMisura() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.IdModelloMisuraColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IdModelloMisuraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdFamiglia() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.IdFamigliaColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdFamiglia' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IdFamigliaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CodiceModello() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.CodiceModelloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceModello' nella tabella 'DRVEXPR_Misura' è DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.CodiceModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdModello() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.IdModelloColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdModello' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IdModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMenuMisura() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.IdMenuMisuraColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMenuMisura' nella tabella 'DRVEXPR_Misura' è DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IdMenuMisuraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IndicatoreDefault() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.IndicatoreDefaultColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IndicatoreDefault' nella tabella 'DRVEXPR_Misura' è DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IndicatoreDefaultColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMisura() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.IdMisuraColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IdMisuraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UM() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.UMColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.UMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Log() As Boolean
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.LogColumn),Boolean)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.LogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Tipo() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.TipoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Tipo' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.TipoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Indicatori() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.IndicatoriColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Indicatori' nella tabella 'DRVEXPR_Misura' è DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IndicatoriColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FSIndicatore() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.FSIndicatoreColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'FSIndicatore' nella tabella 'DRVEXPR_Misura' è DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.FSIndicatoreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Scalabile() As Boolean
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.ScalabileColumn),Boolean)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.ScalabileColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TipoArmonica() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.TipoArmonicaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'TipoArmonica' nella tabella 'DRVEXPR_Misura' è DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.TipoArmonicaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IndiceArmonica() As Short
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.IndiceArmonicaColumn),Short)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IndiceArmonicaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FaseArmonica() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.FaseArmonicaColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'FaseArmonica' nella tabella 'DRVEXPR_Misura' è DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.FaseArmonicaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdIndirizzo() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.IdIndirizzoColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IdIndirizzoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMisuraMin() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.IdMisuraMinColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMisuraMin' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IdMisuraMinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMisuraMax() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.IdMisuraMaxColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMisuraMax' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IdMisuraMaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMisuraAvg() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.IdMisuraAvgColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMisuraAvg' nella tabella 'DRVEXPR_Misura' è DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IdMisuraAvgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IndirizzoModbus() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.IndirizzoModbusColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IndirizzoModbusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Lunghezza() As Short
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.LunghezzaColumn),Short)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.LunghezzaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Formato() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.FormatoColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.FormatoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Accesso() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.AccessoColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.AccessoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Scala() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_Misura.ScalaColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.ScalaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMisuraEnumeratore() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.IdMisuraEnumeratoreColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMisuraEnumeratore' nella tabella 'DRVEXPR_Misura' è DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.IdMisuraEnumeratoreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Precisione() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_Misura.PrecisioneColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Precisione' nella tabella 'DRVEXPR_Misura' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_Misura.PrecisioneColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
