' Starts one serial-device stand-in on the device end of a pseudo-terminal pair.
Module Program
    Function Main(args As String()) As Integer
        If args.Length < 2 Then
            Console.WriteLine("usage: SerialDevices tnc|winkeyer|tinyfsk <device end of the pty pair> [cluster host:port, for the tnc]")
            Return 2
        End If
        Using input As New FileStream(args(1), FileMode.Open, FileAccess.Read, FileShare.ReadWrite),
              output As New FileStream(args(1), FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
            Dim device As Device
            Select Case args(0).ToLowerInvariant()
                Case "tnc" : device = New Tnc(input, output, If(args.Length > 2, args(2), Nothing))
                Case "winkeyer" : device = New WinKeyer(input, output)
                Case "tinyfsk" : device = New TinyFSK(input, output)
                Case Else
                    Console.WriteLine("unknown device: " & args(0))
                    Return 2
            End Select
            Console.WriteLine(args(0) & " stand-in on " & args(1))
            device.Run()
        End Using
        Return 0
    End Function
End Module
