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

    ' Mono draws a message box's text itself and keeps it in a field of its own.
    Private Function MessageText(f As Form) As IEnumerable(Of String)
        Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(fi Is Nothing, {}, {CStr(fi.GetValue(f))})
    End Function

    Private Function AllText(c As Control) As IEnumerable(Of String)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x.Text}.Concat(AllText(x))).Where(Function(s) s <> "")
    End Function
End Module
