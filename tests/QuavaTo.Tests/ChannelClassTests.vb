''' <summary>
''' ChannelClass's send path over Modbus TCP against a listener on 127.0.0.1. Every loader reads
''' _device, and Device holds WPF Visibility fields that Mono cannot load, so run and the loaders
''' cannot run here: the batch is set through the Messages property, as loadMessages leaves it, and
''' the private sendMessages that run calls is invoked.
''' </summary>
Public Class ChannelClassTests

    <Fact>
    Public Sub SendMessages_ReadOf125RegistersOverTcp_SendsTheMbapRequestAndKeepsTheAnswerData()
        Dim listener As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim request(11) As Byte
        Dim data(249) As Byte
        For i As Integer = 0 To data.Length - 1
            data(i) = CByte(i)
        Next
        ' The device side, as Modbus TCP says: the request is a 7-byte MBAP header and the PDU; the
        ' answer repeats transaction and unit, its length counts unit, function, byte count and data.
        Dim device = System.Threading.Tasks.Task.Run(
            Sub()
                Using peer = listener.AcceptSocket()
                    Dim got As Integer = 0
                    While got < request.Length
                        got += peer.Receive(request, got, request.Length - got, System.Net.Sockets.SocketFlags.None)
                    End While
                    Dim answer As New System.Collections.Generic.List(Of Byte) From {request(0), request(1), 0, 0, 0, 253, request(6), 3, 250}
                    answer.AddRange(data)
                    peer.Send(answer.ToArray())
                End Using
            End Sub)
        Dim client As New System.Net.Sockets.Socket(System.Net.Sockets.AddressFamily.InterNetwork, System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp)
        client.Connect(System.Net.IPAddress.Loopback, CType(listener.LocalEndpoint, System.Net.IPEndPoint).Port)

        Dim channel As New QuavaTo.Channel With {.IdCanale = 1, .Type = QuavaTo.Channel.CHANNEL_TYPE.ETHERNET_CLIENT, .ProtocolloModbus = 3}
        Dim channelClass As New QuavaTo.ChannelClass(channel, Nothing, Nothing, Nothing, client, Nothing, Nothing, Nothing)
        Dim protocol As New ModbusProtocol.ProtocolModbus(ModbusProtocol.Constants.MODBUS_PROTOCOL.TCP)
        protocol.create03(1, &H1001, 125)
        Dim message As New ModbusProtocol.Message With {.RequestP = protocol, .Format = "BUFFER"}
        channelClass.Messages = New System.Collections.Generic.List(Of ModbusProtocol.Message) From {message}

        Dim sent As Object = GetType(QuavaTo.ChannelClass).GetMethod("sendMessages", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance).Invoke(channelClass, New Object() {3})

        Assert.True(device.Wait(5000))
        client.Close()
        listener.Stop()
        ' Transaction 1 (the first), protocol 0, 6 bytes follow; unit 1, function 03, register 0x1001
        ' counted from 1 is address 0x1000, quantity 125 (the most one read may ask for).
        Assert.Equal(New Byte() {0, 1, 0, 0, 0, 6, 1, 3, &H10, 0, 0, 125}, request)
        ' The 259-byte answer (over 255) is complete, and its 250 data bytes are the message's answer.
        Assert.True(CBool(sent))
        Assert.Equal(data, message.AnswerP.Buffer)
    End Sub

End Class
