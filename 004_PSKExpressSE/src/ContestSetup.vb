Public Class ContestSetup
  Public Sub New()
    Dim MyCultureinfo As New Globalization.CultureInfo("en-US")
    Call ClsGlobal.SetDefaultCulture(New Globalization.CultureInfo("en-US"))
    ' This call is required by the designer.
    InitializeComponent()

  End Sub
  Private Sub Btn_new_Click(sender As Object, e As EventArgs) Handles btn_new.Click
    txt_ContestName.Text = ""
    txt_DupeFileName.Clear()
    DateTimePicker_StartDate.Value = DateTime.UtcNow
    DateTimePicker_StartTime.Value = DateTime.UtcNow()
    DateTimePicker_StopDate.Value = DateTime.UtcNow()
    DateTimePicker_StopTime.Value = DateTime.UtcNow
    cb_SerialNumber.Checked = False
    rb_DupeCallBand.Checked = True
  End Sub

  ''' <summary>
  ''' The whole DateTime is copied, so picking a start date also resets the start time to the time
  ''' part held by the date picker.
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
    If txt_DupeFileName.Text = "" Then
      ' A name is only suggested while the file box is empty, so a typed name is kept. For
      ' example, "CQ WW" becomes "CQ_WW.dup".
      txt_DupeFileName.Text = txt_ContestName.Text.Replace(" ", "_") & ".dup"
    End If
  End Sub
  Private Sub ContestSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' The saved layout is applied only once one exists.
    If ClsGlobal.mySettings.ContestSetupProps IsNot Nothing Then
      ClsGlobal.ReadFormProperties(ClsGlobal.mySettings.ContestSetupProps, Me)

    End If
    Me.Icon = Form1.Icon
    Me.Font = ClsGlobal.mySettings.FormFont
    Me.BackColor = ClsGlobal.mySettings.FormBackground
    Me.ForeColor = ClsGlobal.mySettings.LogLabelFontColor

  End Sub

  ''' <summary>
  ''' Layout is saved on every close, Cancel included.
  ''' </summary>
  Private Sub ContestSetup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    ClsGlobal.SaveFormProperties(ClsGlobal.mySettings.ContestSetupProps, Me)
  End Sub
End Class
