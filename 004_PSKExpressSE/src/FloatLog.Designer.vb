<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FloatLog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FloatLog))
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblexrcvd = New System.Windows.Forms.Label()
        Me.lblexsent = New System.Windows.Forms.Label()
        Me.txtExRcvd = New System.Windows.Forms.TextBox()
        Me.txtExSent = New System.Windows.Forms.TextBox()
        Me.lblGeo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.edcomments = New System.Windows.Forms.TextBox()
        Me.ed070 = New System.Windows.Forms.TextBox()
        Me.edepc = New System.Windows.Forms.TextBox()
        Me.edbvp = New System.Windows.Forms.TextBox()
        Me.edtenten = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.edgrid = New System.Windows.Forms.TextBox()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.cboCounty = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.rbdx = New System.Windows.Forms.RadioButton()
        Me.rbUS = New System.Windows.Forms.RadioButton()
        Me.cboCountry = New System.Windows.Forms.ComboBox()
        Me.cboBand = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.edrstsnt = New System.Windows.Forms.TextBox()
        Me.edrstrcv = New System.Windows.Forms.TextBox()
        Me.edname = New System.Windows.Forms.TextBox()
        Me.edcall = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblexrcvd)
        Me.GroupBox5.Controls.Add(Me.lblexsent)
        Me.GroupBox5.Controls.Add(Me.txtExRcvd)
        Me.GroupBox5.Controls.Add(Me.txtExSent)
        Me.GroupBox5.Controls.Add(Me.lblGeo)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.edcomments)
        Me.GroupBox5.Controls.Add(Me.ed070)
        Me.GroupBox5.Controls.Add(Me.edepc)
        Me.GroupBox5.Controls.Add(Me.edbvp)
        Me.GroupBox5.Controls.Add(Me.edtenten)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.edgrid)
        Me.GroupBox5.Controls.Add(Me.btnLog)
        Me.GroupBox5.Controls.Add(Me.btnClear)
        Me.GroupBox5.Controls.Add(Me.cboCounty)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.cboState)
        Me.GroupBox5.Controls.Add(Me.rbdx)
        Me.GroupBox5.Controls.Add(Me.rbUS)
        Me.GroupBox5.Controls.Add(Me.cboCountry)
        Me.GroupBox5.Controls.Add(Me.cboBand)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.edrstsnt)
        Me.GroupBox5.Controls.Add(Me.edrstrcv)
        Me.GroupBox5.Controls.Add(Me.edname)
        Me.GroupBox5.Controls.Add(Me.edcall)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(330, 167)
        Me.GroupBox5.TabIndex = 10
        Me.GroupBox5.TabStop = False
        '
        'lblexrcvd
        '
        Me.lblexrcvd.AutoSize = True
        Me.lblexrcvd.Location = New System.Drawing.Point(230, 123)
        Me.lblexrcvd.Name = "lblexrcvd"
        Me.lblexrcvd.Size = New System.Drawing.Size(48, 13)
        Me.lblexrcvd.TabIndex = 35
        Me.lblexrcvd.Text = "Ex Rcvd"
        Me.lblexrcvd.Visible = False
        '
        'lblexsent
        '
        Me.lblexsent.AutoSize = True
        Me.lblexsent.Location = New System.Drawing.Point(174, 123)
        Me.lblexsent.Name = "lblexsent"
        Me.lblexsent.Size = New System.Drawing.Size(44, 13)
        Me.lblexsent.TabIndex = 34
        Me.lblexsent.Text = "Ex Sent"
        Me.lblexsent.Visible = False
        '
        'txtExRcvd
        '
        Me.txtExRcvd.Location = New System.Drawing.Point(230, 137)
        Me.txtExRcvd.Name = "txtExRcvd"
        Me.txtExRcvd.Size = New System.Drawing.Size(50, 20)
        Me.txtExRcvd.TabIndex = 33
        Me.txtExRcvd.Visible = False
        '
        'txtExSent
        '
        Me.txtExSent.Location = New System.Drawing.Point(174, 137)
        Me.txtExSent.Name = "txtExSent"
        Me.txtExSent.Size = New System.Drawing.Size(50, 20)
        Me.txtExSent.TabIndex = 32
        Me.txtExSent.Visible = False
        '
        'lblGeo
        '
        Me.lblGeo.AutoSize = True
        Me.lblGeo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeo.ForeColor = System.Drawing.Color.Blue
        Me.lblGeo.Location = New System.Drawing.Point(70, 123)
        Me.lblGeo.Name = "lblGeo"
        Me.lblGeo.Size = New System.Drawing.Size(0, 13)
        Me.lblGeo.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(278, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Band"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(194, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "County"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 123)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Comments"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(261, 86)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 13)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "070"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(199, 86)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 13)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "EPC"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(137, 86)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 13)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "VP"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(75, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Ten Ten"
        '
        'edcomments
        '
        Me.edcomments.Location = New System.Drawing.Point(9, 137)
        Me.edcomments.Name = "edcomments"
        Me.edcomments.Size = New System.Drawing.Size(160, 20)
        Me.edcomments.TabIndex = 15
        '
        'ed070
        '
        Me.ed070.Location = New System.Drawing.Point(257, 100)
        Me.ed070.Name = "ed070"
        Me.ed070.Size = New System.Drawing.Size(60, 20)
        Me.ed070.TabIndex = 14
        '
        'edepc
        '
        Me.edepc.Location = New System.Drawing.Point(195, 100)
        Me.edepc.Name = "edepc"
        Me.edepc.Size = New System.Drawing.Size(60, 20)
        Me.edepc.TabIndex = 13
        '
        'edbvp
        '
        Me.edbvp.Enabled = False
        Me.edbvp.Location = New System.Drawing.Point(133, 100)
        Me.edbvp.Name = "edbvp"
        Me.edbvp.Size = New System.Drawing.Size(60, 20)
        Me.edbvp.TabIndex = 12
        '
        'edtenten
        '
        Me.edtenten.Enabled = False
        Me.edtenten.Location = New System.Drawing.Point(71, 100)
        Me.edtenten.Name = "edtenten"
        Me.edtenten.Size = New System.Drawing.Size(60, 20)
        Me.edtenten.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Grid"
        '
        'edgrid
        '
        Me.edgrid.Location = New System.Drawing.Point(9, 100)
        Me.edgrid.Name = "edgrid"
        Me.edgrid.Size = New System.Drawing.Size(60, 20)
        Me.edgrid.TabIndex = 10
        '
        'btnLog
        '
        Me.btnLog.Location = New System.Drawing.Point(285, 144)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(39, 23)
        Me.btnLog.TabIndex = 16
        Me.btnLog.Text = "Log"
        Me.btnLog.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(285, 121)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(39, 23)
        Me.btnClear.TabIndex = 17
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'cboCounty
        '
        Me.cboCounty.FormattingEnabled = True
        Me.cboCounty.Location = New System.Drawing.Point(190, 61)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(130, 21)
        Me.cboCounty.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(137, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "State"
        '
        'cboState
        '
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(133, 61)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(55, 21)
        Me.cboState.TabIndex = 8
        '
        'rbdx
        '
        Me.rbdx.Location = New System.Drawing.Point(91, 45)
        Me.rbdx.Name = "rbdx"
        Me.rbdx.Size = New System.Drawing.Size(40, 16)
        Me.rbdx.TabIndex = 6
        Me.rbdx.Text = "DX"
        Me.rbdx.UseVisualStyleBackColor = True
        '
        'rbUS
        '
        Me.rbUS.Checked = True
        Me.rbUS.Location = New System.Drawing.Point(8, 45)
        Me.rbUS.Name = "rbUS"
        Me.rbUS.Size = New System.Drawing.Size(40, 16)
        Me.rbUS.TabIndex = 5
        Me.rbUS.TabStop = True
        Me.rbUS.Text = "US"
        Me.rbUS.UseVisualStyleBackColor = True
        '
        'cboCountry
        '
        Me.cboCountry.Enabled = False
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(9, 61)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(121, 21)
        Me.cboCountry.TabIndex = 7
        Me.cboCountry.Text = "UNITED STATES"
        '
        'cboBand
        '
        Me.cboBand.FormattingEnabled = True
        Me.cboBand.Items.AddRange(New Object() {"160M", "80M", "40M", "30M", "20M", "17M", "15M", "12M", "10M", "6M", "2M", "70cm"})
        Me.cboBand.Location = New System.Drawing.Point(256, 24)
        Me.cboBand.Name = "cboBand"
        Me.cboBand.Size = New System.Drawing.Size(61, 21)
        Me.cboBand.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(206, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "RptRcv"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(153, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "RptSnt"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(68, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Name"
        '
        'edrstsnt
        '
        Me.edrstsnt.Location = New System.Drawing.Point(156, 24)
        Me.edrstsnt.Name = "edrstsnt"
        Me.edrstsnt.Size = New System.Drawing.Size(48, 20)
        Me.edrstsnt.TabIndex = 3
        '
        'edrstrcv
        '
        Me.edrstrcv.Location = New System.Drawing.Point(206, 24)
        Me.edrstrcv.Name = "edrstrcv"
        Me.edrstrcv.Size = New System.Drawing.Size(48, 20)
        Me.edrstrcv.TabIndex = 2
        '
        'edname
        '
        Me.edname.Location = New System.Drawing.Point(71, 24)
        Me.edname.Name = "edname"
        Me.edname.Size = New System.Drawing.Size(83, 20)
        Me.edname.TabIndex = 1
        '
        'edcall
        '
        Me.edcall.Location = New System.Drawing.Point(9, 24)
        Me.edcall.Name = "edcall"
        Me.edcall.Size = New System.Drawing.Size(60, 20)
        Me.edcall.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Call Sign"
        '
        'FloatLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(345, 186)
        Me.Controls.Add(Me.GroupBox5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FloatLog"
        Me.Text = "Floating Log"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents edcomments As TextBox
    Friend WithEvents ed070 As TextBox
    Friend WithEvents edepc As TextBox
    Friend WithEvents edbvp As TextBox
    Friend WithEvents edtenten As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents edgrid As TextBox
    Friend WithEvents btnLog As Button
    Friend WithEvents btnClear As Button
    Friend WithEvents cboCounty As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents cboState As ComboBox
    Friend WithEvents rbdx As RadioButton
    Friend WithEvents rbUS As RadioButton
    Friend WithEvents cboCountry As ComboBox
    Friend WithEvents cboBand As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents edrstsnt As TextBox
    Friend WithEvents edrstrcv As TextBox
    Friend WithEvents edname As TextBox
    Friend WithEvents edcall As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblGeo As Label
    Friend WithEvents txtExSent As TextBox
    Friend WithEvents lblexrcvd As Label
    Friend WithEvents lblexsent As Label
    Friend WithEvents txtExRcvd As TextBox
End Class
