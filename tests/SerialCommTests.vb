Imports System.Diagnostics
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

<Collection("WinForms")>
Public Class SerialCommTests
    ' A pseudo-terminal pair from socat stands in for a serial device. The program's end is a COM
    ' link in the working folder, a name the program opens; the device's end is in the temp folder.
    Friend Shared Function StartPty(ByRef progEnd As String, ByRef devEnd As String) As Process
        ' The COM prefix makes the name one the program opens as a port. The 12 hex digits of a
        ' new Guid keep pairs from parallel tests apart. The path is relative, so the link lands
        ' in the working folder.
        progEnd = "COM" & Guid.NewGuid().ToString("N").Substring(0, 12)
        devEnd = Path.Combine(Path.GetTempPath(), progEnd & "dev")
        ' socat joins two raw pseudo-terminals with echo off and makes a symlink for each at the
        ' given name.
        Dim p = Process.Start("socat", $"pty,raw,echo=0,link={progEnd} pty,raw,echo=0,link={devEnd}")
        ' This waits up to 50 × 100 ms = 5 s for both links. If they never appear the function
        ' still returns, and opening the port then fails.
        For i = 1 To 50
            If File.Exists(progEnd) AndAlso File.Exists(devEnd) Then Exit For
            Thread.Sleep(100)
        Next
        Return p
    End Function

    Friend Shared Sub StopPty(socat As Process, progEnd As String, devEnd As String)
        socat.Kill()
        ' The links are deleted only after socat has exited. File.Delete does nothing for a file
        ' that is not there.
        socat.WaitForExit()
        File.Delete(progEnd) : File.Delete(devEnd)
    End Sub

    <Fact>
    Public Sub WrittenCharacterArrivesUpperCased()
        Dim progEnd As String = Nothing, devEnd As String = Nothing
        Dim socat = StartPty(progEnd, devEnd)
        Try
            Using port As New SerialComm.SerialComm(progEnd, 9600, "None", 8, 10)
                Using dev As New FileStream(devEnd, FileMode.Open, FileAccess.ReadWrite)
                    ' A lowercase c goes in and an uppercase C comes out on the device end.
                    port.WriteData(AscW("c"c))
                    Dim b(0) As Byte
                    ' This Read has no timeout, so it blocks until the byte arrives.
                    Assert.Equal(1, dev.Read(b, 0, 1))
                    Assert.Equal(CByte(AscW("C"c)), b(0))
                End Using
            End Using
        Finally
            StopPty(socat, progEnd, devEnd)
        End Try
    End Sub

    <Fact>
    Public Sub VbSerialCommWritesToTheDeviceAndShowsWhatItSends()
        Dim progEnd As String = Nothing, devEnd As String = Nothing
        Dim socat = StartPty(progEnd, devEnd)
        Try
            ' The window has a handle, as the cluster window's has: the reader thread's characters
            ' are handed to it through BeginInvoke.
            Dim window As New RichTextBox()
            ' Reading Handle creates the window's handle, which BeginInvoke needs.
            Dim handle = window.Handle
            Dim tnc As New SerialComm.VbSerialComm With {.DisplayWindow = window, .PortName = progEnd, .BaudRate = "9600",
                .DataBits = "8", .Parity = "None", .StopBits = "1", .CurrentTransmissionType = SerialComm.VbSerialComm.TransmissionType.Text}
            tnc.OpenPort()
            Try
                Using dev As New FileStream(devEnd, FileMode.Open, FileAccess.ReadWrite)
                    tnc.WriteData("restart" & vbCrLf)
                    ' b(8) holds 9 bytes: 7 for "restart" plus CR and LF. Each read waits at most
                    ' 5000 ms.
                    Dim b(8) As Byte, n = 0
                    Do While n < b.Length
                        Dim read = dev.ReadAsync(b, n, b.Length - n)
                        Assert.True(read.Wait(5000))
                        n += read.Result
                    Loop
                    Assert.Equal("restart" & vbCrLf, Encoding.ASCII.GetString(b))
                    Dim spot = Encoding.ASCII.GetBytes("DX de K1ABC: 14025.0 JA1XYZ" & vbCrLf)
                    dev.Write(spot, 0, spot.Length) : dev.Flush()
                    ' RunUntil pumps messages, so the BeginInvoke calls from the reader thread run
                    ' and the text reaches the window.
                    Assert.True(RunUntil(Function() window.Text.Contains("JA1XYZ")))
                    Assert.Contains("DX de K1ABC: 14025.0 JA1XYZ", window.Text)
                End Using
            Finally
                ' The port is closed in the inner Finally, before socat is stopped in the outer
                ' one.
                tnc.ClosePort()
            End Try
        Finally
            StopPty(socat, progEnd, devEnd)
        End Try
    End Sub
End Class
