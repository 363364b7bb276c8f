Option Strict Off
Option Explicit On

Partial Public Class DataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Canale_CRUDRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSerialeNull() As Boolean
            Return Me.IsNull(Me.tableCanale_CRUD.SerialeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSerialeNull()
            Me(Me.tableCanale_CRUD.SerialeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVelocitaDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tableCanale_CRUD.VelocitaDescrizioneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVelocitaDescrizioneNull()
            Me(Me.tableCanale_CRUD.VelocitaDescrizioneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFormatoDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tableCanale_CRUD.FormatoDescrizioneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFormatoDescrizioneNull()
            Me(Me.tableCanale_CRUD.FormatoDescrizioneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsParitaDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tableCanale_CRUD.ParitaDescrizioneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetParitaDescrizioneNull()
            Me(Me.tableCanale_CRUD.ParitaDescrizioneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsStopBitDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tableCanale_CRUD.StopBitDescrizioneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetStopBitDescrizioneNull()
            Me(Me.tableCanale_CRUD.StopBitDescrizioneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProtocolloModbusDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tableCanale_CRUD.ProtocolloModbusDescrizioneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProtocolloModbusDescrizioneNull()
            Me(Me.tableCanale_CRUD.ProtocolloModbusDescrizioneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsKeepAliveDescrizioneNull() As Boolean
            Return Me.IsNull(Me.tableCanale_CRUD.KeepAliveDescrizioneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetKeepAliveDescrizioneNull()
            Me(Me.tableCanale_CRUD.KeepAliveDescrizioneColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Utente_CRUDRow
        Inherits Global.System.Data.DataRow
        
        Private tableUtente_CRUD As Utente_CRUDDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUtente_CRUD = CType(Me.Table,Utente_CRUDDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Username() As String
            Get
                Return CType(Me(Me.tableUtente_CRUD.UsernameColumn),String)
            End Get
            Set
                Me(Me.tableUtente_CRUD.UsernameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Password() As String
            Get
                Return CType(Me(Me.tableUtente_CRUD.PasswordColumn),String)
            End Get
            Set
                Me(Me.tableUtente_CRUD.PasswordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Email() As String
            Get
                Return CType(Me(Me.tableUtente_CRUD.EmailColumn),String)
            End Get
            Set
                Me(Me.tableUtente_CRUD.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Cultura() As String
            Get
                Return CType(Me(Me.tableUtente_CRUD.CulturaColumn),String)
            End Get
            Set
                Me(Me.tableUtente_CRUD.CulturaColumn) = value
            End Set
        End Property
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Dispositivo_CRUDRow
        Inherits Global.System.Data.DataRow
        
        Private tableDispositivo_CRUD As Dispositivo_CRUDDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDispositivo_CRUD = CType(Me.Table,Dispositivo_CRUDDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdDispositivo() As Long
            Get
                Return CType(Me(Me.tableDispositivo_CRUD.IdDispositivoColumn),Long)
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.IdDispositivoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdModello() As Long
            Get
                Return CType(Me(Me.tableDispositivo_CRUD.IdModelloColumn),Long)
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.IdModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdCanale() As Long
            Get
                Return CType(Me(Me.tableDispositivo_CRUD.IdCanaleColumn),Long)
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.IdCanaleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Stato() As Long
            Get
                Return CType(Me(Me.tableDispositivo_CRUD.StatoColumn),Long)
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.StatoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Descrizione() As String
            Get
                Return CType(Me(Me.tableDispositivo_CRUD.DescrizioneColumn),String)
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.DescrizioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IndirizzoNodo() As Long
            Get
                Return CType(Me(Me.tableDispositivo_CRUD.IndirizzoNodoColumn),Long)
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.IndirizzoNodoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property V_Max() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.V_MaxColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'V_Max' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.V_MaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property V_NV() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.V_NVColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'V_NV' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.V_NVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property A_Max() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.A_MaxColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A_Max' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.A_MaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property A_NV() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.A_NVColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'A_NV' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.A_NVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property W_Max() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.W_MaxColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'W_Max' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.W_MaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property W_NV() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.W_NVColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'W_NV' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.W_NVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KVA_Max() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.KVA_MaxColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'KVA_Max' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.KVA_MaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KVA_NV() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.KVA_NVColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'KVA_NV' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.KVA_NVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KVAR_Max() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.KVAR_MaxColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'KVAR_Max' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.KVAR_MaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property KVAR_NV() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.KVAR_NVColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'KVAR_NV' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.KVAR_NVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property IdModelloReale() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.IdModelloRealeColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'IdModelloReale' nella tabella 'Dispositivo_CRUD' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.IdModelloRealeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ContatoriEventi() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.ContatoriEventiColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ContatoriEventi' nella tabella 'Dispositivo_CRUD' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.ContatoriEventiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Allarme() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.AllarmeColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'Allarme' nella tabella 'Dispositivo_CRUD' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.AllarmeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumeroEventi() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.NumeroEventiColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'NumeroEventi' nella tabella 'Dispositivo_CRUD' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.NumeroEventiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumeroEventiDaScaricare() As Long
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.NumeroEventiDaScaricareColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'NumeroEventiDaScaricare' nella tabella 'Dispositivo_CRUD"& _ 
                            "' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.NumeroEventiDaScaricareColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Log() As Long
            Get
                Return CType(Me(Me.tableDispositivo_CRUD.LogColumn),Long)
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.LogColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FormeOnda() As Long
            Get
                Return CType(Me(Me.tableDispositivo_CRUD.FormeOndaColumn),Long)
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.FormeOndaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DatalogIntegrato() As Long
            Get
                Return CType(Me(Me.tableDispositivo_CRUD.DatalogIntegratoColumn),Long)
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.DatalogIntegratoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumeroRevisione() As Long
            Get
                Return CType(Me(Me.tableDispositivo_CRUD.NumeroRevisioneColumn),Long)
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.NumeroRevisioneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NumeroSeriale() As Long
            Get
                Return CType(Me(Me.tableDispositivo_CRUD.NumeroSerialeColumn),Long)
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.NumeroSerialeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DescrizioneModello() As String
            Get
                Return CType(Me(Me.tableDispositivo_CRUD.DescrizioneModelloColumn),String)
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.DescrizioneModelloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DescrizioneModelloReale() As Object
            Get
                Try 
                    Return Me(Me.tableDispositivo_CRUD.DescrizioneModelloRealeColumn)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'DescrizioneModelloReale' nella tabella 'Dispositivo_CRUD"& _ 
                            "' è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.DescrizioneModelloRealeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DescrizioneCanale() As String
            Get
                Return CType(Me(Me.tableDispositivo_CRUD.DescrizioneCanaleColumn),String)
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.DescrizioneCanaleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FunzioneLettura() As Short
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.FunzioneLetturaColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'FunzioneLettura' nella tabella 'Dispositivo_CRUD' è DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.FunzioneLetturaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PuntatoreEventi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.PuntatoreEventiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'PuntatoreEventi' nella tabella 'Dispositivo_CRUD' è DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.PuntatoreEventiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ModelloContatoriEventi() As String
            Get
                Try 
                    Return CType(Me(Me.tableDispositivo_CRUD.ModelloContatoriEventiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Il valore della colonna 'ModelloContatoriEventi' nella tabella 'Dispositivo_CRUD' "& _ 
                            "è DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDispositivo_CRUD.ModelloContatoriEventiColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
