Partial Public Class DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PaginaIndicatoreRow
        Inherits Global.System.Data.DataRow
        
        Private tablePaginaIndicatore As PaginaIndicatoreDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property it() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.itColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'it' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.itColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property en() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.enColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'en' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.enColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property fr() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.frColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'fr' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.frColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pl() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.plColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'pl' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.plColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property es() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.esColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'es' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.esColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ru() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.ruColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ru' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.ruColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property vi() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.viColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'vi' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.viColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DescrizionePagina() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.DescrizionePaginaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'DescrizionePagina' nella tabella 'PaginaIndicatore' è DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.DescrizionePaginaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TipoIndicatore() As String
            Get
                Return CType(Me(Me.tablePaginaIndicatore.TipoIndicatoreColumn),String)
            End Get
            Set
                Me(Me.tablePaginaIndicatore.TipoIndicatoreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdPagina() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.IdPaginaColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdPagina' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.IdPaginaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdMisura() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.IdMisuraColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdMisura' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.IdMisuraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdDispositivo() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.IdDispositivoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdDispositivo' nella tabella 'PaginaIndicatore' è DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.IdDispositivoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property X() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.XColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'X' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.XColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Y() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.YColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Y' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.YColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MostraUDM() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.MostraUDMColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'MostraUDM' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.MostraUDMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MostraDescrizione() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.MostraDescrizioneColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'MostraDescrizione' nella tabella 'PaginaIndicatore' è D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.MostraDescrizioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MostraHiLow() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.MostraHiLowColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'MostraHiLow' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.MostraHiLowColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CustomDescrizione() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.CustomDescrizioneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CustomDescrizione' nella tabella 'PaginaIndicatore' è D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.CustomDescrizioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CustomMax() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.CustomMaxColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CustomMax' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.CustomMaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CustomMin() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.CustomMinColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CustomMin' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.CustomMinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Comando() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.ComandoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Comando' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.ComandoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Parametro() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.ParametroColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Parametro' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.ParametroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CustomUM() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.CustomUMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CustomUM' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.CustomUMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ColoreBackground() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.ColoreBackgroundColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ColoreBackground' nella tabella 'PaginaIndicatore' è DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.ColoreBackgroundColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UrlImmagine() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.UrlImmagineColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'UrlImmagine' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.UrlImmagineColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Larghezza() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.LarghezzaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Larghezza' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.LarghezzaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Altezza() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.AltezzaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Altezza' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.AltezzaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ColoreForeground() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.ColoreForegroundColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ColoreForeground' nella tabella 'PaginaIndicatore' è DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.ColoreForegroundColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DimensioneFont() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.DimensioneFontColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'DimensioneFont' nella tabella 'PaginaIndicatore' è DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.DimensioneFontColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SpessoreBordo() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.SpessoreBordoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'SpessoreBordo' nella tabella 'PaginaIndicatore' è DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.SpessoreBordoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CustomValoreNominale() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.CustomValoreNominaleColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'CustomValoreNominale' nella tabella 'PaginaIndicatore' è "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.CustomValoreNominaleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Zorder() As Long
            Get
                Return CType(Me(Me.tablePaginaIndicatore.ZorderColumn),Long)
            End Get
            Set
                Me(Me.tablePaginaIndicatore.ZorderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdLog() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.IdLogColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdLog' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.IdLogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdCampoCalcolato() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.IdCampoCalcolatoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdCampoCalcolato' nella tabella 'PaginaIndicatore' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.IdCampoCalcolatoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdGrafico() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.IdGraficoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdGrafico' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.IdGraficoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GraficoIntervallo() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.GraficoIntervalloColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'GraficoIntervallo' nella tabella 'PaginaIndicatore' è DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.GraficoIntervalloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TipoArmoniche() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.TipoArmonicheColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'TipoArmoniche' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.TipoArmonicheColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Dimensione() As Long
            Get
                Try 
                    Return CType(Me(Me.tablePaginaIndicatore.DimensioneColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Dimensione' nella tabella 'PaginaIndicatore' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaginaIndicatore.DimensioneColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
