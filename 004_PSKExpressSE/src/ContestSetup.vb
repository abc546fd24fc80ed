''' <summary>
''' Edits the contest settings. On load the saved contests are listed by name, and choosing one
''' fills the fields from that entry. On OK a new record replaces the entry with the same name or is
''' appended, is made current, and the list is written back. Each date picker pushes its value into
''' its time picker, and saving joins each date with its time picker's time of day. Form layout is
''' restored on load and saved on close through the shared settings.
''' </summary>
Public Class ContestSetup
  Public Sub New()
    ' The culture is set before InitializeComponent, so it is already in place when the controls
    ' are created.
    Call ClsGlobal.SetDefaultCulture(New Globalization.CultureInfo("en-US"))
    ' This call is required by the designer.
    InitializeComponent()

  End Sub
  Private Sub Btn_new_Click(sender As Object, e As EventArgs) Handles btn_new.Click
    txt_ContestName.Text = ""
    txt_DupeFileName.Clear()
    ' A new contest starts and stops at the current UTC moment until the user edits the pickers.
    DateTimePicker_StartDate.Value = DateTime.UtcNow
    DateTimePicker_StartTime.Value = DateTime.UtcNow()
    DateTimePicker_StopDate.Value = DateTime.UtcNow()
    DateTimePicker_StopTime.Value = DateTime.UtcNow
    cb_SerialNumber.Checked = False
    rb_DupeCallBand.Checked = True
  End Sub

  ''' <summary>
  ''' This also overwrites the time of day already chosen in the time picker, so a time should be
  ''' picked after its date.
  ''' </summary>
  Private Sub DateTimePicker_StartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker_StartDate.ValueChanged
    ' Date changed...
    DateTimePicker_StartTime.Value = DateTimePicker_StartDate.Value
  End Sub
  Private Sub DateTimePicker_StopDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker_StopDate.ValueChanged
    ' Date changed...
    DateTimePicker_StopTime.Value = DateTimePicker_StopDate.Value
  End Sub

  Private Sub Txt_ContestName_Leave(sender As Object, e As EventArgs) Handles txt_ContestName.Leave
    Dim cn As String = txt_ContestName.Text
    ' A name is only proposed when the field is empty, so a typed file name is kept; "Field Day"
    ' becomes "Field_Day.dup".
    If txt_DupeFileName.Text = "" Then
      txt_DupeFileName.Text = txt_ContestName.Text.Replace(" ", "_") & ".dup"
    End If
  End Sub
  Private Sub ContestSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    If ClsGlobal.mySettings.ContestSetupProps IsNot Nothing Then
      ClsGlobal.ReadFormProperties(ClsGlobal.mySettings.ContestSetupProps, Me)

    End If
    Me.Icon = Form1.Icon
    Me.Font = ClsGlobal.mySettings.FormFont
    Me.BackColor = ClsGlobal.mySettings.FormBackground
    Me.ForeColor = ClsGlobal.mySettings.LogLabelFontColor

    ' The saved contests are offered by name; the current one is shown.
    ClsGlobal.ReadContestItems()
    For Each c As ClsGlobal._ContestConfig In ClsGlobal.ContestItems
      txt_ContestName.Items.Add(c.ContestName)
    Next
    ' The range check skips a stored index that no longer points into the list, such as -1.
    If ClsGlobal.mySettings.CurrentContest >= 0 AndAlso ClsGlobal.mySettings.CurrentContest < ClsGlobal.ContestItems.Count Then
      txt_ContestName.SelectedIndex = ClsGlobal.mySettings.CurrentContest
    End If
  End Sub

  Private Sub Txt_ContestName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txt_ContestName.SelectedIndexChanged
    ' Typed text that matches no item gives -1. Other indexes line up with ContestItems because
    ' Load adds the names in list order.
    If txt_ContestName.SelectedIndex < 0 Then Exit Sub
    Dim c As ClsGlobal._ContestConfig = ClsGlobal.ContestItems(txt_ContestName.SelectedIndex)
    txt_DupeFileName.Text = c.DupeFileName
    DateTimePicker_StartDate.Value = c.StartDateTime
    DateTimePicker_StartTime.Value = c.StartDateTime
    DateTimePicker_StopDate.Value = c.StopDateTime
    DateTimePicker_StopTime.Value = c.StopDateTime
    cb_SerialNumber.Checked = c.SerialNumber
    rb_DupeCallBand.Checked = c.DupeCallBand
    rb_DupeCall.Checked = Not c.DupeCallBand
  End Sub

  ''' <summary>
  ''' Keeps the contest under its name, replacing one saved under the same name, and makes it the
  ''' current contest. A contest needs a name.
  ''' </summary>
  Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
    If txt_ContestName.Text.Trim = "" Then
      ' Clearing DialogResult keeps the form open so the user can enter a name.
      DialogResult = DialogResult.None
      txt_ContestName.Focus()
      Exit Sub
    End If
    Dim c As New ClsGlobal._ContestConfig With {
      .ContestName = txt_ContestName.Text.Trim,
      .DupeFileName = txt_DupeFileName.Text,
      .StartDateTime = DateTimePicker_StartDate.Value.Date + DateTimePicker_StartTime.Value.TimeOfDay,
      .StopDateTime = DateTimePicker_StopDate.Value.Date + DateTimePicker_StopTime.Value.TimeOfDay,
      .SerialNumber = cb_SerialNumber.Checked,
      .CurrentSerialNumber = 1,
      .DupeCallBand = rb_DupeCallBand.Checked}
    ' Matching is on the trimmed name, so saving under an existing name overwrites that entry.
    Dim index As Integer = ClsGlobal.ContestItems.FindIndex(Function(x) x.ContestName = c.ContestName)
    If index >= 0 Then
      ' The serial number reached so far stays with the contest.
      c.CurrentSerialNumber = ClsGlobal.ContestItems(index).CurrentSerialNumber
      ClsGlobal.ContestItems(index) = c
    Else
      ClsGlobal.ContestItems.Add(c)
      ' Appended items go to the end, so the new index is the last one.
      index = ClsGlobal.ContestItems.Count - 1
    End If
    ClsGlobal.mySettings.CurrentContest = index
    ClsGlobal.WriteContestItems()
  End Sub

  Private Sub ContestSetup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    ' Layout is saved on every close, including Cancel.
    ClsGlobal.SaveFormProperties(ClsGlobal.mySettings.ContestSetupProps, Me)
  End Sub
End Class
