Option Strict Off
Option Explicit On

Namespace DataSetTableAdapters
    
    Partial Public Class PaginaIndicatore_TableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal Id As Long, ByVal IdScenario As Long, ByVal NomeFamiglia As String, ByVal CodiceModello As String, ByVal IdModello As Global.System.Nullable(Of Long), ByVal it As String, ByVal en As String, ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String, ByVal DescrizionePagina As String, ByVal TipoIndicatore As String, ByVal IdPagina As Global.System.Nullable(Of Long), ByVal IdMisura As Global.System.Nullable(Of Long), ByVal IdDispositivo As Global.System.Nullable(Of Long), ByVal X As Global.System.Nullable(Of Long), ByVal Y As Global.System.Nullable(Of Long), ByVal MostraUDM As Global.System.Nullable(Of Long), ByVal MostraDescrizione As Global.System.Nullable(Of Long), ByVal MostraHiLow As Global.System.Nullable(Of Long), ByVal CustomDescrizione As String, ByVal CustomMax As Global.System.Nullable(Of Long), ByVal CustomMin As Global.System.Nullable(Of Long), ByVal Comando As String, ByVal Parametro As String, ByVal CustomUM As String, ByVal ColoreBackground As String, ByVal UrlImmagine As String, ByVal Larghezza As String, ByVal Altezza As String, ByVal ColoreForeground As String, ByVal DimensioneFont As Global.System.Nullable(Of Long), ByVal SpessoreBordo As Global.System.Nullable(Of Long), ByVal CustomValoreNominale As Global.System.Nullable(Of Long), ByVal Zorder As Long, ByVal IdLog As Global.System.Nullable(Of Long), ByVal IdCampoCalcolato As Global.System.Nullable(Of Long), ByVal IdGrafico As Global.System.Nullable(Of Long), ByVal GraficoIntervallo As Global.System.Nullable(Of Long), ByVal TipoArmoniche As String, ByVal Dimensione As Global.System.Nullable(Of Long), ByVal Trasparenza As Global.System.Nullable(Of Double), ByVal Url As String, ByVal Latitudine As Global.System.Nullable(Of Double), ByVal Longitudine As Global.System.Nullable(Of Double), ByVal Zoom As Global.System.Nullable(Of Long), ByVal IsDelta As Global.System.Nullable(Of Long), ByVal IdFont As Global.System.Nullable(Of Long), ByVal GraficoUM As Global.System.Nullable(Of Long), ByVal Passo As Global.System.Nullable(Of Double)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(Id,Long)
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(IdScenario,Long)
            If (NomeFamiglia Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(NomeFamiglia,String)
            End If
            If (CodiceModello Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(CodiceModello,String)
            End If
            If (IdModello.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(IdModello.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (it Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(it,String)
            End If
            If (en Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(en,String)
            End If
            If (fr Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(fr,String)
            End If
            If (pl Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(pl,String)
            End If
            If (es Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(es,String)
            End If
            If (ru Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(ru,String)
            End If
            If (vi Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(vi,String)
            End If
            If (DescrizionePagina Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(DescrizionePagina,String)
            End If
            If (TipoIndicatore Is Nothing) Then
                Throw New Global.System.ArgumentNullException("TipoIndicatore")
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(TipoIndicatore,String)
            End If
            If (IdPagina.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(IdPagina.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (IdMisura.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(IdMisura.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (IdDispositivo.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(IdDispositivo.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (X.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(X.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Y.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(Y.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (MostraUDM.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(MostraUDM.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (MostraDescrizione.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(MostraDescrizione.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (MostraHiLow.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(MostraHiLow.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (CustomDescrizione Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(CustomDescrizione,String)
            End If
            If (CustomMax.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(CustomMax.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (CustomMin.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(CustomMin.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Comando Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(Comando,String)
            End If
            If (Parametro Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Parametro,String)
            End If
            If (CustomUM Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(CustomUM,String)
            End If
            If (ColoreBackground Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(ColoreBackground,String)
            End If
            If (UrlImmagine Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(UrlImmagine,String)
            End If
            If (Larghezza Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Larghezza,String)
            End If
            If (Altezza Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(Altezza,String)
            End If
            If (ColoreForeground Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(ColoreForeground,String)
            End If
            If (DimensioneFont.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(DimensioneFont.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (SpessoreBordo.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(SpessoreBordo.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (CustomValoreNominale.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(CustomValoreNominale.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(36).Value = CType(Zorder,Long)
            If (IdLog.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(IdLog.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (IdCampoCalcolato.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(IdCampoCalcolato.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (IdGrafico.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(IdGrafico.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (GraficoIntervallo.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(GraficoIntervallo.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (TipoArmoniche Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(TipoArmoniche,String)
            End If
            If (Dimensione.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(Dimensione.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (Trasparenza.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(Trasparenza.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (Url Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(Url,String)
            End If
            If (Latitudine.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(Latitudine.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Longitudine.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(Longitudine.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Zoom.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(Zoom.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (IsDelta.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(IsDelta.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (IdFont.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(IdFont.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (GraficoUM.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(GraficoUM.Value,Long)
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (Passo.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(Passo.Value,Double)
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
