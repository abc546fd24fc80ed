Imports System.Threading
Imports System.Windows.Forms

' For tests that drive the program's windows: run the message loop until something holds, and
' answer the modal windows (message boxes, the error window) that a path opens, keeping their text.
Friend Module UiHelpers
    Public Function RunUntil(done As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim limit = DateTime.Now.AddSeconds(seconds)
        Do Until done() OrElse DateTime.Now > limit
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return done()
    End Function

    ' Runs action on this (UI) thread; every modal window it opens is closed with answer, and the
    ' texts of its labels and boxes are returned, one entry a window.
    Public Function AnswerDialogs(action As Action, Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim seen As New List(Of String)
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Using t As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                       If f.Modal AndAlso Not known.Contains(f) Then
                                           known.Add(f)
                                           seen.Add(f.Text & ": " & String.Join(" ", AllText(f).Concat(MessageText(f))))
                                           f.DialogResult = answer
                                       End If
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
        Return seen
    End Function

    ' Runs action on this thread; when it opens a modal window of type T, handle gets it to fill in
    ' and must close it (its buttons' PerformClick, or DialogResult).
    Public Sub OnDialog(Of T As Form)(action As Action, handle As Action(Of T))
        Using tm As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler tm.Tick, Sub()
                                    Dim f = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Modal)
                                    If f IsNot Nothing Then tm.Stop() : handle(f)
                                End Sub
            tm.Start()
            action()
        End Using
    End Sub

    ' Raises the mouse events that a click of button at (x, y) of c gives.
    Public Sub MouseClick(c As Control, button As MouseButtons, Optional x As Integer = 2, Optional y As Integer = 2)
        Dim args As New MouseEventArgs(button, 1, x, y, 0)
        For Each name In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {args})
        Next
    End Sub

    ' Mono draws a message box's text itself and keeps it in a field of its own.
    Private Function MessageText(f As Form) As IEnumerable(Of String)
        Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(fi Is Nothing, {}, {CStr(fi.GetValue(f))})
    End Function

    Private Function AllText(c As Control) As IEnumerable(Of String)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x.Text}.Concat(AllText(x))).Where(Function(s) s <> "")
    End Function
End Module
