Imports System.Collections.Concurrent
Imports Xunit

''' <summary>
''' RigCat is made, enabled and disabled inside each test, so these tests need no program start and
''' no WinForms collection. Events are gathered in BlockingCollections because they come from
''' another thread.
''' </summary>
Public Class RigCatTests
    ' RigCat polls the rig every 500 ms and raises its events on a thread-pool thread.
    Private Shared Function Arrives(Of T)(events As BlockingCollection(Of T), wanted As T) As Boolean
        Dim got As T
        ' Each TryTake waits up to 5000 ms. The loop ends with False only when a wait runs out, so
        ' values queued before the wanted one are passed over.
        Do While events.TryTake(got, 5000)
            ' This resolves to the shared Object.Equals, which compares Integer and String values
            ' by value.
            If Equals(got, wanted) Then Return True
        Loop
        Return False
    End Function

    <Fact>
    Public Sub FrequencyAndModeSetOnTheRigComeBackThroughThePoll()
        Dim rig As New RigCat.RigCat()
        Dim freqs As New BlockingCollection(Of Integer), modes As New BlockingCollection(Of String)
        AddHandler rig.OnFreq, Sub(f) freqs.Add(f)
        AddHandler rig.OnMode, Sub(m) modes.Add(m)
        ' The handlers are attached before Enable, so the first poll's events are collected too.
        rig.Enable(True)
        Try
            rig.SetFreq(7040000)
            rig.SetModeStr("LSB")
            ' A poll that ran before SetFreq reached the rig may report an older value first.
            ' Arrives skips it and waits for 7040000.
            Assert.True(Arrives(freqs, 7040000))
            Assert.True(Arrives(modes, "LSB"))
        Finally
            ' This is in Finally so the polling stops even when an assert fails.
            rig.Enable(False)
        End Try
    End Sub

    <Fact>
    Public Sub SetRadioSwitchesToTheSecondRig()
        Dim rig As New RigCat.RigCat()
        Dim freqs As New BlockingCollection(Of Integer), types As New BlockingCollection(Of String)
        AddHandler rig.OnFreq, Sub(f) freqs.Add(f)
        AddHandler rig.onRigType, Sub(t) types.Add(t)
        rig.Enable(True)
        Try
            rig.SetFreq(7040000)
            Assert.True(Arrives(freqs, 7040000))
            rig.SetRadio(2)
            ' Arrives is used for the rig type too, because events from earlier polls may still be
            ' queued.
            Assert.True(Arrives(types, "Stand-in rig 2"))
            ' The second rig kept its own frequency.
            Assert.True(Arrives(freqs, 14070000))
        Finally
            rig.Enable(False)
        End Try
    End Sub

    <Fact>
    Public Sub ConfigMakesTheEngineThroughCreateObject()
        Dim rig As New RigCat.RigCat()
        Dim types As New BlockingCollection(Of String)
        AddHandler rig.onRigType, Sub(t) types.Add(t)
        ' There is no Enable call here. The rig-type event is expected from Config and SetRadio
        ' alone, within Arrives' 5 s wait.
        rig.Config()
        ' SetRadio does nothing without an engine.
        rig.SetRadio(2)
        Assert.True(Arrives(types, "Stand-in rig 2"))
    End Sub
End Class

' Radio control from the main window: the band buttons and the rig buttons, through the poll.
<Collection("WinForms")>
Public Class RigControlTests
    <Fact>
    Public Sub BandButtonTunesTheRigAndRig2IsTheSecondRadio()
        ProgramSetup.Start()
        Using f As New PSKExpressSE.Form1
            f.Show()
            Try
                ' The rig name label changes only after a poll reports, so each check waits
                ' through RunUntil while messages are pumped.
                f.RadioEnable = True
                Assert.True(UiHelpers.RunUntil(Function() f.lblRigName.Text = "Stand-in rig 1"))
                ' The 40M button's anchor for the current mode (bpsk).
                f.Button3.PerformClick()
                ' The frequency label and the band combo must both follow the 40M button.
                Assert.True(UiHelpers.RunUntil(Function() f.lblContestFreq.Text = "7.07000" AndAlso CStr(f.cboBand.SelectedItem) = "40M"))
                f.rbRig2.PerformClick()
                ' The second rig reports 14.07000, not the 7.07000 just tuned on the first.
                Assert.True(UiHelpers.RunUntil(Function() f.lblRigName.Text = "Stand-in rig 2" AndAlso f.lblContestFreq.Text = "14.07000"))
                f.rbRig1.PerformClick()
                ' Closing releases the rig and keeps radio control on for the next start.
                f.Close()
                ' The setting stays True after Close, so the next start enables the radio again.
                Assert.True(PSKExpressSE.ClsGlobal.mySettings.RadioEnable)
            Finally
                ' Both statements after Then belong to the single-line If.
                If Not f.IsDisposed Then f.RadioEnable = False : f.Close()
                ' mySettings is shared by all tests in the run, so it is turned off here.
                PSKExpressSE.ClsGlobal.mySettings.RadioEnable = False
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PTTByCATFromSoundAndPTTKeysTheRigWhileTransmitting()
        ProgramSetup.Start()
        ' The default instance My.Forms.Form1 is used here, not a New Form1.
        Dim f As PSKExpressSE.Form1 = PSKExpressSE.My.MyProject.Forms.Form1
        f.Show()
        Try
            UiHelpers.OnDialog(Of PSKExpressSE.SoundConfig)(Sub() f.SoundAndPTTToolStripMenuItem.PerformClick(),
                                                            Sub(d)
                                                                d.cbSoftwarePTT.Checked = True
                                                                d.btnOK.PerformClick()
                                                            End Sub)
            ' Pressing OK writes the settings file at once, which the raw JSON text shows.
            Assert.Contains("""SoftwarePTT"": true", IO.File.ReadAllText(PSKExpressSE.ClsGlobal.ConfigFileName))
            f.RadioEnable = True
            Assert.True(UiHelpers.RunUntil(Function() f.lblRigName.Text = "Stand-in rig 1"))
            f.txBuffer.Text = "ptt"
            f.btnTXRX.PerformClick()
            ' TXState is read from the rig object. The first click starts sending txBuffer, and
            ' the second click returns to receive.
            Assert.True(UiHelpers.RunUntil(Function() f.myrig.TXState))
            f.btnTXRX.PerformClick()
            Assert.True(UiHelpers.RunUntil(Function() Not f.myrig.TXState))
            UiHelpers.OnDialog(Of PSKExpressSE.SoundConfig)(Sub() f.SoundAndPTTToolStripMenuItem.PerformClick(),
                                                            Sub(d)
                                                                ' Reopening the dialog shows the box still ticked.
                                                                ' Cancel closes it without changing anything.
                                                                Assert.True(d.cbSoftwarePTT.Checked)
                                                                d.btnCancel.PerformClick()
                                                            End Sub)
        Finally
            PSKExpressSE.ClsGlobal.mySettings.SoftwarePTT = False
            f.RadioEnable = False
            f.Close()
        End Try
    End Sub
End Class
