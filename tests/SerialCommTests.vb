Imports System.Diagnostics
Imports System.IO
Imports System.Threading
Imports Xunit

Public Class SerialCommTests
    ' A pseudo-terminal pair from socat stands in for a serial device; the program opens one end.
    Friend Shared Function StartPty(ByRef progEnd As String, ByRef devEnd As String) As Process
        Dim dir As String = Path.Combine(Path.GetTempPath(), "pty" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        progEnd = Path.Combine(dir, "COM7") : devEnd = Path.Combine(dir, "dev")
        Dim p = Process.Start("socat", $"pty,raw,echo=0,link={progEnd} pty,raw,echo=0,link={devEnd}")
        For i = 1 To 50
            If File.Exists(progEnd) AndAlso File.Exists(devEnd) Then Exit For
            Thread.Sleep(100)
        Next
        Return p
    End Function

    <Fact>
    Public Sub WrittenCharacterArrivesUpperCased()
        Dim progEnd As String = Nothing, devEnd As String = Nothing
        Dim socat = StartPty(progEnd, devEnd)
        Try
            Using port As New SerialComm.SerialComm(progEnd, 9600, "None", 8, 10)
                Using dev As New FileStream(devEnd, FileMode.Open, FileAccess.ReadWrite)
                    port.WriteData(AscW("c"c))
                    Dim b(0) As Byte
                    Assert.Equal(1, dev.Read(b, 0, 1))
                    Assert.Equal(CByte(AscW("C"c)), b(0))
                End Using
            End Using
        Finally
            socat.Kill()
        End Try
    End Sub
End Class
