''' <summary>
''' Dialog for editing up to ten custom mode names: the caller sets CustomModes before showing it,
''' Load copies the entries into the text boxes in order, and OK replaces the array with the
''' non-blank entries in upper case for the caller to read back.
''' </summary>
Public Class frmCustomModes
    Private modes(10) As TextBox
    Private mCustomModes As String()

    Public Sub New()
        InitializeComponent()

        For i As Integer = 0 To 9
            modes(i) = New TextBox()
        Next

        modes(0) = txtMode1
        modes(1) = txtMode2
        modes(2) = txtMode3
        modes(3) = txtMode4
        modes(4) = txtMode5
        modes(5) = txtMode6
        modes(6) = txtMode7
        modes(7) = txtMode8
        modes(8) = txtMode9
        ' txtMode0 takes the last slot, after txtMode9.
        modes(9) = txtMode0

    End Sub

    Public Property CustomModes As String()
        Get
            Return mCustomModes
        End Get
        Set(value As String())
            mCustomModes = value
        End Set
    End Property

    Private Sub frmCustomModes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Font = ClsGlobal.mySettings.FormFont
        Me.BackColor = ClsGlobal.mySettings.FormBackground
        Me.ForeColor = ClsGlobal.mySettings.LogLabelFontColor

        Dim Index As Integer = 0
        ' CustomModes must be set before the form loads.
        For Each mode In mCustomModes
            modes(Index).Text = mode
            Index = Index + 1
        Next

    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click

        Dim customModes As New List(Of String)
        For i As Integer = 0 To 9
            ' Blank boxes are skipped, so filled boxes 1 and 3 yield a two-element array; the trim
            ' only tests blankness and is not stored.
            If modes(i).Text.Trim <> "" Then
                customModes.Add(modes(i).Text.ToUpper)
            End If
        Next
        mCustomModes = customModes.ToArray
    End Sub

End Class
