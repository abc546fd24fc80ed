Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports PSKExpressSE
Imports Xunit

' The WinKeyer and TinyFSK as the main window drives them when their mode is chosen, each a
' stand-in on the device end of a socat pair whose program end is a COM link.
<Collection("WinForms")>
Public Class SerialDeviceTests
    ' Runs the device on the pair's device end, then the main window with the port set by setPort.
    Private Shared Sub WithDevice(Of T As SerialDevices.Device)(makeDevice As Func(Of Stream, Stream, T), setPort As Action(Of String),
                                                             test As Action(Of Form1, T))
        ProgramSetup.Start()
        Dim progEnd As String = Nothing, devEnd As String = Nothing
        Dim socat = SerialCommTests.StartPty(progEnd, devEnd)
        Try
            Using input As New FileStream(devEnd, FileMode.Open, FileAccess.Read, FileShare.ReadWrite),
                  output As New FileStream(devEnd, FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
                Dim device = makeDevice(input, output)
                Dim reader As New Thread(AddressOf device.Run) With {.IsBackground = True}
                reader.Start()
                Using f As New Form1
                    f.Show()
                    Application.DoEvents()
                    setPort(progEnd)
                    Try
                        test(f, device)
                    Finally
                        f.cboMode.SelectedItem = "bpsk"
                        setPort("None")
                        f.Close()
                    End Try
                End Using
            End Using
        Finally
            SerialCommTests.StopPty(socat, progEnd, devEnd)
        End Try
    End Sub

    <Fact>
    Public Sub WinKeyerReportsItsVersionAndKeysTheTXBuffer()
        WithDevice(Function(i, o) New SerialDevices.WinKeyer(i, o), Sub(p) ClsGlobal.mySettings.WinKeyCOMPort = p,
            Sub(f, keyer)
                f.cboMode.SelectedItem = "WINKEY"
                Assert.Equal($"WK3 {SerialDevices.WinKeyer.MajorVersion}.{SerialDevices.WinKeyer.MinorVersion:00}", f.mnuWinkey.Text)
                Assert.True(keyer.HostOpen)
                ' The defaults reach the keyer after the reply to host open: wait for them.
                Assert.True(RunUntil(Function() keyer.Speed = ClsGlobal.mySettings.CWSpeed))
                f.txBuffer.Text = "cq test"
                f.mnuOptionTX.PerformClick()
                Assert.True(RunUntil(Function() keyer.Received = "CQ TEST"))
                f.mnuOptionTX.PerformClick()
                f.cboMode.SelectedItem = "bpsk"
                Assert.True(RunUntil(Function() Not keyer.HostOpen))
                ' With no keyer port, WINKEY falls back to rtty-L, with no window.
                ClsGlobal.mySettings.WinKeyCOMPort = "None"
                Assert.Empty(AnswerDialogs(Sub() f.cboMode.SelectedItem = "WINKEY"))
                Assert.Equal("rtty-L", f.cboMode.SelectedItem)
                Assert.True(f.WinKeyerToolStripMenuItem.Enabled)
                ' A keyer port that cannot be opened is reported and leaves the keyer off.
                ClsGlobal.mySettings.WinKeyCOMPort = "COM98"
                Assert.Single(AnswerDialogs(Sub() f.cboMode.SelectedItem = "WINKEY"))
                Assert.False(f.IsWinKey)
                Assert.True(f.WinKeyerToolStripMenuItem.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub TinyFSKKeysOnTransmitUnkeysOnReceiveOrAbortAndTakesThePolarity()
        WithDevice(Function(i, o) New SerialDevices.TinyFSK(i, o), Sub(p) ClsGlobal.mySettings.TFSKCOMPort = p,
            Sub(f, tfsk)
                f.cboMode.SelectedItem = "TINYFSK"
                f.txBuffer.Text = "ryry"
                f.mnuOptionTX.PerformClick()
                Assert.True(RunUntil(Function() tfsk.Ptt AndAlso tfsk.Received = "RYRY"))
                f.mnuOptionTX.PerformClick()
                Assert.True(RunUntil(Function() Not tfsk.Ptt))
                f.txBuffer.AppendText(" de w1tst")
                f.mnuOptionTX.PerformClick()
                Assert.True(RunUntil(Function() tfsk.Ptt AndAlso tfsk.Received = "RYRY DE W1TST"))
                f.mnuOptionAbort.PerformClick()
                Assert.True(RunUntil(Function() Not tfsk.Ptt))
                ' "~1" mark low, "~0" (inverted) mark high.
                f.FSKInvert = False
                Assert.True(RunUntil(Function() Not tfsk.MarkHigh))
                f.FSKInvert = True
                Assert.True(RunUntil(Function() tfsk.MarkHigh))
                f.FSKInvert = False
                ' A port that cannot be opened is reported and leaves TinyFSK off.
                f.cboMode.SelectedItem = "bpsk"
                ClsGlobal.mySettings.TFSKCOMPort = "COM97"
                Assert.Single(AnswerDialogs(Sub() f.cboMode.SelectedItem = "TINYFSK"))
                Assert.False(f.IsTinyFSK)
            End Sub)
    End Sub
End Class
