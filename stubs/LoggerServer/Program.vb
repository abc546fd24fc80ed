' Stands in for the contest logging program (not to be had here): runs the Logger on this
' machine until stopped with Ctrl+C. Usage: LoggerServer [port [program name]]; by default port
' 1100 (LogClient's default setting) and "Amateur Contest Log".
Module Program
  Sub Main(ByVal args As String())
    Dim port As Integer = If(args.Length > 0, Integer.Parse(args(0)), 1100)
    Dim logger As New Logger(If(args.Length > 1, String.Join(" ", args.Skip(1)), "Amateur Contest Log"))
    Console.WriteLine("Logger stand-in listening on " & logger.Start(port).ToString)
    Threading.Thread.Sleep(Threading.Timeout.Infinite)
  End Sub
End Module
