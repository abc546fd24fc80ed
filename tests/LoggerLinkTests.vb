Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports LogBridge
Imports Xunit

' LogClient, the program's link to the contest logging program, against the logger stand-in.
Public Class LoggerLinkTests
    <Fact>
    Public Sub LogClientSendsFieldsEntersQSOsAndFollowsTheLoggersRig()
        Dim logger As New LoggerServer.Logger("NA Sprint Contest Log")
        Dim ep = logger.Start(0)
        Dim log As New LogClient("LoggerLinkTests")
        Dim up As New ManualResetEventSlim, down As New ManualResetEventSlim, entered As New ManualResetEventSlim
        Dim serial As Integer
        AddHandler log.Status, Sub(state) If state Then up.Set() Else down.Set()
        AddHandler log.EnterEvent, Sub() entered.Set()
        AddHandler log.NextSeriallNumber, Sub(n) serial = n
        Try
            log.Host = ep.Address.ToString
            log.Port = ep.Port
            SocketClientTests.OnSocketThreads(Sub() log.Enabled = True)
            Assert.True(up.Wait(30000))
            ' The logger's name picks the contest; its entry form shows the received serial number.
            Assert.True(SpinWait.SpinUntil(Function() log.CurrentProgram = LogClient.EnuContestName.NAQPSPRINT AndAlso log.HasSerialNumber, 5000))

            log.UpdateLogField(LogClient.EnuFields.Call, "K1ABC")
            log.UpdateLogField(LogClient.EnuFields.SerialNumberSent, "001")
            log.ActionEnter()
            Assert.True(entered.Wait(5000))
            SyncLock logger
                Dim qso = Assert.Single(logger.QSOs)
                Assert.Equal("K1ABC", qso("CALL"))
                Assert.Equal("001", qso("SERIALNOS"))
            End SyncLock
            log.GetNextSerialNumber()
            Assert.True(SpinWait.SpinUntil(Function() serial = 2, 5000))

            ' The program's band, mode and frequency go to the logger and come back in its reply.
            log.UpdateBM("40", "RTTY")
            log.UpdateFrequency("7.08000")
            log.ReadRig()
            Assert.True(SpinWait.SpinUntil(Function() log.GetBand = "40" AndAlso log.GetMode = "RTTY" AndAlso log.GetFrequency = "7.08000", 5000))
            ' A change on the logger's side reaches the program through its poll of the rig.
            Using other As New TcpClient(ep.Address.ToString, ep.Port)
                Dim cmd = Encoding.UTF8.GetBytes("<CMD><CHANGEFREQ><VALUE>14.07000</VALUE></CMD>" & vbCrLf)
                other.GetStream().Write(cmd, 0, cmd.Length)
                Assert.True(SpinWait.SpinUntil(Function() log.GetBand = "20" AndAlso log.GetFrequency = "14.07000", 5000))
            End Using

            log.Enabled = False
            Assert.True(down.Wait(5000))
        Finally
            log.Enabled = False
            logger.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub NoLoggerListeningRaisesSocketErrorAndStatusFalse()
        Dim logger As New LoggerServer.Logger("Amateur Contest Log")
        Dim ep = logger.Start(0)
        logger.Stop()
        Dim log As New LogClient("LoggerLinkTests")
        Dim failed As New ManualResetEventSlim, down As New ManualResetEventSlim, up As Boolean
        AddHandler log.SocketError, Sub(err) failed.Set()
        AddHandler log.Status, Sub(state) If state Then up = True Else down.Set()
        log.Host = ep.Address.ToString
        log.Port = ep.Port
        SocketClientTests.OnSocketThreads(Sub() log.Enabled = True)
        Assert.True(failed.Wait(5000))
        Assert.True(down.Wait(5000))
        Assert.False(up)
        Assert.Equal(LogClient.EnuContestName.None, log.CurrentProgram)
    End Sub
End Class
