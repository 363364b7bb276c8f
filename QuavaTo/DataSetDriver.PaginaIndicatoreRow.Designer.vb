Partial Public Class DataSetDriver
    Inherits Global.System.Data.DataSet
    
    Public Class DRVEXPR_TabellaConfigurazioneRow
        Inherits Global.System.Data.DataRow
        
        Private tableDRVEXPR_TabellaConfigurazione As DRVEXPR_TabellaConfigurazioneDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_TabellaConfigurazione = CType(Me.Table,DRVEXPR_TabellaConfigurazioneDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdTabellaConfigurazione() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_TabellaConfigurazione.IdTabellaConfigurazioneColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_TabellaConfigurazione.IdTabellaConfigurazioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdConfigurazione() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_TabellaConfigurazione.IdConfigurazioneColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_TabellaConfigurazione.IdConfigurazioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Len() As Short
            Get
                Return CType(Me(Me.tableDRVEXPR_TabellaConfigurazione.LenColumn),Short)
            End Get
            Set
                Me(Me.tableDRVEXPR_TabellaConfigurazione.LenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IndirizzoModbus() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_TabellaConfigurazione.IndirizzoModbusColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_TabellaConfigurazione.IndirizzoModbusColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class DRVEXPR_PaginaIndicatoreRow
        Inherits Global.System.Data.DataRow
        
        Private tableDRVEXPR_PaginaIndicatore As DRVEXPR_PaginaIndicatoreDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDRVEXPR_PaginaIndicatore = CType(Me.Table,DRVEXPR_PaginaIndicatoreDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Id() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.IdColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdScenario() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.IdScenarioColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.IdScenarioColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NomeFamiglia() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.NomeFamigliaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'NomeFamiglia' nella tabella 'DRVEXPR_PaginaIndicatore' è DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.NomeFamigliaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CodiceModello() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.CodiceModelloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CodiceModello' nella tabella 'DRVEXPR_PaginaIndicatore' è D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.CodiceModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdModello() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.IdModelloColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdModello' nella tabella 'DRVEXPR_PaginaIndicatore' è DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.IdModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property it() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.itColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.itColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property en() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.enColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.frColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.plColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.esColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.ruColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.viColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DescrizionePagina() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.DescrizionePaginaColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.DescrizionePaginaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TipoIndicatore() As String
            Get
                Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.TipoIndicatoreColumn),String)
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.TipoIndicatoreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdPagina() As Long
            Get
                Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.IdPaginaColumn),Long)
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.IdPaginaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMisura() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.IdMisuraColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMisura' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.IdMisuraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdDispositivo() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.IdDispositivoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdDispositivo' nella tabella 'DRVEXPR_PaginaIndicatore' è D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.IdDispositivoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property X() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.XColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'X' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.XColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Y() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.YColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Y' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.YColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MostraUDM() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.MostraUDMColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'MostraUDM' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.MostraUDMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MostraDescrizione() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.MostraDescrizioneColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'MostraDescrizione' nella tabella 'DRVEXPR_PaginaIndicatore'"& _ 
                            " è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.MostraDescrizioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MostraHiLow() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.MostraHiLowColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'MostraHiLow' nella tabella 'DRVEXPR_PaginaIndicatore' è DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.MostraHiLowColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CustomDescrizione() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.CustomDescrizioneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CustomDescrizione' nella tabella 'DRVEXPR_PaginaIndicatore'"& _ 
                            " è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.CustomDescrizioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CustomMax() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.CustomMaxColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CustomMax' nella tabella 'DRVEXPR_PaginaIndicatore' è DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.CustomMaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CustomMin() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.CustomMinColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CustomMin' nella tabella 'DRVEXPR_PaginaIndicatore' è DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.CustomMinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comando() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.ComandoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Comando' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.ComandoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Parametro() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.ParametroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Parametro' nella tabella 'DRVEXPR_PaginaIndicatore' è DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.ParametroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CustomUM() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.CustomUMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CustomUM' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.CustomUMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ColoreBackground() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.ColoreBackgroundColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ColoreBackground' nella tabella 'DRVEXPR_PaginaIndicatore'"& _ 
                            " è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.ColoreBackgroundColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UrlImmagine() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.UrlImmagineColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'UrlImmagine' nella tabella 'DRVEXPR_PaginaIndicatore' è DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.UrlImmagineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Larghezza() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.LarghezzaColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Larghezza' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.LarghezzaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Altezza() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.AltezzaColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Altezza' nella tabella 'DRVEXPR_PaginaIndicatore' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.AltezzaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ColoreForeground() As String
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.ColoreForegroundColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ColoreForeground' nella tabella 'DRVEXPR_PaginaIndicatore'"& _ 
                            " è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.ColoreForegroundColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DimensioneFont() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDRVEXPR_PaginaIndicatore.DimensioneFontColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'DimensioneFont' nella tabella 'DRVEXPR_PaginaIndicatore' è "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDRVEXPR_PaginaIndicatore.DimensioneFontColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
