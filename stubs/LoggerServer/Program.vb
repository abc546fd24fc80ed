' Stands in for the contest logging program (not to be had here): runs the Logger on this
' machine until stopped with Ctrl+C, printing each command it is sent. Usage: LoggerServer
' [port [program name]] [KEY=value ...]; by default port 1100 (LogClient's default setting) and
' "Amateur Contest Log"; each KEY=value (CALL=, NAME=, STATE=, COUNTRY=, CQZ= ...) is part of the
' operator's station.
Module Program
  Sub Main(ByVal args As String())
    Dim station = args.Where(Function(a) a.Contains("=")).ToArray
    args = args.Where(Function(a) Not a.Contains("=")).ToArray
    Dim port As Integer = If(args.Length > 0, Integer.Parse(args(0)), 1100)
    Dim logger As New Logger(If(args.Length > 1, String.Join(" ", args.Skip(1)), "Amateur Contest Log"))
    For Each kv As String In station
      logger.Station(kv.Split("="c)(0)) = kv.Substring(kv.IndexOf("=") + 1)
    Next
    logger.Echo = True
    Console.WriteLine("Logger stand-in listening on " & logger.Start(port).ToString)
    Threading.Thread.Sleep(Threading.Timeout.Infinite)
  End Sub
End Module
