' Runs the stand-in web server (StubWebServer.vb) until the process is ended:
'   mono WebServer.exe <port> [data folder]
Imports System.Threading

Module Program
    Function Main(ByVal args() As String) As Integer
        If args.Length < 1 Then
            Console.Error.WriteLine("usage: WebServer.exe <port> [data folder]")
            Return 1
        End If
        Dim server As New StubWebServer(CInt(args(0)), If(args.Length > 1, args(1), Nothing))
        server.Start()
        Console.WriteLine("Stand-in web server on " & server.BaseAddress)
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function
End Module
