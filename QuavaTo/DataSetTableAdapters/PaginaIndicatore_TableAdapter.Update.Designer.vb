Option Strict Off
Option Explicit On

Namespace DataSetTableAdapters
    
    Partial Public Class PaginaIndicatore_TableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal Id As Long, ByVal IdScenario As Long, ByVal NomeFamiglia As String, ByVal CodiceModello As String, ByVal IdModello As Global.System.Nullable(Of Long), ByVal it As String, ByVal en As String, ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String, ByVal DescrizionePagina As String, ByVal TipoIndicatore As String, ByVal IdPagina As Global.System.Nullable(Of Long), ByVal IdMisura As Global.System.Nullable(Of Long), ByVal IdDispositivo As Global.System.Nullable(Of Long), ByVal X As Global.System.Nullable(Of Long), ByVal Y As Global.System.Nullable(Of Long), ByVal MostraUDM As Global.System.Nullable(Of Long), ByVal MostraDescrizione As Global.System.Nullable(Of Long), ByVal MostraHiLow As Global.System.Nullable(Of Long), ByVal CustomDescrizione As String, ByVal CustomMax As Global.System.Nullable(Of Long), ByVal CustomMin As Global.System.Nullable(Of Long), ByVal Comando As String, ByVal Parametro As String, ByVal CustomUM As String, ByVal ColoreBackground As String, ByVal UrlImmagine As String, ByVal Larghezza As String, ByVal Altezza As String, ByVal ColoreForeground As String, ByVal DimensioneFont As Global.System.Nullable(Of Long), ByVal SpessoreBordo As Global.System.Nullable(Of Long), ByVal CustomValoreNominale As Global.System.Nullable(Of Long), ByVal Zorder As Long, ByVal IdLog As Global.System.Nullable(Of Long), ByVal IdCampoCalcolato As Global.System.Nullable(Of Long), ByVal IdGrafico As Global.System.Nullable(Of Long), ByVal GraficoIntervallo As Global.System.Nullable(Of Long), ByVal TipoArmoniche As String, ByVal Dimensione As Global.System.Nullable(Of Long), ByVal Trasparenza As Global.System.Nullable(Of Double), ByVal Url As String, ByVal Latitudine As Global.System.Nullable(Of Double), ByVal Longitudine As Global.System.Nullable(Of Double), ByVal Zoom As Global.System.Nullable(Of Long), ByVal IsDelta As Global.System.Nullable(Of Long), ByVal IdFont As Global.System.Nullable(Of Long), ByVal GraficoUM As Global.System.Nullable(Of Long), ByVal Passo As Global.System.Nullable(Of Double), ByVal Original_Id As Long, ByVal Original_IdScenario As Long, ByVal Original_NomeFamiglia As String, ByVal Original_CodiceModello As String, ByVal Original_IdModello As Global.System.Nullable(Of Long), ByVal Original_it As String, ByVal Original_en As String, ByVal Original_fr As String, ByVal Original_pl As String, ByVal Original_es As String, ByVal Original_ru As String, ByVal Original_vi As String, ByVal Original_DescrizionePagina As String, ByVal Original_TipoIndicatore As String, ByVal Original_IdPagina As Global.System.Nullable(Of Long), ByVal Original_IdMisura As Global.System.Nullable(Of Long), ByVal Original_IdDispositivo As Global.System.Nullable(Of Long), ByVal Original_X As Global.System.Nullable(Of Long), ByVal Original_Y As Global.System.Nullable(Of Long), ByVal Original_MostraUDM As Global.System.Nullable(Of Long), ByVal Original_MostraDescrizione As Global.System.Nullable(Of Long), ByVal Original_MostraHiLow As Global.System.Nullable(Of Long), ByVal Original_CustomDescrizione As String, ByVal Original_CustomMax As Global.System.Nullable(Of Long), ByVal Original_CustomMin As Global.System.Nullable(Of Long), ByVal Original_Comando As String, ByVal Original_Parametro As String, ByVal Original_CustomUM As String, ByVal Original_ColoreBackground As String, ByVal Original_UrlImmagine As String, ByVal Original_Larghezza As String, ByVal Original_Altezza As String, ByVal Original_ColoreForeground As String, ByVal Original_DimensioneFont As Global.System.Nullable(Of Long), ByVal Original_SpessoreBordo As Global.System.Nullable(Of Long), ByVal Original_CustomValoreNominale As Global.System.Nullable(Of Long), ByVal Original_Zorder As Long, ByVal Original_IdLog As Global.System.Nullable(Of Long), ByVal Original_IdCampoCalcolato As Global.System.Nullable(Of Long), ByVal Original_IdGrafico As Global.System.Nullable(Of Long), ByVal Original_GraficoIntervallo As Global.System.Nullable(Of Long), ByVal Original_TipoArmoniche As String, ByVal Original_Dimensione As Global.System.Nullable(Of Long), ByVal Original_Trasparenza As Global.System.Nullable(Of Double), ByVal Original_Url As String, ByVal Original_Latitudine As Global.System.Nullable(Of Double), ByVal Original_Longitudine As Global.System.Nullable(Of Double), ByVal Original_Zoom As Global.System.Nullable(Of Long), ByVal Original_IsDelta As Global.System.Nullable(Of Long), ByVal Original_IdFont As Global.System.Nullable(Of Long), ByVal Original_GraficoUM As Global.System.Nullable(Of Long), ByVal Original_Passo As Global.System.Nullable(Of Double)) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Id,Long)
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(IdScenario,Long)
            If (NomeFamiglia Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(NomeFamiglia,String)
            End If
            If (CodiceModello Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(CodiceModello,String)
            End If
            If (IdModello.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(IdModello.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (it Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(it,String)
            End If
            If (en Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(en,String)
            End If
            If (fr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(fr,String)
            End If
            If (pl Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(pl,String)
            End If
            If (es Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(es,String)
            End If
            If (ru Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(ru,String)
            End If
            If (vi Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(vi,String)
            End If
            If (DescrizionePagina Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(DescrizionePagina,String)
            End If
            If (TipoIndicatore Is Nothing) Then
                Throw New Global.System.ArgumentNullException("TipoIndicatore")
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(TipoIndicatore,String)
            End If
            If (IdPagina.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(IdPagina.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (IdMisura.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(IdMisura.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (IdDispositivo.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(IdDispositivo.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (X.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(X.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Y.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Y.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (MostraUDM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(MostraUDM.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (MostraDescrizione.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(MostraDescrizione.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (MostraHiLow.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(MostraHiLow.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (CustomDescrizione Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(CustomDescrizione,String)
            End If
            If (CustomMax.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(CustomMax.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (CustomMin.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(CustomMin.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Comando Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Comando,String)
            End If
            If (Parametro Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Parametro,String)
            End If
            If (CustomUM Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(CustomUM,String)
            End If
            If (ColoreBackground Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(ColoreBackground,String)
            End If
            If (UrlImmagine Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(UrlImmagine,String)
            End If
            If (Larghezza Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Larghezza,String)
            End If
            If (Altezza Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Altezza,String)
            End If
            If (ColoreForeground Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(ColoreForeground,String)
            End If
            If (DimensioneFont.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(DimensioneFont.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (SpessoreBordo.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(SpessoreBordo.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (CustomValoreNominale.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(CustomValoreNominale.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Zorder,Long)
            If (IdLog.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(IdLog.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (IdCampoCalcolato.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(IdCampoCalcolato.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (IdGrafico.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(IdGrafico.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (GraficoIntervallo.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(GraficoIntervallo.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (TipoArmoniche Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(TipoArmoniche,String)
            End If
            If (Dimensione.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Dimensione.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (Trasparenza.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Trasparenza.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (Url Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Url,String)
            End If
            If (Latitudine.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Latitudine.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Longitudine.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Longitudine.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (Zoom.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Zoom.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (IsDelta.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(IsDelta.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (IdFont.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(IdFont.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (GraficoUM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(GraficoUM.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (Passo.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Passo.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(Original_Id,Long)
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_IdScenario,Long)
            If (Original_NomeFamiglia Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_NomeFamiglia,String)
            End If
            If (Original_CodiceModello Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_CodiceModello,String)
            End If
            If (Original_IdModello.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_IdModello.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            End If
            If (Original_it Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_it,String)
            End If
            If (Original_en Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Original_en,String)
            End If
            If (Original_fr Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_fr,String)
            End If
            If (Original_pl Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_pl,String)
            End If
            If (Original_es Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_es,String)
            End If
            If (Original_ru Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_ru,String)
            End If
            If (Original_vi Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_vi,String)
            End If
            If (Original_DescrizionePagina Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_DescrizionePagina,String)
            End If
            If (Original_TipoIndicatore Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_TipoIndicatore")
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Original_TipoIndicatore,String)
            End If
            If (Original_IdPagina.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(Original_IdPagina.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(78).Value = Global.System.DBNull.Value
            End If
            If (Original_IdMisura.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(Original_IdMisura.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(80).Value = Global.System.DBNull.Value
            End If
            If (Original_IdDispositivo.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(Original_IdDispositivo.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(82).Value = Global.System.DBNull.Value
            End If
            If (Original_X.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(Original_X.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(84).Value = Global.System.DBNull.Value
            End If
            If (Original_Y.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(Original_Y.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(86).Value = Global.System.DBNull.Value
            End If
            If (Original_MostraUDM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(Original_MostraUDM.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(88).Value = Global.System.DBNull.Value
            End If
            If (Original_MostraDescrizione.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(Original_MostraDescrizione.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(90).Value = Global.System.DBNull.Value
            End If
            If (Original_MostraHiLow.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(Original_MostraHiLow.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(92).Value = Global.System.DBNull.Value
            End If
            If (Original_CustomDescrizione Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(94).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(Original_CustomDescrizione,String)
            End If
            If (Original_CustomMax.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(96).Value = CType(Original_CustomMax.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(95).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(96).Value = Global.System.DBNull.Value
            End If
            If (Original_CustomMin.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(Original_CustomMin.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = Global.System.DBNull.Value
            End If
            If (Original_Comando Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(Original_Comando,String)
            End If
            If (Original_Parametro Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(Original_Parametro,String)
            End If
            If (Original_CustomUM Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(Original_CustomUM,String)
            End If
            If (Original_ColoreBackground Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(Original_ColoreBackground,String)
            End If
            If (Original_UrlImmagine Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(Original_UrlImmagine,String)
            End If
            If (Original_Larghezza Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(Original_Larghezza,String)
            End If
            If (Original_Altezza Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(Original_Altezza,String)
            End If
            If (Original_ColoreForeground Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(114).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(Original_ColoreForeground,String)
            End If
            If (Original_DimensioneFont.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(Original_DimensioneFont.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(116).Value = Global.System.DBNull.Value
            End If
            If (Original_SpessoreBordo.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(Original_SpessoreBordo.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(118).Value = Global.System.DBNull.Value
            End If
            If (Original_CustomValoreNominale.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(Original_CustomValoreNominale.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(120).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(121).Value = CType(Original_Zorder,Long)
            If (Original_IdLog.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(123).Value = CType(Original_IdLog.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(123).Value = Global.System.DBNull.Value
            End If
            If (Original_IdCampoCalcolato.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(125).Value = CType(Original_IdCampoCalcolato.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(124).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(125).Value = Global.System.DBNull.Value
            End If
            If (Original_IdGrafico.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(127).Value = CType(Original_IdGrafico.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(126).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(127).Value = Global.System.DBNull.Value
            End If
            If (Original_GraficoIntervallo.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(129).Value = CType(Original_GraficoIntervallo.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(128).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(129).Value = Global.System.DBNull.Value
            End If
            If (Original_TipoArmoniche Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(131).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(130).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(131).Value = CType(Original_TipoArmoniche,String)
            End If
            If (Original_Dimensione.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(133).Value = CType(Original_Dimensione.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(132).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(133).Value = Global.System.DBNull.Value
            End If
            If (Original_Trasparenza.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(Original_Trasparenza.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(134).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(135).Value = Global.System.DBNull.Value
            End If
            If (Original_Url Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(137).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(Original_Url,String)
            End If
            If (Original_Latitudine.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(Original_Latitudine.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(139).Value = Global.System.DBNull.Value
            End If
            If (Original_Longitudine.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(Original_Longitudine.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(141).Value = Global.System.DBNull.Value
            End If
            If (Original_Zoom.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(Original_Zoom.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(143).Value = Global.System.DBNull.Value
            End If
            If (Original_IsDelta.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(Original_IsDelta.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(145).Value = Global.System.DBNull.Value
            End If
            If (Original_IdFont.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(Original_IdFont.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(147).Value = Global.System.DBNull.Value
            End If
            If (Original_GraficoUM.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(Original_GraficoUM.Value,Long)
            Else
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(149).Value = Global.System.DBNull.Value
            End If
            If (Original_Passo.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(Original_Passo.Value,Double)
            Else
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(151).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
