Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports LogBridge
Imports nucs.JsonSettings
Imports PSKExpressSE
Imports Xunit

' LogClient, the program's link to the contest logging program, against the logger stand-in.
Public Class LoggerLinkTests
    ''' <summary>
    ''' Drives the whole link against a running logger: connect, pick the contest, enter a QSO,
    ''' fetch the next serial number, push band and mode, then follow a change made on the logger's
    ''' side, with each assert labelled by its step.
    ''' </summary>
    <Fact>
    Public Sub LogClientSendsFieldsEntersQSOsAndFollowsTheLoggersRig()
        Dim logger As New LoggerServer.Logger("NA Sprint Contest Log")
        ' Port 0 lets the system choose a free port, and the endpoint returned is where the client
        ' must connect, so parallel runs never collide on a fixed port.
        Dim ep = logger.Start(0)
        Dim log As New LogClient("LoggerLinkTests")
        ' The handlers fire on the client's socket threads, so the test waits on these events
        ' rather than checking flags right away.
        Dim up As New ManualResetEventSlim, down As New ManualResetEventSlim, entered As New ManualResetEventSlim
        Dim serial As Integer
        ' Status reports True when the link comes up and False when it goes down, so the same
        ' handler serves step 1 and step 7.
        AddHandler log.Status, Sub(state) If state Then up.Set() Else down.Set()
        AddHandler log.EnterEvent, Sub() entered.Set()
        ' The serial number is written from a socket thread and read by the spin in step 4, which
        ' polls until the value appears.
        AddHandler log.NextSeriallNumber, Sub(n) serial = n
        Try
            log.Host = ep.Address.ToString
            log.Port = ep.Port
            SocketClientTests.OnSocketThreads(Sub() log.Enabled = True)
            ' The first connect gets a long 30000 ms limit; every later step allows 5000 ms.
            Assert.True(up.Wait(30000), "step 1")
            ' The logger's name picks the contest; its entry form shows the received serial number.
            Assert.True(SpinWait.SpinUntil(Function() log.CurrentProgram = LogClient.EnuContestName.NAQPSPRINT AndAlso log.HasSerialNumber, 5000), "step 2")

            ' The fields are set before ActionEnter so the entered QSO carries them; the logger
            ' stores Call as CALL and SerialNumberSent as SERIALNOS, as the asserts below read
            ' them.
            log.UpdateLogField(LogClient.EnuFields.Call, "K1ABC")
            log.UpdateLogField(LogClient.EnuFields.SerialNumberSent, "001")
            log.ActionEnter()
            Assert.True(entered.Wait(5000), "step 3")
            ' Locking the logger object keeps this read of its QSO list from overlapping any other
            ' code that locks it.
            SyncLock logger
                Dim qso = Assert.Single(logger.QSOs)
                Assert.Equal("K1ABC", qso("CALL"))
                Assert.Equal("001", qso("SERIALNOS"))
            End SyncLock
            ' After QSO 001 has been entered, the logger answers the request with 2.
            log.GetNextSerialNumber()
            Assert.True(SpinWait.SpinUntil(Function() serial = 2, 5000), "step 4")

            ' The program's band, mode and frequency go to the logger and come back in its reply.
            log.UpdateBM("40", "RTTY")
            ' Frequency is a string in MHz with five decimals, and it must come back in exactly
            ' that form for the string comparison in step 5.
            log.UpdateFrequency("7.08000")
            log.ReadRig()
            Assert.True(SpinWait.SpinUntil(Function() log.GetBand = "40" AndAlso log.GetMode = "RTTY" AndAlso log.GetFrequency = "7.08000", 5000), "step 5")
            ' A change on the logger's side reaches the program through its poll of the rig.
            Using other As New TcpClient(ep.Address.ToString, ep.Port)
                Dim cmd = Encoding.UTF8.GetBytes("<CMD><CHANGEFREQ><VALUE>14.07000</VALUE></CMD>" & vbCrLf)
                other.GetStream().Write(cmd, 0, cmd.Length)
                ' The band follows from the frequency: 14.07000 MHz gives "20", just as 7.08000
                ' gave "40" in step 5.
                Assert.True(SpinWait.SpinUntil(Function() log.GetBand = "20" AndAlso log.GetFrequency = "14.07000", 5000), "step 6")
            End Using

            ' Disabling must raise Status False, which step 7 waits for.
            log.Enabled = False
            Assert.True(down.Wait(5000), "step 7")
        Finally
            ' Disabling again in Finally and stopping the logger free the socket and port even
            ' when an earlier step failed.
            log.Enabled = False
            logger.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' With nothing listening, enabling must report a socket error and a False status, and must
    ''' never claim a connection or a contest.
    ''' </summary>
    <Fact>
    Public Sub NoLoggerListeningRaisesSocketErrorAndStatusFalse()
        Dim logger As New LoggerServer.Logger("Amateur Contest Log")
        Dim ep = logger.Start(0)
        ' Starting then stopping the logger yields a port that is known to be free, so the connect
        ' is refused.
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
        ' up is a plain flag because only its never being set matters here.
        Assert.False(up)
        ' No program reply ever arrives, so the contest stays at None.
        Assert.Equal(LogClient.EnuContestName.None, log.CurrentProgram)
    End Sub

    ' The socket hands on what has arrived: replies that come in one read are each handled, one cut
    ' across two reads is joined, and the visible fields raised already tell of the serial number.
    <Fact>
    Public Sub RepliesArrivingTogetherOrInPiecesAreEachHandled()
        ' The test plays the logger itself on a bare listener so it can control exactly how the
        ' bytes are cut into writes.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim ep = CType(listener.LocalEndpoint, IPEndPoint)
        Dim log As New LogClient("LoggerLinkTests")
        ' fields stays Nothing until VisibleFields is raised; sn records HasSerialNumber at the
        ' moment that event fires, not afterwards.
        Dim spots As New List(Of String), serial As Integer, fields As List(Of String) = Nothing, sn As Boolean
        AddHandler log.DXSpot, Sub(spot)
                                   SyncLock spots
                                       spots.Add(spot.Call)
                                   End SyncLock
                               End Sub
        AddHandler log.NextSeriallNumber, Sub(n) serial = n
        AddHandler log.VisibleFields, Sub(f)
                                          sn = log.HasSerialNumber
                                          fields = f
                                      End Sub
        Try
            log.Host = ep.Address.ToString
            log.Port = ep.Port
            SocketClientTests.OnSocketThreads(Sub() log.Enabled = True)
            ' The accept starts only after enabling, since the client's connect is what completes
            ' it.
            Dim accept = listener.AcceptTcpClientAsync()
            Assert.True(accept.Wait(5000))
            Using server = accept.Result, stream = server.GetStream()
                ' The first piece holds two whole replies plus the start of a spot cut after
                ' "VK2"; the second begins with "YY", so the joined call must read VK2YY.
                For Each piece In {"<CMD><NEXTSERIALNUMBERRESPONSE><VALUE>7</VALUE></CMD>" & vbCrLf & "<CMD><DXSPOT><CALL>JA1XX</CALL></CMD>" & vbCrLf & "<CMD><DXSPOT><CALL>VK2",
                                   "YY</CALL></CMD>" & vbCrLf & "<CMD><VISIBLEFIELDSRESPONSE><CONTROL>TXTENTRYCALL</CONTROL></CMD>" & vbCrLf &
                                   "<CMD><VISIBLEFIELDSRESPONSE><CONTROL>TXTENTRYSERIALNOR</CONTROL></CMD>" & vbCrLf}
                    Dim b = Encoding.UTF8.GetBytes(piece)
                    stream.Write(b, 0, b.Length)
                    ' The 300 ms pause makes each piece likely to arrive in a read of its own,
                    ' which is the splitting under test.
                    Thread.Sleep(300)
                Next
                Assert.True(SpinWait.SpinUntil(Function() serial = 7 AndAlso spots.Count = 2 AndAlso fields IsNot Nothing, 5000))
                Assert.Contains("JA1XX", spots)
                Assert.Contains("VK2YY", spots)
                ' The two controls were sent as separate replies, yet both end up in the list that
                ' is raised.
                Assert.Equal(2, fields.Count)
                ' A visible serial-number control among the fields sets HasSerialNumber before
                ' VisibleFields is raised.
                Assert.True(sn)
                ' The logger's name picks the contest, and a name of one word still gives its version.
                Dim programs As New Dictionary(Of String, LogClient.EnuContestName) From {
                    {"NCJ North American Sprint", LogClient.EnuContestName.NCJSprint}, {"Logger", LogClient.EnuContestName.AmateurContestLog}}
                For Each pgm In programs
                    ' VER is set to the name's length (25 and 6), so each reply leaves a version
                    ' different from the one before it.
                    Dim b = Encoding.UTF8.GetBytes($"<CMD><PROGRAMRESPONSE><PGM>{pgm.Key}</PGM><VER>{pgm.Key.Length}</VER></CMD>" & vbCrLf)
                    stream.Write(b, 0, b.Length)
                    ' Waiting for this version proves that this reply has been handled before
                    ' CurrentProgram is checked.
                    Assert.True(SpinWait.SpinUntil(Function() log.ProgramVersion = pgm.Key.Length.ToString, 5000), pgm.Key)
                    Assert.Equal(pgm.Value, log.CurrentProgram)
                Next
            End Using
        Finally
            log.Enabled = False
            listener.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Once the logger stops, the client must drop its rig-polling state, not just report the link
    ''' as down.
    ''' </summary>
    <Fact>
    Public Sub ALoggerThatGoesAwayIsNoLongerPolled()
        Dim logger As New LoggerServer.Logger("Amateur Contest Log")
        Dim ep = logger.Start(0)
        Dim log As New LogClient("LoggerLinkTests")
        Dim up As New ManualResetEventSlim, down As New ManualResetEventSlim
        AddHandler log.Status, Sub(state) If state Then up.Set() Else down.Set()
        log.Host = ep.Address.ToString
        log.Port = ep.Port
        SocketClientTests.OnSocketThreads(Sub() log.Enabled = True)
        Assert.True(up.Wait(30000))
        ' The logger's rig answers with a frequency, so it is polled.
        Assert.True(SpinWait.SpinUntil(Function() log.IsRigResponse, 5000))
        ' Stopping the logger breaks the connection; the client then reports the link down and
        ' clears IsRigResponse within 3000 ms.
        logger.Stop()
        Assert.True(down.Wait(5000))
        Assert.True(SpinWait.SpinUntil(Function() Not log.IsRigResponse, 3000))
    End Sub
End Class

''' <summary>
''' Tests in the same xUnit collection run one after another, so the shared forms and settings are
''' never used by two tests at once.
''' </summary>
<Collection("WinForms")>
Public Class LoggerLinkProgramTests
    ' The program's link as the user runs it: left enabled, it comes up at the start; a field sent
    ' from the RX popup reaches the logger, Log enters the QSO there and the next serial number comes
    ' back; a band change on either side follows on the other, and the logger keeps its own mode.
    <Fact>
    Public Sub LinkLeftEnabledComesUpAtTheStartAndCarriesTheQSO()
        ProgramSetup.Start()
        Dim logger As New LoggerServer.Logger("Amateur Contest Log")
        Dim ep = logger.Start(0)
        Dim docs = Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments)
        ' The settings file sits under the common documents folder, or under the personal folder
        ' when that path is empty.
        Dim file = If(docs = "", Environment.GetFolderPath(Environment.SpecialFolder.Personal), docs) & "\FENVIDEXInterface\FENVIDEX_PSKExpressSE.json"
        ' The file's prior content, or Nothing when it did not exist, is kept so the Finally block
        ' can restore or delete it.
        Dim saved As String = If(IO.File.Exists(file), IO.File.ReadAllText(file), Nothing)
        Dim settings = JsonSettings.Load(Of TSettings)(file)
        settings.Host = ep.Address.ToString
        settings.Port = ep.Port
        settings.Enabled = True
        settings.UpdateBandMode = True
        settings.SuspendLocalLogging = True
        ' Settings are saved before Form1 is created, so the form finds the link enabled when it
        ' starts.
        settings.Save()
        Try
            Using f As New Form1
                ' AnswerDialogs wraps Show so that any message box raised at start-up cannot block
                ' the test.
                SocketClientTests.OnSocketThreads(Sub() AnswerDialogs(Sub() f.Show()))
                ' The first serial number shown must end in 001, which proves both the connection
                ' and the logger's first answer.
                Assert.True(RunUntil(Function() f.FENVIDEXStatus AndAlso f.lblSerialNumber.Text.EndsWith("001"), 30))

                f.mnuSelectedText.Text = "Bill"
                f.SendToNameToolStripMenuItem.PerformClick()
                ' Logging enters the QSO on the logger, and the logger then answers with 002 for
                ' the label.
                f.btnLog.PerformClick()
                Assert.True(RunUntil(Function() f.lblSerialNumber.Text.EndsWith("002")))
                SyncLock logger
                    Assert.Equal("Bill", Assert.Single(logger.QSOs)("NAMER"))
                End SyncLock

                f.cboBand.SelectedItem = "15M"
                Assert.True(RunUntil(Function() logger.Band = "15"))
                Using other As New TcpClient(ep.Address.ToString, ep.Port)
                    ' Two commands are sent in one write with no line break between them, and both
                    ' must be acted on.
                    Dim cmd = Encoding.UTF8.GetBytes("<CMD><CHANGEFREQ><VALUE>7.03500</VALUE></CMD><CMD><CHANGEMODE><VALUE>RTTY</VALUE></CMD>")
                    other.GetStream().Write(cmd, 0, cmd.Length)
                    ' 7.03500 MHz selects 40M in the band box, and the RTTY mode reaches the
                    ' contest-mode label.
                    Assert.True(RunUntil(Function() CStr(f.cboBand.SelectedItem) = "40M" AndAlso f.lblContestMode.Text = "RTTY"))
                End Using
                ' The condition is never true, so this only keeps the window running for 1.5 s,
                ' long enough for any mode the program might push back.
                RunUntil(Function() False, 1.5)
                Assert.Equal("RTTY", logger.Mode)
                ' The rig's frequency reaches the logger in MHz.
                f.RadioEnable = True
                f.Button3.PerformClick()
                ' Val compares the two values as numbers, so the logger's figure and the label
                ' match even when their digits are written differently.
                Assert.True(RunUntil(Function() f.lblContestFreq.Text.StartsWith("7.0") AndAlso
                                                   Val(logger.Freq) = Val(f.lblContestFreq.Text)), logger.Freq & " " & f.lblContestFreq.Text)
                f.RadioEnable = False
                ' Disabling disconnects; the window closes once the link has said so.
                f.FENVIDEXEnable = False
                Assert.True(RunUntil(Function() Not f.FENVIDEXStatus))
                f.Close()
            End Using
        Finally
            logger.Stop()
            ' The user's settings file is put back as it was, or deleted when the test created it.
            If saved Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllText(file, saved)
        End Try
    End Sub
End Class
