''' <summary>
''' Holds one modem command with the reply expected for it and whether that reply means a
''' connection. getModemCommands builds the dial sequence: one entry per semicolon-separated init
''' command, each ending in a carriage return and expecting OK, followed last by an ATDT dial that
''' expects CONNECT.
''' </summary>
Public Class ModemCommand

#Region "PROPERTIES"

    Public Property Command As String
    Public Property Answer As String = "OK"
    Public Property IsConnect As Boolean = False

#End Region

#Region "LIFECYCLES"

    Public Sub New(ByVal command As String)
        Me.Command = command
    End Sub

    Public Sub New(ByVal command As String, ByVal answer As String, ByVal isConnect As Boolean)
        Me.Command = command
        Me.Answer = answer
        Me.IsConnect = isConnect
    End Sub

#End Region

#Region "PUBLIC METHODS"

    Public Shared Function getModemCommands(ByVal initString As String, ByVal telephoneNumber As String) As List(Of ModemCommand)
        Dim listaCmd As List(Of ModemCommand)
        Try
            listaCmd = New List(Of ModemCommand)
            If initString IsNot Nothing Then
                ' Empty segments become bare carriage returns; for example, "ATZ;" yields "ATZ" +
                ' CR and then CR alone.
                For Each s As String In initString.Split(";"c)
                    listaCmd.Add(New ModemCommand(String.Format("{0}{1}", s, vbCr)))
                Next
            End If
            ' The dial entry always comes last and is the only one built with IsConnect set to
            ' True.
            listaCmd.Add(New ModemCommand(String.Format("ATDT {0}{1}", telephoneNumber, vbCr), "CONNECT", True))
        Catch ex As Exception
            listaCmd = Nothing
        End Try
        Return listaCmd
    End Function

#End Region


End Class
