' Shows debug messages posted from any thread and remembers its window bounds between runs in the
' VB application settings store. Closing saves the bounds and disposes the form, and disposal
' raises FormDisposing for listeners.
Namespace FENVIDEX
Public Class frmDebug
    Implements IDisposable

    Public Event FormDisposing()

    Public Sub PostDebug(ByVal msg As String)
        ' A worker thread cannot touch the control directly, so the append is marshalled to the UI
        ' thread. Each message ends with a blank line.
        If txtDebugOut.InvokeRequired Then
            txtDebugOut.Invoke(Sub() txtDebugOut.AppendText(msg & vbCrLf & vbCrLf))
        Else
            txtDebugOut.AppendText(msg & vbCrLf & vbCrLf)
        End If
    End Sub

    Private Sub frmDebug_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The current value is the default, so on first run the form keeps its designer placement.
        Me.Left = GetSetting("FENVIDEXDebug", "Form1", "Left", Me.Left.ToString)
        Me.Top = GetSetting("FENVIDEXDebug", "Form1", "Top", Me.Top.ToString)
        Me.Width = GetSetting("FENVIDEXDebug", "Form1", "Width", Me.Width)
        Me.Height = GetSetting("FENVIDEXDebug", "Form1", "Height", Me.Height)
    End Sub

    Private Sub frmDebug_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' When minimized or maximized, RestoreBounds gives the normal-state size to save instead.
        Dim b As System.Drawing.Rectangle = If(Me.WindowState = FormWindowState.Normal, Me.Bounds, Me.RestoreBounds)
        SaveSetting("FENVIDEXDebug", "Form1", "Width", b.Width.ToString)
        SaveSetting("FENVIDEXDebug", "Form1", "Height", b.Height.ToString)
        SaveSetting("FENVIDEXDebug", "Form1", "Top", b.Top.ToString)
        SaveSetting("FENVIDEXDebug", "Form1", "Left", b.Left.ToString)
        Me.Dispose()
    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Raised before base disposal, so handlers run while the form still exists.
        RaiseEvent FormDisposing()
        MyBase.Dispose()
        GC.SuppressFinalize(Me)
    End Sub
End Class
End Namespace
