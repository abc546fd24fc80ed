<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContestSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker_StartDate = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker_StopDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DateTimePicker_StopTime = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker_StartTime = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cb_SerialNumber = New System.Windows.Forms.CheckBox()
        Me.rb_DupeCall = New System.Windows.Forms.RadioButton()
        Me.rb_DupeCallBand = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_DupeFileName = New System.Windows.Forms.TextBox()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.btn_new = New System.Windows.Forms.Button()
        Me.txt_ContestName = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Contest Name"
        '
        'DateTimePicker_StartDate
        '
        Me.DateTimePicker_StartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker_StartDate.Location = New System.Drawing.Point(15, 62)
        Me.DateTimePicker_StartDate.Name = "DateTimePicker_StartDate"
        Me.DateTimePicker_StartDate.ShowUpDown = True
        Me.DateTimePicker_StartDate.Size = New System.Drawing.Size(109, 20)
        Me.DateTimePicker_StartDate.TabIndex = 2
        '
        'DateTimePicker_StopDate
        '
        Me.DateTimePicker_StopDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker_StopDate.Location = New System.Drawing.Point(15, 101)
        Me.DateTimePicker_StopDate.Name = "DateTimePicker_StopDate"
        Me.DateTimePicker_StopDate.ShowUpDown = True
        Me.DateTimePicker_StopDate.Size = New System.Drawing.Size(112, 20)
        Me.DateTimePicker_StopDate.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Start Date"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Stop Date"
        '
        'DateTimePicker_StopTime
        '
        Me.DateTimePicker_StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker_StopTime.Location = New System.Drawing.Point(143, 101)
        Me.DateTimePicker_StopTime.Name = "DateTimePicker_StopTime"
        Me.DateTimePicker_StopTime.ShowUpDown = True
        Me.DateTimePicker_StopTime.Size = New System.Drawing.Size(112, 20)
        Me.DateTimePicker_StopTime.TabIndex = 7
        '
        'DateTimePicker_StartTime
        '
        Me.DateTimePicker_StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DateTimePicker_StartTime.Location = New System.Drawing.Point(143, 62)
        Me.DateTimePicker_StartTime.Name = "DateTimePicker_StartTime"
        Me.DateTimePicker_StartTime.ShowUpDown = True
        Me.DateTimePicker_StartTime.Size = New System.Drawing.Size(109, 20)
        Me.DateTimePicker_StartTime.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(143, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Stop Time UTC"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(143, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Start Time (UTC)"
        '
        'cb_SerialNumber
        '
        Me.cb_SerialNumber.AutoSize = True
        Me.cb_SerialNumber.Location = New System.Drawing.Point(15, 135)
        Me.cb_SerialNumber.Name = "cb_SerialNumber"
        Me.cb_SerialNumber.Size = New System.Drawing.Size(143, 17)
        Me.cb_SerialNumber.TabIndex = 10
        Me.cb_SerialNumber.Text = "Serial Number Exchange"
        Me.cb_SerialNumber.UseVisualStyleBackColor = True
        '
        'rb_DupeCall
        '
        Me.rb_DupeCall.AutoSize = True
        Me.rb_DupeCall.Location = New System.Drawing.Point(15, 158)
        Me.rb_DupeCall.Name = "rb_DupeCall"
        Me.rb_DupeCall.Size = New System.Drawing.Size(124, 17)
        Me.rb_DupeCall.TabIndex = 11
        Me.rb_DupeCall.Text = "Dupe Check Callsign"
        Me.rb_DupeCall.UseVisualStyleBackColor = True
        '
        'rb_DupeCallBand
        '
        Me.rb_DupeCallBand.AutoSize = True
        Me.rb_DupeCallBand.Checked = True
        Me.rb_DupeCallBand.Location = New System.Drawing.Point(15, 181)
        Me.rb_DupeCallBand.Name = "rb_DupeCallBand"
        Me.rb_DupeCallBand.Size = New System.Drawing.Size(173, 17)
        Me.rb_DupeCallBand.TabIndex = 12
        Me.rb_DupeCallBand.TabStop = True
        Me.rb_DupeCallBand.Text = "Dupe Check Callsign and Band"
        Me.rb_DupeCallBand.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 202)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Dupe File Name"
        '
        'txt_DupeFileName
        '
        Me.txt_DupeFileName.Location = New System.Drawing.Point(15, 218)
        Me.txt_DupeFileName.Name = "txt_DupeFileName"
        Me.txt_DupeFileName.Size = New System.Drawing.Size(265, 20)
        Me.txt_DupeFileName.TabIndex = 14
        '
        'btn_ok
        '
        Me.btn_ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btn_ok.Location = New System.Drawing.Point(64, 244)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(75, 23)
        Me.btn_ok.TabIndex = 15
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'btn_cancel
        '
        Me.btn_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_cancel.Location = New System.Drawing.Point(146, 244)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_cancel.TabIndex = 16
        Me.btn_cancel.Text = "Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'btn_new
        '
        Me.btn_new.Location = New System.Drawing.Point(239, 4)
        Me.btn_new.Name = "btn_new"
        Me.btn_new.Size = New System.Drawing.Size(41, 19)
        Me.btn_new.TabIndex = 17
        Me.btn_new.Text = "New"
        Me.btn_new.UseVisualStyleBackColor = True
        '
        'txt_ContestName
        '
        Me.txt_ContestName.FormattingEnabled = True
        Me.txt_ContestName.Location = New System.Drawing.Point(16, 27)
        Me.txt_ContestName.Name = "txt_ContestName"
        Me.txt_ContestName.Size = New System.Drawing.Size(264, 21)
        Me.txt_ContestName.TabIndex = 18
        '
        'ContestSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 273)
        Me.Controls.Add(Me.txt_ContestName)
        Me.Controls.Add(Me.btn_new)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.txt_DupeFileName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.rb_DupeCallBand)
        Me.Controls.Add(Me.rb_DupeCall)
        Me.Controls.Add(Me.cb_SerialNumber)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DateTimePicker_StopTime)
        Me.Controls.Add(Me.DateTimePicker_StartTime)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DateTimePicker_StopDate)
        Me.Controls.Add(Me.DateTimePicker_StartDate)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ContestSetup"
        Me.Text = "Contest Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker_StartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker_StopDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker_StopTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker_StartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cb_SerialNumber As System.Windows.Forms.CheckBox
    Friend WithEvents rb_DupeCall As System.Windows.Forms.RadioButton
    Friend WithEvents rb_DupeCallBand As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_DupeFileName As System.Windows.Forms.TextBox
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_new As System.Windows.Forms.Button
    Friend WithEvents txt_ContestName As System.Windows.Forms.ComboBox
End Class
