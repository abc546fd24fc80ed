' Stand-in for the gTrackBar.gTrackBar slider control, a third-party Windows Forms control that is
' not to be had here. It has only the members the program's designer and code use: a plain slider
' from 0 to MaxValue, drawn by hand, moved with the mouse, the wheel and the keyboard.
Public Class gTrackBar
    Inherits Control

    ' The shown value is Value divided by this.
    Public Enum eValueDivisor
        e1 = 1
        e10 = 10
        e100 = 100
        e1000 = 1000
    End Enum

    ' The shape of the box that rides on the track and shows the value.
    Public Enum eShape
        Rectangle
        Circle
    End Enum

    Public Event ValueChanged As EventHandler

    Private mValue As Integer
    Private mMaxValue As Integer = 100
    Private mLabel As String
    Private mDivisor As eValueDivisor = eValueDivisor.e1
    Private mStrFormat As String
    Private mWidthHigh As Single = 1
    Private mWidthLow As Single = 1
    Private mTickThickness As Single = 1
    Private mTickWidth As Integer = 5
    Private mShape As eShape = eShape.Rectangle

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                 ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.Selectable, True)
    End Sub

    Public Property Value As Integer
        Get
            Return mValue
        End Get
        Set(v As Integer)
            v = Math.Max(0, Math.Min(mMaxValue, v))
            If v = mValue Then Return
            mValue = v
            Invalidate()
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property MaxValue As Integer
        Get
            Return mMaxValue
        End Get
        Set(v As Integer)
            mMaxValue = Math.Max(1, v)
            If mValue > mMaxValue Then Value = mMaxValue
            Invalidate()
        End Set
    End Property

    ' Text drawn left of the track; Nothing draws none.
    Public Property Label As String
        Get
            Return mLabel
        End Get
        Set(v As String)
            mLabel = v
            Invalidate()
        End Set
    End Property

    Public Property ValueDivisor As eValueDivisor
        Get
            Return mDivisor
        End Get
        Set(v As eValueDivisor)
            mDivisor = v
            Invalidate()
        End Set
    End Property

    ' Value divided by ValueDivisor; setting it sets Value.
    Public Property ValueAdjusted As Single
        Get
            Return CSng(mValue / mDivisor)
        End Get
        Set(v As Single)
            Value = CInt(Math.Round(v * mDivisor))
        End Set
    End Property

    ' Format of the shown value (as for Single.ToString); Nothing shows it plainly.
    Public Property ValueStrFormat As String
        Get
            Return mStrFormat
        End Get
        Set(v As String)
            mStrFormat = v
            Invalidate()
        End Set
    End Property

    ' Thickness of the track at its high (right) and low (left) end.
    Public Property SliderWidthHigh As Single
        Get
            Return mWidthHigh
        End Get
        Set(v As Single)
            mWidthHigh = v
            Invalidate()
        End Set
    End Property

    Public Property SliderWidthLow As Single
        Get
            Return mWidthLow
        End Get
        Set(v As Single)
            mWidthLow = v
            Invalidate()
        End Set
    End Property

    ' Pen width and length of the ten tick marks under the track.
    Public Property TickThickness As Single
        Get
            Return mTickThickness
        End Get
        Set(v As Single)
            mTickThickness = v
            Invalidate()
        End Set
    End Property

    Public Property TickWidth As Integer
        Get
            Return mTickWidth
        End Get
        Set(v As Integer)
            mTickWidth = v
            Invalidate()
        End Set
    End Property

    Public Property ValueBoxShape As eShape
        Get
            Return mShape
        End Get
        Set(v As eShape)
            mShape = v
            Invalidate()
        End Set
    End Property

    Private Function ValueText() As String
        If String.IsNullOrEmpty(mStrFormat) Then Return ValueAdjusted.ToString()
        Return ValueAdjusted.ToString(mStrFormat)
    End Function

    ' The value box's size, and the track's ends, which keep half a box clear at each side.
    Private Function BoxSize() As Size
        Dim t As Size = TextRenderer.MeasureText(mMaxValue.ToString() & "0", Font)
        Dim h As Integer = Math.Min(Math.Max(Height - 2, 8), t.Height + 4)
        If mShape = eShape.Circle Then
            Dim d As Integer = Math.Min(Math.Max(Height - 2, 8), Math.Max(t.Width, t.Height) + 2)
            Return New Size(d, d)
        End If
        Return New Size(t.Width + 4, h)
    End Function

    Private Sub TrackEnds(ByRef left As Integer, ByRef right As Integer)
        Dim lw As Integer = 0
        If Not String.IsNullOrEmpty(mLabel) Then lw = TextRenderer.MeasureText(mLabel, Font).Width + 4
        Dim b As Size = BoxSize()
        left = lw + b.Width \ 2 + 1
        right = Math.Max(left + 1, Width - b.Width \ 2 - 2)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim left, right As Integer
        TrackEnds(left, right)
        Dim y As Integer = Height \ 2
        If Not String.IsNullOrEmpty(mLabel) Then
            TextRenderer.DrawText(g, mLabel, Font, New Point(0, y - Font.Height \ 2), ForeColor)
        End If
        Dim x As Integer = left + CInt((right - left) * mValue / mMaxValue)
        ' The track tapers from SliderWidthLow to SliderWidthHigh; the part below the value is filled.
        Dim track() As PointF = {New PointF(left, y - mWidthLow / 2), New PointF(right, y - mWidthHigh / 2),
                                 New PointF(right, y + mWidthHigh / 2), New PointF(left, y + mWidthLow / 2)}
        g.FillPolygon(SystemBrushes.ControlDark, track)
        g.DrawPolygon(SystemPens.ControlDark, track)
        Dim wx As Single = mWidthLow + (mWidthHigh - mWidthLow) * (x - left) / (right - left)
        Dim done() As PointF = {track(0), New PointF(x, y - wx / 2), New PointF(x, y + wx / 2), track(3)}
        g.FillPolygon(SystemBrushes.Highlight, done)
        Using p As New Pen(ForeColor, mTickThickness)
            For i As Integer = 0 To 10
                Dim tx As Integer = left + (right - left) * i \ 10
                g.DrawLine(p, tx, y + 2, tx, y + 2 + mTickWidth)
            Next
        End Using
        Dim b As Size = BoxSize()
        Dim box As New Rectangle(x - b.Width \ 2, y - b.Height \ 2, b.Width, b.Height)
        Dim edge As Pen = If(Focused, SystemPens.Highlight, SystemPens.ControlDarkDark)
        If mShape = eShape.Circle Then
            g.FillEllipse(SystemBrushes.Window, box)
            g.DrawEllipse(edge, box)
        Else
            g.FillRectangle(SystemBrushes.Window, box)
            g.DrawRectangle(edge, box)
        End If
        TextRenderer.DrawText(g, ValueText(), Font, box, SystemColors.WindowText,
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
    End Sub

    Private Sub ValueFromX(x As Integer)
        Dim left, right As Integer
        TrackEnds(left, right)
        Value = CInt(Math.Round((x - left) * mMaxValue / (right - left)))
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If e.Button <> MouseButtons.Left Then Return
        Focus()
        ValueFromX(e.X)
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If e.Button = MouseButtons.Left Then ValueFromX(e.X)
    End Sub

    Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
        MyBase.OnMouseWheel(e)
        Value += Math.Sign(e.Delta)
    End Sub

    Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End
                Return True
        End Select
        Return MyBase.IsInputKey(keyData)
    End Function

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        Dim page As Integer = Math.Max(1, mMaxValue \ 10)
        Select Case e.KeyCode
            Case Keys.Left, Keys.Down : Value -= 1
            Case Keys.Right, Keys.Up : Value += 1
            Case Keys.PageDown : Value -= page
            Case Keys.PageUp : Value += page
            Case Keys.Home : Value = 0
            Case Keys.End : Value = mMaxValue
            Case Else : Return
        End Select
        e.Handled = True
    End Sub

    Protected Overrides Sub OnGotFocus(e As EventArgs)
        MyBase.OnGotFocus(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnLostFocus(e As EventArgs)
        MyBase.OnLostFocus(e)
        Invalidate()
    End Sub
End Class
