Option Strict Off
Option Explicit On

Namespace DataSetTableAdapters

    ''' <summary>
    ''' Clears and refills the Parametro table one row at a time. Index 0 deletes every row and
    ''' index 1 inserts one, and DeleteAll and Insert1 call Execute with these indexes.
    ''' </summary>
    Public Class Parametro_TableAdapter
        Inherits SQLiteTableAdapter

        Protected Overrides Function CommandTexts() As String()
            Return New String() {
                DeleteAllSql("Parametro"),
                InsertSql("Parametro", "IdModelloParametro", "IdFamiglia", "CodiceModello", "IdModello", "IdMenuParametro", "IdMenuParametroCkb", "IdParametro", "UM", "Tipo", "IdIndirizzoParametro",
                          "CodiceParametro", "IndirizzoModbus", "Lunghezza", "Formato", "IdParametroEnumeratore", "Scala", "ValoreMin", "ValoreMax", "ValoreDefault", "LivelloAccesso", "Indirizzo",
                          "FunzioneScrittura", "Mask", "IdDizionario", "Classe", "it", "en", "fr", "pl", "es", "ru", "vi", "Psw")}
        End Function

        Public Function DeleteAll() As Integer
            Return Me.Execute(0)
        End Function

        ''' <summary>
        ''' A Nullable argument without a value is boxed as Nothing, and Run turns Nothing into
        ''' DBNull.Value, so that column is stored as NULL. Long, Short and String arguments go in
        ''' as given, and a Nothing string also becomes NULL.
        ''' </summary>
        Public Function Insert1(ByVal IdModelloParametro As Long, ByVal IdFamiglia As Global.System.Nullable(Of Long), ByVal CodiceModello As String, ByVal IdModello As Global.System.Nullable(Of Long),
                                ByVal IdMenuParametro As Global.System.Nullable(Of Long), ByVal IdMenuParametroCkb As Global.System.Nullable(Of Long), ByVal IdParametro As Long, ByVal UM As String, ByVal Tipo As String,
                                ByVal IdIndirizzoParametro As Long, ByVal CodiceParametro As String, ByVal IndirizzoModbus As String, ByVal Lunghezza As Short, ByVal Formato As String,
                                ByVal IdParametroEnumeratore As Global.System.Nullable(Of Long), ByVal Scala As Global.System.Nullable(Of Long), ByVal ValoreMin As Long, ByVal ValoreMax As Global.System.Nullable(Of Long),
                                ByVal ValoreDefault As String, ByVal LivelloAccesso As String, ByVal Indirizzo As String, ByVal FunzioneScrittura As Global.System.Nullable(Of Short), ByVal Mask As String,
                                ByVal IdDizionario As String, ByVal Classe As String, ByVal it As String, ByVal en As String, ByVal fr As String, ByVal pl As String, ByVal es As String, ByVal ru As String, ByVal vi As String,
                                ByVal Psw As Global.System.Nullable(Of Long)) As Integer
            ' Returns the rows affected by the insert. The connection is opened and closed around
            ' the call only if it was closed beforehand, so a caller that holds it open can batch
            ' many inserts on it.
            Return Me.Execute(1, IdModelloParametro, IdFamiglia, CodiceModello, IdModello, IdMenuParametro, IdMenuParametroCkb, IdParametro, UM, Tipo, IdIndirizzoParametro, CodiceParametro, IndirizzoModbus,
                              Lunghezza, Formato, IdParametroEnumeratore, Scala, ValoreMin, ValoreMax, ValoreDefault, LivelloAccesso, Indirizzo, FunzioneScrittura, Mask, IdDizionario, Classe, it, en, fr, pl, es, ru, vi, Psw)
        End Function
    End Class
End Namespace
