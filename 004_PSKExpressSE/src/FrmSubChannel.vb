''' <summary>
''' The window of one receive sub-channel: its small waterfall and level, signal and frequency, and
''' the text it decodes. Window Channel (0 to 7) shows the modem's channel Channel + 1; Form1
''' draws into mmv and mml and sets the labels on each FFT, and posts the decoded characters.
''' </summary>
Public Class FrmSubChannel

    ''' <summary>
    ''' Index of this window in Form1's frmChannels and frmChannelEnable.
    ''' </summary>
    Public Channel As Integer

    Private Sub FrmSubChannel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        Me.Text = "Channel " & (Channel + 1).ToString
        lblMode.Text = Form1.cboMode.Text
        rxBuffer.Font = mySettings.RXFont
        rxBuffer.ForeColor = mySettings.RXFontColor
        rxBuffer.BackColor = mySettings.RXColor
    End Sub

    ''' <summary>
    ''' Adds one received character, as the main receive window does: codes 0 to 255 only, a
    ''' backspace shows as «, and 10 starts a new line.
    ''' </summary>
    Public Sub PostChar(ByVal ch As Integer)
        If Me.IsDisposed OrElse ch < 0 OrElse ch > 255 Then Exit Sub
        If ch = 8 Then
            rxBuffer.AppendText("«")
        ElseIf ch = 10 Then
            rxBuffer.AppendText(vbCr + vbLf)
        Else
            rxBuffer.AppendText(Chr(ch))
        End If
    End Sub

    ''' <summary>
    ''' Closing the window turns its channel off, as unchecking its waterfall menu item does.
    ''' </summary>
    Private Sub FrmSubChannel_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Form1.frmChannelEnable(Channel) = False
        Form1.mm.bRxEnabled(Channel + 1) = False
        Dim item = TryCast(Form1.mnuCTXPopWF.Items("mnuChannel" & (Channel + 1).ToString), ToolStripMenuItem)
        If item IsNot Nothing Then item.Checked = False
    End Sub
End Class
