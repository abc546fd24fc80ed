' Starts the DX cluster stand-in on 127.0.0.1 at the port given (default 7300).
Module Program
    Sub Main(args As String())
        Dim server As New ClusterServer(If(args.Length > 0, CInt(args(0)), 7300))
        server.Start()
        Console.WriteLine("DX cluster stand-in on 127.0.0.1:" & server.Port)
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
