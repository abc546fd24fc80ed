' Stand-in for a DX cluster node, which cannot be had here: a telnet-style server on 127.0.0.1
' that asks each client for its call sign, relays each "DX <freq> <call> <comment>" line that any
' client sends to all clients as a spot line, and closes a client's connection on "bye".
Public Class ClusterServer
    Private ReadOnly Listener As TcpListener
    Private ReadOnly Clients As New List(Of StreamWriter)

    ''' <summary>Port 0 takes a free port; Port tells which once started.</summary>
    Public Sub New(port As Integer)
        Listener = New TcpListener(IPAddress.Loopback, port)
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(Listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public Sub Start()
        Listener.Start()
        Dim accept As New Thread(AddressOf AcceptClients) With {.IsBackground = True}
        accept.Start()
    End Sub

    Public Sub [Stop]()
        Listener.Stop()
        SyncLock Clients
            For Each c In Clients
                c.BaseStream.Close()
            Next
            Clients.Clear()
        End SyncLock
    End Sub

    ''' <summary>
    ''' The spot line in the cluster's fixed columns: spotter from column 6, frequency (kHz)
    ''' right-aligned in 17-24, call 26-38, comment 40-69, time 70-74 ("hhmmZ").
    ''' </summary>
    Public Shared Function SpotLine(spotter As String, freq As Double, dxCall As String, comment As String, utc As Date) As String
        Return "DX de " & Fit(spotter & ":", 10) & " " & freq.ToString("0.0", Globalization.CultureInfo.InvariantCulture).PadLeft(8) &
               " " & Fit(dxCall, 13) & " " & Fit(comment, 30) & utc.ToString("HHmm") & "Z"
    End Function

    Private Shared Function Fit(text As String, width As Integer) As String
        Return text.PadRight(width).Substring(0, width)
    End Function

    Private Sub AcceptClients()
        Try
            Do
                Dim client = Listener.AcceptTcpClient()
                Dim session As New Thread(Sub() Serve(client)) With {.IsBackground = True}
                session.Start()
            Loop
        Catch ex As SocketException
            ' Stopped.
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Private Sub Serve(client As TcpClient)
        Using client
            Dim stream = client.GetStream()
            Dim reader As New StreamReader(stream, Encoding.ASCII)
            Dim writer As New StreamWriter(stream, Encoding.ASCII) With {.AutoFlush = True, .NewLine = vbCrLf}
            Try
                writer.Write("Please enter your call: ")
                Dim spotter = reader.ReadLine()?.Trim().ToUpperInvariant()
                If String.IsNullOrEmpty(spotter) Then Return
                writer.WriteLine("Hello " & spotter & ", this is a stand-in DX cluster.")
                SyncLock Clients
                    Clients.Add(writer)
                End SyncLock
                Do
                    Dim line = reader.ReadLine()
                    If line Is Nothing Then Exit Do
                    Console.WriteLine(spotter & ": " & line)
                    Dim words = line.Split(New Char() {" "c}, 4, StringSplitOptions.RemoveEmptyEntries)
                    Dim freq As Double
                    If line.Trim().ToLowerInvariant() = "bye" Then
                        writer.WriteLine("73 " & spotter)
                        Exit Do
                    ElseIf words.Length >= 3 AndAlso words(0).ToUpperInvariant() = "DX" Then
                        If Double.TryParse(words(1), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, freq) Then
                            Relay(SpotLine(spotter, freq, words(2).ToUpperInvariant(), If(words.Length > 3, words(3), ""), Date.UtcNow))
                        Else
                            writer.WriteLine("Invalid frequency: " & words(1))
                        End If
                    End If
                Loop
            Catch ex As IOException
            Catch ex As ObjectDisposedException
            Finally
                SyncLock Clients
                    Clients.Remove(writer)
                End SyncLock
            End Try
        End Using
    End Sub

    Private Sub Relay(line As String)
        SyncLock Clients
            For Each c In Clients
                Try
                    c.WriteLine(line)
                Catch ex As IOException
                End Try
            Next
        End SyncLock
    End Sub
End Class
