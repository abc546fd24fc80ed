''' <summary>
''' Lets the user change a control's height by dragging its top edge with the mouse (Form1 uses it
''' on txBuffer). The cursor shows the sizing arrow while it is over that edge.
''' </summary>
Public Class ResizeableControl
    Private Const Grip As Integer = 5
    Private WithEvents ctl As Control
    Private dragging As Boolean
    Private startY As Integer
    Private startHeight As Integer

    Public Sub New(ByVal control As Control)
        ctl = control
    End Sub

    Private Sub Ctl_MouseDown(sender As Object, e As MouseEventArgs) Handles ctl.MouseDown
        If e.Button = MouseButtons.Left AndAlso e.Y <= Grip Then
            dragging = True
            startY = Control.MousePosition.Y
            startHeight = ctl.Height
        End If
    End Sub

    Private Sub Ctl_MouseMove(sender As Object, e As MouseEventArgs) Handles ctl.MouseMove
        If dragging Then
            ' Dragging up makes the control taller.
            ctl.Height = Math.Max(Grip * 4, startHeight + startY - Control.MousePosition.Y)
        Else
            ctl.Cursor = If(e.Y <= Grip, Cursors.SizeNS, Cursors.IBeam)
        End If
    End Sub

    Private Sub Ctl_MouseUp(sender As Object, e As MouseEventArgs) Handles ctl.MouseUp
        dragging = False
    End Sub
End Class
