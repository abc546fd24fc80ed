Imports System.Collections.Concurrent
Imports Xunit

Public Class RigCatTests
    ' RigCat polls the rig every 500 ms and raises its events on a thread-pool thread.
    Private Shared Function Arrives(Of T)(events As BlockingCollection(Of T), wanted As T) As Boolean
        Dim got As T
        Do While events.TryTake(got, 5000)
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
        rig.Enable(True)
        Try
            rig.SetFreq(7040000)
            rig.SetModeStr("LSB")
            Assert.True(Arrives(freqs, 7040000))
            Assert.True(Arrives(modes, "LSB"))
        Finally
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
        rig.Config()
        ' SetRadio does nothing without an engine.
        rig.SetRadio(2)
        Assert.True(Arrives(types, "Stand-in rig 2"))
    End Sub
End Class
