Namespace DataSetTableAdapters
    
    Partial Public Class Misura_TableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Insert1(ByVal IdModelloMisura As Long, ByVal IdFamiglia As Global.System.Nullable(Of Long), ByVal CodiceModello As String, ByVal IdModello As Global.System.Nullable(Of Long), ByVal IdMenuMisura As Global.System.Nullable(Of Short), ByVal IndicatoreDefault As String, ByVal FSIndicatore As Global.System.Nullable(Of Long), ByVal IdMisura As Long, ByVal UM As String, ByVal Log As Boolean, ByVal Tipo As String, ByVal Indicatori As String, ByVal Scalabile As Boolean, ByVal TipoArmonica As String, ByVal IndiceArmonica As Short, ByVal FaseArmonica As Global.System.Nullable(Of Short), ByVal IdIndirizzo As Long, ByVal IdMisuraMin As Global.System.Nullable(Of Long), ByVal IdMisuraMax As Global.System.Nullable(Of Long), ByVal IdMisuraAvg As Global.System.Nullable(Of Long), ByVal IndirizzoModbus As String, ByVal Lunghezza As Short, ByVal Formato As String, ByVal Accesso As String, ByVal Scala As Long, ByVal IdMisuraEnumeratore As Global.System.Nullable(Of Long), ByVal Precisione As Global.System.Nullable(Of Short), ByVal Mask As String, ByVal IdDizionario As String, ByVal Classe As String, ByVal it As String, ByVal en As String, ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String, ByVal IDDizionarioBreve As String, ByVal ClasseBreve As String, ByVal itBreve As String, ByVal enBreve As String, ByVal frBreve As String, ByVal plBreve As String, ByVal esBreve As String, ByVal ruBreve As String, ByVal viBreve As String) As Integer
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(2)
            command.Parameters(0).Value = CType(IdModelloMisura,Long)
            If (IdFamiglia.HasValue = true) Then
                command.Parameters(1).Value = CType(IdFamiglia.Value,Long)
            Else
                command.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (CodiceModello Is Nothing) Then
                command.Parameters(2).Value = Global.System.DBNull.Value
            Else
                command.Parameters(2).Value = CType(CodiceModello,String)
            End If
            If (IdModello.HasValue = true) Then
                command.Parameters(3).Value = CType(IdModello.Value,Long)
            Else
                command.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (IdMenuMisura.HasValue = true) Then
                command.Parameters(4).Value = CType(IdMenuMisura.Value,Short)
            Else
                command.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (IndicatoreDefault Is Nothing) Then
                command.Parameters(5).Value = Global.System.DBNull.Value
            Else
                command.Parameters(5).Value = CType(IndicatoreDefault,String)
            End If
            If (FSIndicatore.HasValue = true) Then
                command.Parameters(6).Value = CType(FSIndicatore.Value,Long)
            Else
                command.Parameters(6).Value = Global.System.DBNull.Value
            End If
            command.Parameters(7).Value = CType(IdMisura,Long)
            If (UM Is Nothing) Then
                command.Parameters(8).Value = Global.System.DBNull.Value
            Else
                command.Parameters(8).Value = CType(UM,String)
            End If
            command.Parameters(9).Value = CType(Log,Boolean)
            If (Tipo Is Nothing) Then
                command.Parameters(10).Value = Global.System.DBNull.Value
            Else
                command.Parameters(10).Value = CType(Tipo,String)
            End If
            If (Indicatori Is Nothing) Then
                command.Parameters(11).Value = Global.System.DBNull.Value
            Else
                command.Parameters(11).Value = CType(Indicatori,String)
            End If
            command.Parameters(12).Value = CType(Scalabile,Boolean)
            If (TipoArmonica Is Nothing) Then
                command.Parameters(13).Value = Global.System.DBNull.Value
            Else
                command.Parameters(13).Value = CType(TipoArmonica,String)
            End If
            command.Parameters(14).Value = CType(IndiceArmonica,Short)
            If (FaseArmonica.HasValue = true) Then
                command.Parameters(15).Value = CType(FaseArmonica.Value,Short)
            Else
                command.Parameters(15).Value = Global.System.DBNull.Value
            End If
            command.Parameters(16).Value = CType(IdIndirizzo,Long)
            If (IdMisuraMin.HasValue = true) Then
                command.Parameters(17).Value = CType(IdMisuraMin.Value,Long)
            Else
                command.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (IdMisuraMax.HasValue = true) Then
                command.Parameters(18).Value = CType(IdMisuraMax.Value,Long)
            Else
                command.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (IdMisuraAvg.HasValue = true) Then
                command.Parameters(19).Value = CType(IdMisuraAvg.Value,Long)
            Else
                command.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (IndirizzoModbus Is Nothing) Then
                command.Parameters(20).Value = Global.System.DBNull.Value
            Else
                command.Parameters(20).Value = CType(IndirizzoModbus,String)
            End If
            command.Parameters(21).Value = CType(Lunghezza,Short)
            If (Formato Is Nothing) Then
                command.Parameters(22).Value = Global.System.DBNull.Value
            Else
                command.Parameters(22).Value = CType(Formato,String)
            End If
            If (Accesso Is Nothing) Then
                command.Parameters(23).Value = Global.System.DBNull.Value
            Else
                command.Parameters(23).Value = CType(Accesso,String)
            End If
            command.Parameters(24).Value = CType(Scala,Long)
            If (IdMisuraEnumeratore.HasValue = true) Then
                command.Parameters(25).Value = CType(IdMisuraEnumeratore.Value,Long)
            Else
                command.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Precisione.HasValue = true) Then
                command.Parameters(26).Value = CType(Precisione.Value,Short)
            Else
                command.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Mask Is Nothing) Then
                command.Parameters(27).Value = Global.System.DBNull.Value
            Else
                command.Parameters(27).Value = CType(Mask,String)
            End If
            If (IdDizionario Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IdDizionario")
            Else
                command.Parameters(28).Value = CType(IdDizionario,String)
            End If
            If (Classe Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Classe")
            Else
                command.Parameters(29).Value = CType(Classe,String)
            End If
            If (it Is Nothing) Then
                Throw New Global.System.ArgumentNullException("it")
            Else
                command.Parameters(30).Value = CType(it,String)
            End If
            If (en Is Nothing) Then
                Throw New Global.System.ArgumentNullException("en")
            Else
                command.Parameters(31).Value = CType(en,String)
            End If
            If (fr Is Nothing) Then
                command.Parameters(32).Value = Global.System.DBNull.Value
            Else
                command.Parameters(32).Value = CType(fr,String)
            End If
            If (pl Is Nothing) Then
                command.Parameters(33).Value = Global.System.DBNull.Value
            Else
                command.Parameters(33).Value = CType(pl,String)
            End If
            If (es Is Nothing) Then
                command.Parameters(34).Value = Global.System.DBNull.Value
            Else
                command.Parameters(34).Value = CType(es,String)
            End If
            If (ru Is Nothing) Then
                command.Parameters(35).Value = Global.System.DBNull.Value
            Else
                command.Parameters(35).Value = CType(ru,String)
            End If
            If (vi Is Nothing) Then
                command.Parameters(36).Value = Global.System.DBNull.Value
            Else
                command.Parameters(36).Value = CType(vi,String)
            End If
            If (IDDizionarioBreve Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IDDizionarioBreve")
            Else
                command.Parameters(37).Value = CType(IDDizionarioBreve,String)
            End If
            If (ClasseBreve Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ClasseBreve")
            Else
                command.Parameters(38).Value = CType(ClasseBreve,String)
            End If
            If (itBreve Is Nothing) Then
                Throw New Global.System.ArgumentNullException("itBreve")
            Else
                command.Parameters(39).Value = CType(itBreve,String)
            End If
            If (enBreve Is Nothing) Then
                Throw New Global.System.ArgumentNullException("enBreve")
            Else
                command.Parameters(40).Value = CType(enBreve,String)
            End If
            If (frBreve Is Nothing) Then
                command.Parameters(41).Value = Global.System.DBNull.Value
            Else
                command.Parameters(41).Value = CType(frBreve,String)
            End If
            If (plBreve Is Nothing) Then
                command.Parameters(42).Value = Global.System.DBNull.Value
            Else
                command.Parameters(42).Value = CType(plBreve,String)
            End If
            If (esBreve Is Nothing) Then
                command.Parameters(43).Value = Global.System.DBNull.Value
            Else
                command.Parameters(43).Value = CType(esBreve,String)
            End If
            If (ruBreve Is Nothing) Then
                command.Parameters(44).Value = Global.System.DBNull.Value
            Else
                command.Parameters(44).Value = CType(ruBreve,String)
            End If
            If (viBreve Is Nothing) Then
                command.Parameters(45).Value = Global.System.DBNull.Value
            Else
                command.Parameters(45).Value = CType(viBreve,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update1(ByVal IdMenuMisura As Global.System.Nullable(Of Short), ByVal IndicatoreDefault As String, ByVal FSIndicatore As Global.System.Nullable(Of Long), ByVal UM As String, ByVal Log As Boolean, ByVal Tipo As String, ByVal Indicatori As String, ByVal Scalabile As Boolean, ByVal TipoArmonica As String, ByVal IndiceArmonica As Short, ByVal FaseArmonica As Global.System.Nullable(Of Short), ByVal IdIndirizzo As Long, ByVal IdMisuraMin As Global.System.Nullable(Of Long), ByVal IdMisuraMax As Global.System.Nullable(Of Long), ByVal IdMisuraAvg As Global.System.Nullable(Of Long), ByVal IndirizzoModbus As String, ByVal Lunghezza As Short, ByVal Formato As String, ByVal Accesso As String, ByVal Scala As Long, ByVal IdMisuraEnumeratore As Global.System.Nullable(Of Long), ByVal Precisione As Global.System.Nullable(Of Short), ByVal Mask As String, ByVal IdDizionario As String, ByVal Classe As String, ByVal it As String, ByVal en As String, ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String, ByVal IDDizionarioBreve As String, ByVal ClasseBreve As String, ByVal itBreve As String, ByVal enBreve As String, ByVal frBreve As String, ByVal plBreve As String, ByVal esBreve As String, ByVal ruBreve As String, ByVal viBreve As String, ByVal IdModelloMisura As Long) As Integer
            Dim command As Global.System.Data.SQLite.SQLiteCommand = Me.CommandCollection(3)
            If (IdMenuMisura.HasValue = true) Then
                command.Parameters(0).Value = CType(IdMenuMisura.Value,Short)
            Else
                command.Parameters(0).Value = Global.System.DBNull.Value
            End If
            If (IndicatoreDefault Is Nothing) Then
                command.Parameters(1).Value = Global.System.DBNull.Value
            Else
                command.Parameters(1).Value = CType(IndicatoreDefault,String)
            End If
            If (FSIndicatore.HasValue = true) Then
                command.Parameters(2).Value = CType(FSIndicatore.Value,Long)
            Else
                command.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (UM Is Nothing) Then
                command.Parameters(3).Value = Global.System.DBNull.Value
            Else
                command.Parameters(3).Value = CType(UM,String)
            End If
            command.Parameters(4).Value = CType(Log,Boolean)
            If (Tipo Is Nothing) Then
                command.Parameters(5).Value = Global.System.DBNull.Value
            Else
                command.Parameters(5).Value = CType(Tipo,String)
            End If
            If (Indicatori Is Nothing) Then
                command.Parameters(6).Value = Global.System.DBNull.Value
            Else
                command.Parameters(6).Value = CType(Indicatori,String)
            End If
            command.Parameters(7).Value = CType(Scalabile,Boolean)
            If (TipoArmonica Is Nothing) Then
                command.Parameters(8).Value = Global.System.DBNull.Value
            Else
                command.Parameters(8).Value = CType(TipoArmonica,String)
            End If
            command.Parameters(9).Value = CType(IndiceArmonica,Short)
            If (FaseArmonica.HasValue = true) Then
                command.Parameters(10).Value = CType(FaseArmonica.Value,Short)
            Else
                command.Parameters(10).Value = Global.System.DBNull.Value
            End If
            command.Parameters(11).Value = CType(IdIndirizzo,Long)
            If (IdMisuraMin.HasValue = true) Then
                command.Parameters(12).Value = CType(IdMisuraMin.Value,Long)
            Else
                command.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (IdMisuraMax.HasValue = true) Then
                command.Parameters(13).Value = CType(IdMisuraMax.Value,Long)
            Else
                command.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (IdMisuraAvg.HasValue = true) Then
                command.Parameters(14).Value = CType(IdMisuraAvg.Value,Long)
            Else
                command.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (IndirizzoModbus Is Nothing) Then
                command.Parameters(15).Value = Global.System.DBNull.Value
            Else
                command.Parameters(15).Value = CType(IndirizzoModbus,String)
            End If
            command.Parameters(16).Value = CType(Lunghezza,Short)
            If (Formato Is Nothing) Then
                command.Parameters(17).Value = Global.System.DBNull.Value
            Else
                command.Parameters(17).Value = CType(Formato,String)
            End If
            If (Accesso Is Nothing) Then
                command.Parameters(18).Value = Global.System.DBNull.Value
            Else
                command.Parameters(18).Value = CType(Accesso,String)
            End If
            command.Parameters(19).Value = CType(Scala,Long)
            If (IdMisuraEnumeratore.HasValue = true) Then
                command.Parameters(20).Value = CType(IdMisuraEnumeratore.Value,Long)
            Else
                command.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (Precisione.HasValue = true) Then
                command.Parameters(21).Value = CType(Precisione.Value,Short)
            Else
                command.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Mask Is Nothing) Then
                command.Parameters(22).Value = Global.System.DBNull.Value
            Else
                command.Parameters(22).Value = CType(Mask,String)
            End If
            If (IdDizionario Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IdDizionario")
            Else
                command.Parameters(23).Value = CType(IdDizionario,String)
            End If
            If (Classe Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Classe")
            Else
                command.Parameters(24).Value = CType(Classe,String)
            End If
            If (it Is Nothing) Then
                Throw New Global.System.ArgumentNullException("it")
            Else
                command.Parameters(25).Value = CType(it,String)
            End If
            If (en Is Nothing) Then
                Throw New Global.System.ArgumentNullException("en")
            Else
                command.Parameters(26).Value = CType(en,String)
            End If
            If (fr Is Nothing) Then
                command.Parameters(27).Value = Global.System.DBNull.Value
            Else
                command.Parameters(27).Value = CType(fr,String)
            End If
            If (pl Is Nothing) Then
                command.Parameters(28).Value = Global.System.DBNull.Value
            Else
                command.Parameters(28).Value = CType(pl,String)
            End If
            If (es Is Nothing) Then
                command.Parameters(29).Value = Global.System.DBNull.Value
            Else
                command.Parameters(29).Value = CType(es,String)
            End If
            If (ru Is Nothing) Then
                command.Parameters(30).Value = Global.System.DBNull.Value
            Else
                command.Parameters(30).Value = CType(ru,String)
            End If
            If (vi Is Nothing) Then
                command.Parameters(31).Value = Global.System.DBNull.Value
            Else
                command.Parameters(31).Value = CType(vi,String)
            End If
            If (IDDizionarioBreve Is Nothing) Then
                Throw New Global.System.ArgumentNullException("IDDizionarioBreve")
            Else
                command.Parameters(32).Value = CType(IDDizionarioBreve,String)
            End If
            If (ClasseBreve Is Nothing) Then
                Throw New Global.System.ArgumentNullException("ClasseBreve")
            Else
                command.Parameters(33).Value = CType(ClasseBreve,String)
            End If
            If (itBreve Is Nothing) Then
                Throw New Global.System.ArgumentNullException("itBreve")
            Else
                command.Parameters(34).Value = CType(itBreve,String)
            End If
            If (enBreve Is Nothing) Then
                Throw New Global.System.ArgumentNullException("enBreve")
            Else
                command.Parameters(35).Value = CType(enBreve,String)
            End If
            If (frBreve Is Nothing) Then
                command.Parameters(36).Value = Global.System.DBNull.Value
            Else
                command.Parameters(36).Value = CType(frBreve,String)
            End If
            If (plBreve Is Nothing) Then
                command.Parameters(37).Value = Global.System.DBNull.Value
            Else
                command.Parameters(37).Value = CType(plBreve,String)
            End If
            If (esBreve Is Nothing) Then
                command.Parameters(38).Value = Global.System.DBNull.Value
            Else
                command.Parameters(38).Value = CType(esBreve,String)
            End If
            If (ruBreve Is Nothing) Then
                command.Parameters(39).Value = Global.System.DBNull.Value
            Else
                command.Parameters(39).Value = CType(ruBreve,String)
            End If
            If (viBreve Is Nothing) Then
                command.Parameters(40).Value = Global.System.DBNull.Value
            Else
                command.Parameters(40).Value = CType(viBreve,String)
            End If
            command.Parameters(41).Value = CType(IdModelloMisura,Long)
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open)  _
                <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
    End Class
    
End Namespace
