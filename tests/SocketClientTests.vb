Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports LogBridge
Imports Xunit

''' <summary>
''' There is no collection attribute, so these tests may run beside the others.
''' </summary>
Public Class SocketClientTests
    ''' <summary>
    ''' Runs connect with no SynchronizationContext, so the socket's events come on its own threads
    ''' and not on xunit's workers, which waiting tests hold.
    ''' </summary>
    Friend Shared Sub OnSocketThreads(ByVal connect As Action)
        Dim saved = SynchronizationContext.Current
        SynchronizationContext.SetSynchronizationContext(Nothing)
        Try
            connect()
        Finally
            ' The saved context is restored in Finally, so the xunit worker gets it back even when
            ' connect throws.
            SynchronizationContext.SetSynchronizationContext(saved)
        End Try
    End Sub

    Private Shared Function StartListener() As TcpListener
        ' Port 0 lets the system pick a free port, which is read back from LocalEndpoint.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Return listener
    End Function

    <Fact>
    Public Sub ConnectsCarriesTextBothWaysAndSeesTheOtherSideClose()
        Dim listener = StartListener()
        Dim ep = CType(listener.LocalEndpoint, IPEndPoint)
        Dim client As New SocketClient
        Dim connected As New ManualResetEventSlim, disconnected As New ManualResetEventSlim
        Dim received As String = "", total As Integer
        AddHandler client.OnConnect, Sub(sNow) connected.Set()
        AddHandler client.OnDataArrival, Sub(sData, iTotalBytes, sNow)
                                             received &= sData
                                             total += iTotalBytes
                                         End Sub
        AddHandler client.OnDisconnect, Sub(sNow) disconnected.Set()
        Try
            OnSocketThreads(Sub() client.Connect(ep.Address.ToString, ep.Port))
            ' AcceptTcpClient blocks until the client's connect reaches the listener.
            Using peer = listener.AcceptTcpClient(), stream = peer.GetStream()
                Assert.True(connected.Wait(5000))
                Assert.True(client.Connected())
                client.SendData("K1ABC" & vbCrLf)
                ' buf(6) is 7 bytes, for the 5-character call plus CR and LF. ReadTimeout makes a
                ' stalled Read throw instead of hanging.
                Dim buf(6) As Byte, got As Integer
                stream.ReadTimeout = 5000
                Do While got < buf.Length
                    got += stream.Read(buf, got, buf.Length - got)
                Loop
                Assert.Equal("K1ABC" & vbCrLf, Encoding.UTF8.GetString(buf))
                Dim spot = Encoding.UTF8.GetBytes("DX de W1AW: 14025.0 K1ABC" & vbCrLf)
                stream.Write(spot, 0, spot.Length)
                ' Data may arrive over several events. The test waits until the byte count
                ' matches, and received then holds all the pieces joined.
                Assert.True(SpinWait.SpinUntil(Function() total = spot.Length, 5000))
                Assert.Equal("DX de W1AW: 14025.0 K1ABC" & vbCrLf, received)
            End Using
            ' Leaving the Using closes the server's end, which should raise OnDisconnect.
            Assert.True(disconnected.Wait(5000))
            Assert.False(client.Connected)
        Finally
            listener.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub RefusedConnectionRaisesOnError()
        Dim listener = StartListener()
        Dim ep = CType(listener.LocalEndpoint, IPEndPoint)
        ' With the listener stopped, nothing listens on that port, so the connect is refused.
        listener.Stop()
        Dim client As New SocketClient
        Dim failed As New ManualResetEventSlim, number As Integer, connected As Boolean
        AddHandler client.OnConnect, Sub(sNow) connected = True
        AddHandler client.OnError, Sub(sDescription, iNumber, sNow)
                                       number = iNumber
                                       failed.Set()
                                   End Sub
        OnSocketThreads(Sub() client.Connect(ep.Address.ToString, ep.Port))
        Assert.True(failed.Wait(5000))
        ' iNumber carries the SocketError code.
        Assert.Equal(CInt(SocketError.ConnectionRefused), number)
        Assert.False(connected)
        Assert.False(client.Connected)
    End Sub
End Class
