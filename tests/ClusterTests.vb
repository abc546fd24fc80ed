Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.Windows.Forms
Imports PSKExpressSE
Imports Xunit

' The DX cluster window as Windows > DX Cluster opens it from the main window, on the cluster
' stand-in, with radio control on the stand-in rig.
<Collection("WinForms")>
Public Class ClusterTests
    ''' <summary>
    ''' Runs the whole path on a live loopback server: the login greeting, a spot passed on from a
    ''' second client, tuning the rig by selecting that spot, and a spot sent from the main window
    ''' coming back as a new first row.
    ''' </summary>
    <Fact>
    Public Sub SpotFromAnotherClientIsListedTunesTheRigAndTheQSOGoesOutAsASpot()
        ProgramSetup.Start()
        Dim server As New ClusterServer.ClusterServer(0)
        server.Start()
        ' The context in place before the test is kept so the Finally block can restore it;
        ' otherwise the Windows Forms context would stay on this thread for the tests that follow.
        Dim saved = SynchronizationContext.Current
        ' As under Application.Run: the socket's events come through the window's message loop.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        ' The window takes its node as host:port, here the loopback address and the port the
        ' server reports.
        ClsGlobal.mySettings.ClusterAddress = "127.0.0.1:" & server.Port
        ClsGlobal.mySettings.ClusterUserID = "W1TST"
        ' The main window is Form1's default instance, which the cluster window refers to.
        Dim f = PSKExpressSE.My.MyProject.Forms.Form1
        Try
            f.Show()
            ' Radio control must be on before the spot is selected, or there is no rig for the
            ' selection to tune; the Finally block turns it off again.
            f.RadioEnable = True
            f.DXClusterToolStripMenuItem.PerformClick()
            ' Single throws unless the menu click left exactly one DXCluster among the open forms.
            Dim cluster = Application.OpenForms.OfType(Of DXCluster).Single()
            ' The greeting naming W1TST shows the window has logged in with ClusterUserID before
            ' any spot is sent.
            Assert.True(RunUntil(Function() cluster.rxBuffer.Text.Contains("Hello W1TST")))

            Using other As New TcpClient("127.0.0.1", server.Port)
                Dim w As New StreamWriter(other.GetStream(), Encoding.ASCII) With {.AutoFlush = True}
                ' The first line is the second client's login call, which is later expected as the
                ' spotter; the second is a DX command giving the frequency in kHz, the call and
                ' the comment.
                w.Write("K2SEC" & vbCrLf & "DX 14025.0 JA1XYZ CQ test" & vbCrLf)
                Assert.True(RunUntil(Function() cluster.ListView1.Items.Count = 1))
            End Using
            Dim spot = cluster.ListView1.Items(0)
            ' Columns 0 to 5 are call, frequency as sent, UTC date, time, comment and spotter; the
            ' time is left to the pattern check below because its minute is not known in advance.
            Assert.Equal({"JA1XYZ", "14025.0", Date.UtcNow.ToString("dd-MMM-yyyy"), "CQ test", "K2SEC"},
                         {spot.Text, spot.SubItems(1).Text, spot.SubItems(2).Text, spot.SubItems(4).Text, spot.SubItems(5).Text})
            ' The time is four digits and a Z, for example 1432Z.
            Assert.Matches("^\d{4}Z$", spot.SubItems(3).Text)

            ' A click on the spot tunes the rig, and its poll brings the frequency into the display.
            spot.Selected = True
            ' 14025.0 kHz comes back from the rig as 14.02500 MHz, with five decimals, and falls
            ' in 20M.
            Assert.True(RunUntil(Function() f.lblContestFreq.Text = "14.02500" AndAlso CStr(f.cboBand.SelectedItem) = "20M"))
            RunUntil(Function() False, 1.5)
            ' This is checked again after the extra second and a half, so a later rig poll has not
            ' moved the display off the tuned frequency.
            Assert.Equal("14.02500", f.lblContestFreq.Text)

            f.edCall.Text = "ZL1AAA"
            ' The spot goes out with the call from edCall and the rig's current frequency, which
            ' is why 14025.0 is expected in it.
            f.mnuOptionSendDXSpot.PerformClick()
            Assert.True(RunUntil(Function() cluster.ListView1.Items.Count = 2))
            ' The new spot is row 0, so newer spots go on top; its spotter is W1TST, the
            ' ClusterUserID.
            Assert.Equal({"ZL1AAA", "14025.0", "W1TST"},
                         {cluster.ListView1.Items(0).Text, cluster.ListView1.Items(0).SubItems(1).Text, cluster.ListView1.Items(0).SubItems(5).Text})
            cluster.Close()
        Finally
            ' Cleanup runs in reverse order of setup, so a failed assertion still leaves no rig
            ' control, open window, replaced context or listening server for the next test.
            f.RadioEnable = False
            f.Close()
            SynchronizationContext.SetSynchronizationContext(saved)
            server.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' A bare TcpListener acts as the node, so the test decides exactly how the bytes of each line
    ''' are split.
    ''' </summary>
    <Fact>
    Public Sub ASpotSplitOverTwoReceivesIsListedWholeAndTheCommandBoxKeepsTheFocus()
        ProgramSetup.Start()
        ' Port 0 lets the system pick a free port, which is read back from LocalEndpoint for the
        ' cluster address.
        Dim node As New TcpListener(Net.IPAddress.Loopback, 0)
        node.Start()
        Dim saved = SynchronizationContext.Current
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        ClsGlobal.mySettings.ClusterAddress = "127.0.0.1:" & CType(node.LocalEndpoint, Net.IPEndPoint).Port
        Dim f = PSKExpressSE.My.MyProject.Forms.Form1
        Try
            f.Show()
            f.DXClusterToolStripMenuItem.PerformClick()
            Dim cluster = Application.OpenForms.OfType(Of DXCluster).Single()
            ' AcceptTcpClient blocks until the connection opened by the cluster window arrives.
            Using link = node.AcceptTcpClient()
                ' The node's password prompt is answered with the password from the cluster settings.
                ClsGlobal.mySettings.ClusterPassword = "secret"
                ' The read starts before the prompt is written so the reply line cannot be missed;
                ' the password was set only after the window connected, and the reply shows it is
                ' read when the prompt comes.
                Dim reply = New StreamReader(link.GetStream(), Encoding.ASCII).ReadLineAsync()
                ' "password:" plus CR LF is 11 ASCII bytes, hence the count.
                link.GetStream().Write(Encoding.ASCII.GetBytes("password:" & vbCrLf), 0, 11)
                Assert.True(RunUntil(Function() reply.IsCompleted))
                Assert.Equal("secret", reply.Result)
                ' Builds a node-style spot in fixed columns: "DX de ", the spotter padded to 10,
                ' the frequency right-aligned in 8, the call padded to 13, the comment padded to
                ' 24, six spaces, the time and CR LF, 77 characters in all.
                Dim spot = "DX de " & "K2SEC:".PadRight(10) & " " & "14025.0".PadLeft(8) & " " & "JA1XYZ".PadRight(13) & " " &
                           "split spot".PadRight(24) & Space(6) & "1234Z" & vbCrLf
                ' Focus goes to the command box before any data arrives, so the last assertion
                ' shows the incoming spot did not take focus away.
                cluster.txbuffer.Focus()
                ' The timer ticks while only the first part is there.
                Assert.Empty(AnswerDialogs(Sub()
                                               ' The first 30 characters end at "JA1X" (6 + 10 + 1
                                               ' + 8 + 1 + 4), so the call itself is split between
                                               ' the two writes.
                                               link.GetStream().Write(Encoding.ASCII.GetBytes(spot.Substring(0, 30)), 0, 30)
                                               RunUntil(Function() False, 1)
                                               ' The second write carries the rest of the line,
                                               ' from "YZ" through the CR LF.
                                               link.GetStream().Write(Encoding.ASCII.GetBytes(spot.Substring(30)), 0, spot.Length - 30)
                                               RunUntil(Function() cluster.ListView1.Items.Count = 1)
                                           End Sub))
                ' A whole JA1XYZ and the comment without its padding show that the two halves were
                ' read as one line.
                Assert.Equal({"JA1XYZ", "14025.0", "split spot"}, {cluster.ListView1.Items(0).Text, cluster.ListView1.Items(0).SubItems(1).Text,
                                                                   cluster.ListView1.Items(0).SubItems(4).Text})
                Assert.True(cluster.txbuffer.Focused)
            End Using
            cluster.Close()
        Finally
            f.Close()
            SynchronizationContext.SetSynchronizationContext(saved)
            node.Stop()
        End Try
    End Sub
End Class
