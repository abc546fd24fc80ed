''' <summary>
''' The DX spots the contest logger sends while its spot monitoring is on, newest first. Form1
''' passes each spot of the logger's DXSpot event to AddSpot, and hears IsClosing when the window
''' closes so that it can stop the monitoring.
''' </summary>
Public Class frmN3FJPDX

    Public Event IsClosing()

    Private Sub FrmN3FJPDX_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Form1.Icon
        Me.Font = mySettings.FormFont
        Me.BackColor = mySettings.FormBackground
        Me.ForeColor = mySettings.LogLabelFontColor

        ListView1.Columns.Add("Call", 90, HorizontalAlignment.Left)
        ListView1.Columns.Add("Frequency", 80, HorizontalAlignment.Left)
        ListView1.Columns.Add("Band", 50, HorizontalAlignment.Left)
        ListView1.Columns.Add("Mode", 50, HorizontalAlignment.Left)
        ListView1.Columns.Add("Country", 130, HorizontalAlignment.Left)
        ListView1.Columns.Add("Time", 60, HorizontalAlignment.Left)
        ListView1.Columns.Add("Mult", 40, HorizontalAlignment.Left)
        ListView1.Columns.Add("LOTW", 40, HorizontalAlignment.Left)
    End Sub

    ''' <summary>
    ''' Puts spot at the top of the list. The logger raises its spots on its own thread, so the
    ''' call is passed to the window's thread.
    ''' </summary>
    Public Sub AddSpot(ByVal spot As LogBridge.LogClient.StruDXSpot)
        If Me.IsDisposed Then Exit Sub
        If Me.InvokeRequired Then
            Me.BeginInvoke(Sub() AddSpot(spot))
            Exit Sub
        End If
        Dim item As New ListViewItem(New String() {spot.Call, spot.Frequency, spot.Band, spot.Mode,
                                                   spot.Country, spot.Time, spot.Multi, spot.LOTW})
        ListView1.Items.Insert(0, item)
    End Sub

    Private Sub FrmN3FJPDX_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        RaiseEvent IsClosing()
    End Sub
End Class
