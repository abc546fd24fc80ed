Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports AxMMVARILib
Imports Xunit

' The modem controls through their Windows Forms wrappers, on a shown form, as Form1's designer
' creates them: BeginInit, OcxState from a form without a resource (Nothing), EndInit.
<Collection("WinForms")>
Public Class ModemTests
    Private Shared Function Place(Of T As AxMMVARILib.AxHost)(form As Form, control As T) As T
        CType(control, ISupportInitialize).BeginInit()
        control.OcxState = CType(Nothing, System.Windows.Forms.AxHost.State)
        form.Controls.Add(control)
        CType(control, ISupportInitialize).EndInit()
        Return control
    End Function

    <Fact>
    Public Sub SentCharactersComeBackAsReceivedOnChannelZero()
        Using form As New Form()
            Dim mm = Place(form, New AxMMVARI() With {.Visible = False})
            form.Show()
            Dim received As New List(Of String)
            Dim events As New List(Of String)
            AddHandler mm.OnRxChar, Sub(s, e) received.Add(e.nIndex & ":" & e.strChar & ":" & e.wChar)
            AddHandler mm.OnPTT, Sub(s, e) events.Add("PTT" & e.wTX)
            AddHandler mm.OnTxState, Sub(s, e) events.Add("TX" & e.wState)

            mm.SendChar(AscW("C"c))
            mm.SendChar(AscW("Q"c))
            ' Nothing goes out while receiving.
            Assert.False(RunUntil(Function() received.Count > 0, 0.5))
            mm.SetTX(MMVARILib.MMVX_TXCMD.cmdtxTX)
            mm.SetTX(MMVARILib.MMVX_TXCMD.cmdtxREQRX)

            Assert.True(RunUntil(Function() events.Contains("PTT0")))
            Assert.Equal({"0:C:67", "0:Q:81"}, received)
            Assert.Equal({"PTT1", "TX1", "TX2", "TX0", "PTT0"}, events)
        End Using
    End Sub

    <Fact>
    Public Sub IndexedPropertiesKeepEachChannel()
        Using form As New Form()
            Dim mm = Place(form, New AxMMVARI())
            Dim mmw = Place(form, New AxXMMVView())
            form.Show()

            mm.wRxCarrier(3) = 1500
            mm.wRxCarrier(4) = 800
            mm.wRxCarrier(3) = mm.wRxCarrier(3) + 10
            Assert.Equal(1510S, mm.wRxCarrier(3))
            Assert.Equal(800S, mm.wRxCarrier(4))
            Assert.Equal(0S, mm.wRxCarrier(5))

            ' A colour set as the control's OLE value reads back as a Color, as Form1 reads it.
            mmw.ColorWater(6) = CType(ColorTranslator.ToOle(Color.FromArgb(10, 20, 30)), UInteger)
            Dim c As Color = mmw.ColorWater(6)
            Assert.Equal({10, 20, 30}, {CInt(c.R), CInt(c.G), CInt(c.B)})
        End Using
    End Sub
End Class
