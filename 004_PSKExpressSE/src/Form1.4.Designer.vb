Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(45, 23)
        Me.Button2.TabIndex = 43
        Me.Button2.Tag = "1"
        Me.Button2.Text = "80M"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.AutoSize = True
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(282, 4)
        Me.Button3.Margin = New System.Windows.Forms.Padding(0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(45, 23)
        Me.Button3.TabIndex = 44
        Me.Button3.Tag = "3"
        Me.Button3.Text = "40M"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.AutoSize = True
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(327, 4)
        Me.Button4.Margin = New System.Windows.Forms.Padding(0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(45, 23)
        Me.Button4.TabIndex = 45
        Me.Button4.Tag = "4"
        Me.Button4.Text = "30M"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.AutoSize = True
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(372, 4)
        Me.Button5.Margin = New System.Windows.Forms.Padding(0)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(57, 23)
        Me.Button5.TabIndex = 46
        Me.Button5.Tag = "5"
        Me.Button5.Text = "20M"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.AutoSize = True
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(429, 4)
        Me.Button6.Margin = New System.Windows.Forms.Padding(0)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(52, 23)
        Me.Button6.TabIndex = 47
        Me.Button6.Tag = "6"
        Me.Button6.Text = "17M"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.AutoSize = True
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(139, 35)
        Me.Button7.Margin = New System.Windows.Forms.Padding(0)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(53, 23)
        Me.Button7.TabIndex = 48
        Me.Button7.Tag = "7"
        Me.Button7.Text = "15M"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.AutoSize = True
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(192, 35)
        Me.Button8.Margin = New System.Windows.Forms.Padding(0)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(45, 23)
        Me.Button8.TabIndex = 49
        Me.Button8.Tag = "8"
        Me.Button8.Text = "12M"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button9.AutoSize = True
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(237, 35)
        Me.Button9.Margin = New System.Windows.Forms.Padding(0)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(45, 23)
        Me.Button9.TabIndex = 50
        Me.Button9.Tag = "9"
        Me.Button9.Text = "10M"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button10.AutoSize = True
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(282, 35)
        Me.Button10.Margin = New System.Windows.Forms.Padding(0)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(45, 23)
        Me.Button10.TabIndex = 51
        Me.Button10.Tag = "10"
        Me.Button10.Text = "6M"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button11.AutoSize = True
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(327, 35)
        Me.Button11.Margin = New System.Windows.Forms.Padding(0)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(45, 23)
        Me.Button11.TabIndex = 52
        Me.Button11.Tag = "11"
        Me.Button11.Text = "2M"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button12.AutoSize = True
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(429, 35)
        Me.Button12.Margin = New System.Windows.Forms.Padding(0)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(52, 23)
        Me.Button12.TabIndex = 53
        Me.Button12.Tag = "13"
        Me.Button12.Text = "70cm"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button13.AutoSize = True
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(237, 4)
        Me.Button13.Margin = New System.Windows.Forms.Padding(0)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(45, 23)
        Me.Button13.TabIndex = 58
        Me.Button13.Tag = "2"
        Me.Button13.Text = "60M"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button14.AutoSize = True
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(372, 35)
        Me.Button14.Margin = New System.Windows.Forms.Padding(0)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(57, 23)
        Me.Button14.TabIndex = 59
        Me.Button14.Tag = "12"
        Me.Button14.Text = "1.25M"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'rbRig1
        '
        Me.rbRig1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rbRig1.AutoSize = True
        Me.rbRig1.Checked = True
        Me.rbRig1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRig1.Location = New System.Drawing.Point(3, 7)
        Me.rbRig1.Name = "rbRig1"
        Me.rbRig1.Size = New System.Drawing.Size(55, 17)
        Me.rbRig1.TabIndex = 60
        Me.rbRig1.TabStop = True
        Me.rbRig1.Text = "Rig 1"
        Me.rbRig1.UseVisualStyleBackColor = True
        '
        'rbRig2
        '
        Me.rbRig2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rbRig2.AutoSize = True
        Me.rbRig2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRig2.Location = New System.Drawing.Point(3, 38)
        Me.rbRig2.Name = "rbRig2"
        Me.rbRig2.Size = New System.Drawing.Size(55, 17)
        Me.rbRig2.TabIndex = 61
        Me.rbRig2.Text = "Rig 2"
        Me.rbRig2.UseVisualStyleBackColor = True
        '
        'mmafc
        '
        Me.mmafc.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutMisc.SetColumnSpan(Me.mmafc, 2)
        Me.mmafc.Enabled = True
        Me.mmafc.Location = New System.Drawing.Point(305, 30)
        Me.mmafc.Name = "mmafc"
        Me.mmafc.OcxState = CType(resources.GetObject("mmafc.OcxState"), System.Windows.Forms.AxHost.State)
        Me.mmafc.Size = New System.Drawing.Size(180, 29)
        Me.mmafc.TabIndex = 46
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Upper Macro Bank"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 13)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Lower Macro Bank"
        '
        'cboMacroBanks
        '
        Me.cboMacroBanks.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboMacroBanks.FormattingEnabled = True
        Me.cboMacroBanks.Location = New System.Drawing.Point(106, 3)
        Me.cboMacroBanks.Name = "cboMacroBanks"
        Me.cboMacroBanks.Size = New System.Drawing.Size(193, 21)
        Me.cboMacroBanks.TabIndex = 49
        '
        'cboMacroBanksSub
        '
        Me.cboMacroBanksSub.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboMacroBanksSub.FormattingEnabled = True
        Me.cboMacroBanksSub.Location = New System.Drawing.Point(106, 34)
        Me.cboMacroBanksSub.Name = "cboMacroBanksSub"
        Me.cboMacroBanksSub.Size = New System.Drawing.Size(193, 21)
        Me.cboMacroBanksSub.TabIndex = 50
        '
        'TableLayoutGains
        '
        Me.TableLayoutGains.AutoSize = True
        Me.TableLayoutGains.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutGains.ColumnCount = 6
        Me.TableLayoutMisc.SetColumnSpan(Me.TableLayoutGains, 8)
        Me.TableLayoutGains.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutGains.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutGains.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutGains.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutGains.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutGains.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.34!))
        Me.TableLayoutGains.Controls.Add(Me.InputGain, 1, 0)
        Me.TableLayoutGains.Controls.Add(Me.OutPutGain, 3, 0)
        Me.TableLayoutGains.Controls.Add(Me.DigitalGain, 5, 0)
        Me.TableLayoutGains.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutGains.Controls.Add(Me.Label10, 2, 0)
        Me.TableLayoutGains.Controls.Add(Me.Label11, 4, 0)
        Me.TableLayoutGains.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutGains.Location = New System.Drawing.Point(0, 62)
        Me.TableLayoutGains.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutGains.Name = "TableLayoutGains"
        Me.TableLayoutGains.RowCount = 1
        Me.TableLayoutGains.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutGains.Size = New System.Drawing.Size(1241, 37)
        Me.TableLayoutGains.TabIndex = 51
        '
        'InputGain
        '
        Me.InputGain.BackColor = System.Drawing.Color.Transparent
        Me.InputGain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InputGain.Label = Nothing
        Me.InputGain.Location = New System.Drawing.Point(76, 0)
        Me.InputGain.Margin = New System.Windows.Forms.Padding(0)
        Me.InputGain.MaxValue = 100
        Me.InputGain.Name = "InputGain"
        Me.InputGain.Size = New System.Drawing.Size(333, 37)
        Me.InputGain.SliderWidthHigh = 1.0!
        Me.InputGain.SliderWidthLow = 1.0!
        Me.InputGain.TabIndex = 0
        Me.InputGain.TickThickness = 1.0!
        Me.InputGain.Value = 0
        Me.InputGain.ValueAdjusted = 0.0!
        Me.InputGain.ValueDivisor = gTrackBar.gTrackBar.eValueDivisor.e1
        Me.InputGain.ValueStrFormat = Nothing
        '
        'OutPutGain
        '
        Me.OutPutGain.BackColor = System.Drawing.Color.Transparent
        Me.OutPutGain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OutPutGain.Label = Nothing
        Me.OutPutGain.Location = New System.Drawing.Point(493, 0)
        Me.OutPutGain.Margin = New System.Windows.Forms.Padding(0)
        Me.OutPutGain.MaxValue = 100
        Me.OutPutGain.Name = "OutPutGain"
        Me.OutPutGain.Size = New System.Drawing.Size(333, 37)
        Me.OutPutGain.SliderWidthHigh = 1.0!
        Me.OutPutGain.SliderWidthLow = 1.0!
        Me.OutPutGain.TabIndex = 1
        Me.OutPutGain.TickThickness = 1.0!
        Me.OutPutGain.Value = 0
        Me.OutPutGain.ValueAdjusted = 0.0!
        Me.OutPutGain.ValueDivisor = gTrackBar.gTrackBar.eValueDivisor.e1
        Me.OutPutGain.ValueStrFormat = Nothing
        '
        'DigitalGain
        '
        Me.DigitalGain.BackColor = System.Drawing.Color.Transparent
        Me.DigitalGain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DigitalGain.Label = Nothing
        Me.DigitalGain.Location = New System.Drawing.Point(907, 0)
        Me.DigitalGain.Margin = New System.Windows.Forms.Padding(0)
        Me.DigitalGain.MaxValue = 100
        Me.DigitalGain.Name = "DigitalGain"
        Me.DigitalGain.Size = New System.Drawing.Size(334, 37)
        Me.DigitalGain.SliderWidthHigh = 1.0!
        Me.DigitalGain.SliderWidthLow = 1.0!
        Me.DigitalGain.TabIndex = 2
        Me.DigitalGain.TickThickness = 1.0!
        Me.DigitalGain.TickWidth = 10
        Me.DigitalGain.Value = 0
        Me.DigitalGain.ValueAdjusted = 0.0!
        Me.DigitalGain.ValueBoxShape = gTrackBar.gTrackBar.eShape.Circle
        Me.DigitalGain.ValueDivisor = gTrackBar.gTrackBar.eValueDivisor.e1
        Me.DigitalGain.ValueStrFormat = Nothing
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 5)
        Me.Label7.Margin = New System.Windows.Forms.Padding(5)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(5)
        Me.Label7.Size = New System.Drawing.Size(66, 27)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Input Gain"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(414, 5)
        Me.Label10.Margin = New System.Windows.Forms.Padding(5)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(5)
        Me.Label10.Size = New System.Drawing.Size(74, 27)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Output Gain"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(831, 5)
        Me.Label11.Margin = New System.Windows.Forms.Padding(5)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(5)
        Me.Label11.Size = New System.Drawing.Size(71, 27)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Digital Gain"
        '
        'pnlButtonBar2
        '
        Me.pnlButtonBar2.AutoSize = True
        Me.pnlButtonBar2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutMain.SetColumnSpan(Me.pnlButtonBar2, 2)
        Me.pnlButtonBar2.Controls.Add(Me.TableLayoutButtons2)
        Me.pnlButtonBar2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlButtonBar2.Location = New System.Drawing.Point(1, 464)
        Me.pnlButtonBar2.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlButtonBar2.Name = "pnlButtonBar2"
        Me.pnlButtonBar2.Size = New System.Drawing.Size(1245, 28)
        Me.pnlButtonBar2.TabIndex = 11
        '
        'TableLayoutButtons2
        '
        Me.TableLayoutButtons2.AutoSize = True
        Me.TableLayoutButtons2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutButtons2.ColumnCount = 11
        Me.TableLayoutButtons2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutButtons2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutButtons2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutButtons2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutButtons2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutButtons2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutButtons2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutButtons2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutButtons2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutButtons2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutButtons2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutButtons2.Controls.Add(Me.btnMacro10, 0, 0)
        Me.TableLayoutButtons2.Controls.Add(Me.btnMacro11, 1, 0)
        Me.TableLayoutButtons2.Controls.Add(Me.btnTXRX, 10, 0)
        Me.TableLayoutButtons2.Controls.Add(Me.btnMacro12, 2, 0)
        Me.TableLayoutButtons2.Controls.Add(Me.btnMacro13, 3, 0)
        Me.TableLayoutButtons2.Controls.Add(Me.btnMacro14, 4, 0)
        Me.TableLayoutButtons2.Controls.Add(Me.btnMacro15, 5, 0)
        Me.TableLayoutButtons2.Controls.Add(Me.btnMacro16, 6, 0)
        Me.TableLayoutButtons2.Controls.Add(Me.btnMacro17, 7, 0)
        Me.TableLayoutButtons2.Controls.Add(Me.btnMacro18, 8, 0)
        Me.TableLayoutButtons2.Controls.Add(Me.btnMacro19, 9, 0)
        Me.TableLayoutButtons2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutButtons2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutButtons2.Name = "TableLayoutButtons2"
        Me.TableLayoutButtons2.RowCount = 1
        Me.TableLayoutButtons2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutButtons2.Size = New System.Drawing.Size(1245, 28)
        Me.TableLayoutButtons2.TabIndex = 0
        '
        'btnMacro10
        '
        Me.btnMacro10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro10.Location = New System.Drawing.Point(1, 1)
        Me.btnMacro10.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro10.Name = "btnMacro10"
        Me.btnMacro10.Size = New System.Drawing.Size(117, 26)
        Me.btnMacro10.TabIndex = 21
        Me.btnMacro10.Tag = "0"
        Me.btnMacro10.Text = "Button15"
        Me.ToolTip1.SetToolTip(Me.btnMacro10, "Alt+Shift-1")
        Me.btnMacro10.UseVisualStyleBackColor = True
        '
        'btnMacro11
        '
        Me.btnMacro11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro11.Location = New System.Drawing.Point(120, 1)
        Me.btnMacro11.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro11.Name = "btnMacro11"
        Me.btnMacro11.Size = New System.Drawing.Size(117, 26)
        Me.btnMacro11.TabIndex = 22
        Me.btnMacro11.Tag = "1"
        Me.btnMacro11.Text = "Button16"
        Me.ToolTip1.SetToolTip(Me.btnMacro11, "Alt+Shift-2")
        Me.btnMacro11.UseVisualStyleBackColor = True
        '
        'btnTXRX
        '
        Me.btnTXRX.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTXRX.BackColor = System.Drawing.Color.LimeGreen
        Me.btnTXRX.Location = New System.Drawing.Point(1191, 1)
        Me.btnTXRX.Margin = New System.Windows.Forms.Padding(1)
        Me.btnTXRX.Name = "btnTXRX"
        Me.btnTXRX.Size = New System.Drawing.Size(53, 26)
        Me.btnTXRX.TabIndex = 2
        Me.btnTXRX.Text = "RX"
        Me.ToolTip1.SetToolTip(Me.btnTXRX, "Toggle for TX/RX")
        Me.btnTXRX.UseVisualStyleBackColor = False
        '
        'btnMacro12
        '
        Me.btnMacro12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro12.Location = New System.Drawing.Point(239, 1)
        Me.btnMacro12.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro12.Name = "btnMacro12"
        Me.btnMacro12.Size = New System.Drawing.Size(117, 26)
        Me.btnMacro12.TabIndex = 23
        Me.btnMacro12.Tag = "2"
        Me.btnMacro12.Text = "Button17"
        Me.ToolTip1.SetToolTip(Me.btnMacro12, "Alt+Shift-3")
        Me.btnMacro12.UseVisualStyleBackColor = True
        '
        'btnMacro13
        '
        Me.btnMacro13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro13.Location = New System.Drawing.Point(358, 1)
        Me.btnMacro13.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro13.Name = "btnMacro13"
        Me.btnMacro13.Size = New System.Drawing.Size(117, 26)
        Me.btnMacro13.TabIndex = 24
        Me.btnMacro13.Tag = "3"
        Me.btnMacro13.Text = "Button18"
        Me.ToolTip1.SetToolTip(Me.btnMacro13, "Alt+Shift-4")
        Me.btnMacro13.UseVisualStyleBackColor = True
        '
        'btnMacro14
        '
        Me.btnMacro14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro14.Location = New System.Drawing.Point(477, 1)
        Me.btnMacro14.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro14.Name = "btnMacro14"
        Me.btnMacro14.Size = New System.Drawing.Size(117, 26)
        Me.btnMacro14.TabIndex = 25
        Me.btnMacro14.Tag = "4"
        Me.btnMacro14.Text = "Button19"
        Me.ToolTip1.SetToolTip(Me.btnMacro14, "Alt+Shift-5")
        Me.btnMacro14.UseVisualStyleBackColor = True
        '
        'btnMacro15
        '
        Me.btnMacro15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro15.Location = New System.Drawing.Point(596, 1)
        Me.btnMacro15.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro15.Name = "btnMacro15"
        Me.btnMacro15.Size = New System.Drawing.Size(117, 26)
        Me.btnMacro15.TabIndex = 26
        Me.btnMacro15.Tag = "5"
        Me.btnMacro15.Text = "Button20"
        Me.ToolTip1.SetToolTip(Me.btnMacro15, "Alt+Shift-6")
        Me.btnMacro15.UseVisualStyleBackColor = True
        '
        'btnMacro16
        '
        Me.btnMacro16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro16.Location = New System.Drawing.Point(715, 1)
        Me.btnMacro16.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro16.Name = "btnMacro16"
        Me.btnMacro16.Size = New System.Drawing.Size(117, 26)
        Me.btnMacro16.TabIndex = 27
        Me.btnMacro16.Tag = "6"
        Me.btnMacro16.Text = "Button21"
        Me.ToolTip1.SetToolTip(Me.btnMacro16, "Alt+Shift-7")
        Me.btnMacro16.UseVisualStyleBackColor = True
        '
        'btnMacro17
        '
        Me.btnMacro17.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro17.Location = New System.Drawing.Point(834, 1)
        Me.btnMacro17.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro17.Name = "btnMacro17"
        Me.btnMacro17.Size = New System.Drawing.Size(117, 26)
        Me.btnMacro17.TabIndex = 28
        Me.btnMacro17.Tag = "7"
        Me.btnMacro17.Text = "Button22"
        Me.ToolTip1.SetToolTip(Me.btnMacro17, "Alt+Shift-8")
        Me.btnMacro17.UseVisualStyleBackColor = True
        '
        'btnMacro18
        '
        Me.btnMacro18.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro18.Location = New System.Drawing.Point(953, 1)
        Me.btnMacro18.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro18.Name = "btnMacro18"
        Me.btnMacro18.Size = New System.Drawing.Size(117, 26)
        Me.btnMacro18.TabIndex = 29
        Me.btnMacro18.Tag = "8"
        Me.btnMacro18.Text = "Button23"
        Me.ToolTip1.SetToolTip(Me.btnMacro18, "Alt+Shift-9")
        Me.btnMacro18.UseVisualStyleBackColor = True
        '
        'btnMacro19
        '
        Me.btnMacro19.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacro19.Location = New System.Drawing.Point(1072, 1)
        Me.btnMacro19.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMacro19.Name = "btnMacro19"
        Me.btnMacro19.Size = New System.Drawing.Size(117, 26)
        Me.btnMacro19.TabIndex = 30
        Me.btnMacro19.Tag = "9"
        Me.btnMacro19.Text = "Button24"
        Me.ToolTip1.SetToolTip(Me.btnMacro19, "Alt+Shift-0")
        Me.btnMacro19.UseVisualStyleBackColor = True
        '
        'mnuCTXPopupText
        '
        Me.mnuCTXPopupText.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.mnuCTXPopupText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectedText, Me.ToolStripSeparator10, Me.SendToCallsignToolStripMenuItem, Me.SendToNameToolStripMenuItem, Me.SendToRSTToolStripMenuItem, Me.SendToStateToolStripMenuItem, Me.SendToCountyToolStripMenuItem, Me.SendToGridToolStripMenuItem, Me.SendToTenTenToolStripMenuItem, Me.SendToVPToolStripMenuItem, Me.SendToEPCToolStripMenuItem, Me.SendTo070ToolStripMenuItem, Me.SendToFDClassToolStripMenuItem, Me.SendToFDSectToolStripMenuItem, Me.SendToCQZoneToolStripMenuItem, Me.SendToSerailNumberToolStripMenuItem, Me.SendToAgeToolStripMenuItem, Me.SendToCheckToolStripMenuItem, Me.SendToClassToolStripMenuItem, Me.ToolStripSeparator11, Me.SendToClipboardToolStripMenuItem, Me.ToolStripSeparator8, Me.DisplayPropertiesToolStripMenuItem1, Me.ClearDisplayToolStripMenuItem, Me.PSKReporterToolStripMenuItem1})
        Me.mnuCTXPopupText.Name = "mnuPopupText"
        Me.mnuCTXPopupText.Size = New System.Drawing.Size(243, 506)
        '
        'mnuSelectedText
        '
        Me.mnuSelectedText.ForeColor = System.Drawing.Color.DodgerBlue
        Me.mnuSelectedText.Name = "mnuSelectedText"
        Me.mnuSelectedText.Size = New System.Drawing.Size(242, 22)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(239, 6)
        '
        'SendToCallsignToolStripMenuItem
        '
        Me.SendToCallsignToolStripMenuItem.Name = "SendToCallsignToolStripMenuItem"
        Me.SendToCallsignToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToCallsignToolStripMenuItem.Text = "Send to Callsign"
        '
        'SendToNameToolStripMenuItem
        '
        Me.SendToNameToolStripMenuItem.Name = "SendToNameToolStripMenuItem"
        Me.SendToNameToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToNameToolStripMenuItem.Text = "Send to Name"
        '
        'SendToRSTToolStripMenuItem
        '
        Me.SendToRSTToolStripMenuItem.Name = "SendToRSTToolStripMenuItem"
        Me.SendToRSTToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToRSTToolStripMenuItem.Text = "Send to RST"
        '
        'SendToStateToolStripMenuItem
        '
        Me.SendToStateToolStripMenuItem.Name = "SendToStateToolStripMenuItem"
        Me.SendToStateToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToStateToolStripMenuItem.Text = "Send to State/Province/Country"
        '
        'SendToCountyToolStripMenuItem
        '
        Me.SendToCountyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendToCounty1, Me.SendToCounty2, Me.SendToCounty3})
        Me.SendToCountyToolStripMenuItem.Name = "SendToCountyToolStripMenuItem"
        Me.SendToCountyToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToCountyToolStripMenuItem.Text = "Send to County"
        '
        'SendToCounty1
        '
        Me.SendToCounty1.Name = "SendToCounty1"
        Me.SendToCounty1.Size = New System.Drawing.Size(67, 22)
        '
        'SendToCounty2
        '
        Me.SendToCounty2.Name = "SendToCounty2"
        Me.SendToCounty2.Size = New System.Drawing.Size(67, 22)
        '
        'SendToCounty3
        '
        Me.SendToCounty3.Name = "SendToCounty3"
        Me.SendToCounty3.Size = New System.Drawing.Size(67, 22)
        '
        'SendToGridToolStripMenuItem
        '
        Me.SendToGridToolStripMenuItem.Name = "SendToGridToolStripMenuItem"
        Me.SendToGridToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToGridToolStripMenuItem.Text = "Send to Grid"
        '
        'SendToTenTenToolStripMenuItem
        '
        Me.SendToTenTenToolStripMenuItem.Name = "SendToTenTenToolStripMenuItem"
        Me.SendToTenTenToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToTenTenToolStripMenuItem.Text = "Send to Ten-Ten"
        '
        'SendToVPToolStripMenuItem
        '
        Me.SendToVPToolStripMenuItem.Name = "SendToVPToolStripMenuItem"
        Me.SendToVPToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToVPToolStripMenuItem.Text = "Send to VP"
        '
        'SendToEPCToolStripMenuItem
        '
        Me.SendToEPCToolStripMenuItem.Name = "SendToEPCToolStripMenuItem"
        Me.SendToEPCToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToEPCToolStripMenuItem.Text = "Send to EPC"
        '
        'SendTo070ToolStripMenuItem
        '
        Me.SendTo070ToolStripMenuItem.Name = "SendTo070ToolStripMenuItem"
        Me.SendTo070ToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendTo070ToolStripMenuItem.Text = "Send to 070"
        '
        'SendToFDClassToolStripMenuItem
        '
        Me.SendToFDClassToolStripMenuItem.Name = "SendToFDClassToolStripMenuItem"
        Me.SendToFDClassToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToFDClassToolStripMenuItem.Text = "Send To FD Class"
        Me.SendToFDClassToolStripMenuItem.Visible = False
        '
        'SendToFDSectToolStripMenuItem
        '
        Me.SendToFDSectToolStripMenuItem.Name = "SendToFDSectToolStripMenuItem"
        Me.SendToFDSectToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToFDSectToolStripMenuItem.Text = "Send To FD Section"
        Me.SendToFDSectToolStripMenuItem.Visible = False
        '
        'SendToCQZoneToolStripMenuItem
        '
        Me.SendToCQZoneToolStripMenuItem.Name = "SendToCQZoneToolStripMenuItem"
        Me.SendToCQZoneToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToCQZoneToolStripMenuItem.Text = "Send to CQZone"
        '
        'SendToSerailNumberToolStripMenuItem
        '
        Me.SendToSerailNumberToolStripMenuItem.Name = "SendToSerailNumberToolStripMenuItem"
        Me.SendToSerailNumberToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToSerailNumberToolStripMenuItem.Text = "Send to Serial Number"
        '
        'SendToAgeToolStripMenuItem
        '
        Me.SendToAgeToolStripMenuItem.Name = "SendToAgeToolStripMenuItem"
        Me.SendToAgeToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToAgeToolStripMenuItem.Text = "Send to Age"
        '
        'SendToCheckToolStripMenuItem
        '
        Me.SendToCheckToolStripMenuItem.Name = "SendToCheckToolStripMenuItem"
        Me.SendToCheckToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToCheckToolStripMenuItem.Text = "Send To Check"
        '
        'SendToClassToolStripMenuItem
        '
        Me.SendToClassToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IndividualToolStripMenuItem, Me.ClubToolStripMenuItem, Me.SchoolToolStripMenuItem})
        Me.SendToClassToolStripMenuItem.Name = "SendToClassToolStripMenuItem"
        Me.SendToClassToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToClassToolStripMenuItem.Text = "Send to Class"
        '
        'IndividualToolStripMenuItem
        '
        Me.IndividualToolStripMenuItem.Name = "IndividualToolStripMenuItem"
        Me.IndividualToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.IndividualToolStripMenuItem.Text = "Individual"
        '
        'ClubToolStripMenuItem
        '
        Me.ClubToolStripMenuItem.Name = "ClubToolStripMenuItem"
        Me.ClubToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.ClubToolStripMenuItem.Text = "Club"
        '
        'SchoolToolStripMenuItem
        '
        Me.SchoolToolStripMenuItem.Name = "SchoolToolStripMenuItem"
        Me.SchoolToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.SchoolToolStripMenuItem.Text = "School"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(239, 6)
        '
        'SendToClipboardToolStripMenuItem
        '
        Me.SendToClipboardToolStripMenuItem.Name = "SendToClipboardToolStripMenuItem"
        Me.SendToClipboardToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SendToClipboardToolStripMenuItem.Text = "Send to Clipboard"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(239, 6)
        '
        'DisplayPropertiesToolStripMenuItem1
        '
        Me.DisplayPropertiesToolStripMenuItem1.Name = "DisplayPropertiesToolStripMenuItem1"
        Me.DisplayPropertiesToolStripMenuItem1.Size = New System.Drawing.Size(242, 22)
        Me.DisplayPropertiesToolStripMenuItem1.Text = "Display Properties"
        '
        'ClearDisplayToolStripMenuItem
        '
        Me.ClearDisplayToolStripMenuItem.Name = "ClearDisplayToolStripMenuItem"
        Me.ClearDisplayToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ClearDisplayToolStripMenuItem.Text = "Clear Display"
        '
        'PSKReporterToolStripMenuItem1
        '
        Me.PSKReporterToolStripMenuItem1.Name = "PSKReporterToolStripMenuItem1"
        Me.PSKReporterToolStripMenuItem1.Size = New System.Drawing.Size(242, 22)
        Me.PSKReporterToolStripMenuItem1.Text = "PSK Reporter"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'mnuCTXPopWF
        '
        Me.mnuCTXPopWF.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.mnuCTXPopWF.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuChannel1, Me.mnuChannel2, Me.mnuChannel3, Me.mnuChannel4, Me.mnuChannel5, Me.mnuChannel6, Me.mnuChannel7, Me.mnuChannel8, Me.ToolStripSeparator7, Me.AddNotchToolStripMenuItem, Me.ClearErrorMessageToolStripMenuItem})
        Me.mnuCTXPopWF.Name = "ContextMenuStrip1"
        Me.mnuCTXPopWF.Size = New System.Drawing.Size(179, 230)
        '
        'mnuChannel1
        '
        Me.mnuChannel1.CheckOnClick = True
        Me.mnuChannel1.Name = "mnuChannel1"
        Me.mnuChannel1.Size = New System.Drawing.Size(178, 22)
        Me.mnuChannel1.Tag = "0"
        Me.mnuChannel1.Text = "Channel 1"
        '
        'mnuChannel2
        '
        Me.mnuChannel2.CheckOnClick = True
        Me.mnuChannel2.Name = "mnuChannel2"
        Me.mnuChannel2.Size = New System.Drawing.Size(178, 22)
        Me.mnuChannel2.Tag = "1"
        Me.mnuChannel2.Text = "Channel 2"
        '
        'mnuChannel3
        '
        Me.mnuChannel3.CheckOnClick = True
        Me.mnuChannel3.Name = "mnuChannel3"
        Me.mnuChannel3.Size = New System.Drawing.Size(178, 22)
        Me.mnuChannel3.Tag = "2"
        Me.mnuChannel3.Text = "Channel 3"
        '
        'mnuChannel4
        '
        Me.mnuChannel4.CheckOnClick = True
        Me.mnuChannel4.Name = "mnuChannel4"
        Me.mnuChannel4.Size = New System.Drawing.Size(178, 22)
        Me.mnuChannel4.Tag = "3"
        Me.mnuChannel4.Text = "Channel 4"
        '
        'mnuChannel5
        '
        Me.mnuChannel5.CheckOnClick = True
        Me.mnuChannel5.Name = "mnuChannel5"
        Me.mnuChannel5.Size = New System.Drawing.Size(178, 22)
        Me.mnuChannel5.Tag = "4"
        Me.mnuChannel5.Text = "Channel 5"
        '
        'mnuChannel6
        '
        Me.mnuChannel6.CheckOnClick = True
        Me.mnuChannel6.Name = "mnuChannel6"
        Me.mnuChannel6.Size = New System.Drawing.Size(178, 22)
        Me.mnuChannel6.Tag = "5"
        Me.mnuChannel6.Text = "Channel 6"
        '
        'mnuChannel7
        '
        Me.mnuChannel7.CheckOnClick = True
        Me.mnuChannel7.Name = "mnuChannel7"
        Me.mnuChannel7.Size = New System.Drawing.Size(178, 22)
        Me.mnuChannel7.Tag = "6"
        Me.mnuChannel7.Text = "Channel 7"
        '
        'mnuChannel8
        '
        Me.mnuChannel8.CheckOnClick = True
        Me.mnuChannel8.Name = "mnuChannel8"
        Me.mnuChannel8.Size = New System.Drawing.Size(178, 22)
        Me.mnuChannel8.Tag = "7"
        Me.mnuChannel8.Text = "Channel 8"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(175, 6)
        '
        'AddNotchToolStripMenuItem
        '
        Me.AddNotchToolStripMenuItem.Name = "AddNotchToolStripMenuItem"
        Me.AddNotchToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.AddNotchToolStripMenuItem.Text = "Add Notch"
        '
        'ClearErrorMessageToolStripMenuItem
        '
        Me.ClearErrorMessageToolStripMenuItem.Name = "ClearErrorMessageToolStripMenuItem"
        Me.ClearErrorMessageToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.ClearErrorMessageToolStripMenuItem.Text = "Clear Error Message"
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = False
        Me.ToolTip1.IsBalloon = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "ADIF Files|*.adi|CSV Files|*.csv|All Files|*.*"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Text = "PSK Express"
        '
        'mnuQTC
        '
        Me.mnuQTC.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuQTC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuQTCText, Me.ToolStripMenuItem10, Me.mnuQTGHeader, Me.mnuSendQTC, Me.LogResentQTCToolStripMenuItem})
        Me.mnuQTC.Name = "mnuQTC"
        Me.mnuQTC.Size = New System.Drawing.Size(157, 98)
        '
        'mnuQTCText
        '
        Me.mnuQTCText.Name = "mnuQTCText"
        Me.mnuQTCText.Size = New System.Drawing.Size(156, 22)
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(153, 6)
        '
        'mnuQTGHeader
        '
        Me.mnuQTGHeader.Name = "mnuQTGHeader"
        Me.mnuQTGHeader.Size = New System.Drawing.Size(156, 22)
        Me.mnuQTGHeader.Text = "Log Header"
        '
        'mnuSendQTC
        '
        Me.mnuSendQTC.Name = "mnuSendQTC"
        Me.mnuSendQTC.Size = New System.Drawing.Size(156, 22)
        Me.mnuSendQTC.Text = "Log QTC"
        '
        'LogResentQTCToolStripMenuItem
        '
        Me.LogResentQTCToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogQTG1ToolStripMenuItem, Me.LogQTG2ToolStripMenuItem, Me.LogQTG3ToolStripMenuItem, Me.LogQTG4ToolStripMenuItem, Me.LogQTC5ToolStripMenuItem, Me.LogQTC6ToolStripMenuItem, Me.LogQTC7ToolStripMenuItem, Me.LogQTG8ToolStripMenuItem, Me.LogQTC9ToolStripMenuItem, Me.LogQTC10ToolStripMenuItem})
        Me.LogResentQTCToolStripMenuItem.Name = "LogResentQTCToolStripMenuItem"
        Me.LogResentQTCToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.LogResentQTCToolStripMenuItem.Text = "Log Resent QTC"
        '
        'LogQTG1ToolStripMenuItem
        '
        Me.LogQTG1ToolStripMenuItem.Name = "LogQTG1ToolStripMenuItem"
        Me.LogQTG1ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTG1ToolStripMenuItem.Tag = "1"
        Me.LogQTG1ToolStripMenuItem.Text = "Log QTC 1"
        '
        'LogQTG2ToolStripMenuItem
        '
        Me.LogQTG2ToolStripMenuItem.Name = "LogQTG2ToolStripMenuItem"
        Me.LogQTG2ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTG2ToolStripMenuItem.Tag = "2"
        Me.LogQTG2ToolStripMenuItem.Text = "Log QTC 2"
        '
        'LogQTG3ToolStripMenuItem
        '
        Me.LogQTG3ToolStripMenuItem.Name = "LogQTG3ToolStripMenuItem"
        Me.LogQTG3ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTG3ToolStripMenuItem.Tag = "3"
        Me.LogQTG3ToolStripMenuItem.Text = "Log QTC 3"
        '
        'LogQTG4ToolStripMenuItem
        '
        Me.LogQTG4ToolStripMenuItem.Name = "LogQTG4ToolStripMenuItem"
        Me.LogQTG4ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTG4ToolStripMenuItem.Tag = "4"
        Me.LogQTG4ToolStripMenuItem.Text = "Log QTC 4"
        '
        'LogQTC5ToolStripMenuItem
        '
        Me.LogQTC5ToolStripMenuItem.Name = "LogQTC5ToolStripMenuItem"
        Me.LogQTC5ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTC5ToolStripMenuItem.Tag = "5"
        Me.LogQTC5ToolStripMenuItem.Text = "Log QTC 5"
        '
        'LogQTC6ToolStripMenuItem
        '
        Me.LogQTC6ToolStripMenuItem.Name = "LogQTC6ToolStripMenuItem"
        Me.LogQTC6ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTC6ToolStripMenuItem.Tag = "6"
        Me.LogQTC6ToolStripMenuItem.Text = "Log QTC 6"
        '
        'LogQTC7ToolStripMenuItem
        '
        Me.LogQTC7ToolStripMenuItem.Name = "LogQTC7ToolStripMenuItem"
        Me.LogQTC7ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTC7ToolStripMenuItem.Tag = "7"
        Me.LogQTC7ToolStripMenuItem.Text = "Log QTC 7"
        '
        'LogQTG8ToolStripMenuItem
        '
        Me.LogQTG8ToolStripMenuItem.Name = "LogQTG8ToolStripMenuItem"
        Me.LogQTG8ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTG8ToolStripMenuItem.Tag = "8"
        Me.LogQTG8ToolStripMenuItem.Text = "Log QTG 8"
        '
        'LogQTC9ToolStripMenuItem
        '
        Me.LogQTC9ToolStripMenuItem.Name = "LogQTC9ToolStripMenuItem"
        Me.LogQTC9ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTC9ToolStripMenuItem.Tag = "9"
        Me.LogQTC9ToolStripMenuItem.Text = "Log QTC 9"
        '
        'LogQTC10ToolStripMenuItem
        '
        Me.LogQTC10ToolStripMenuItem.Name = "LogQTC10ToolStripMenuItem"
        Me.LogQTC10ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LogQTC10ToolStripMenuItem.Tag = "10"
        Me.LogQTC10ToolStripMenuItem.Text = "Log QTC 10"
        '
        'StatusTimer
        '
        Me.StatusTimer.Interval = 2000
        '
        'mnuFENVIDEX
        '
        Me.mnuFENVIDEX.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuFENVIDEX.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FENVIDEXSelectedText, Me.Sep1, Me.SendToCounty, Me.ToolStripMenuItem17, Me.SendToClipboardToolStripMenuItem1, Me.ToolStripMenuItem18, Me.LogContactToolStripMenuItem, Me.PSKReporterToolStripMenuItem2})
        Me.mnuFENVIDEX.Name = "mnuFENVIDEX"
        Me.mnuFENVIDEX.Size = New System.Drawing.Size(171, 132)
        '
        'FENVIDEXSelectedText
        '
        Me.FENVIDEXSelectedText.Name = "FENVIDEXSelectedText"
        Me.FENVIDEXSelectedText.Size = New System.Drawing.Size(170, 22)
        Me.FENVIDEXSelectedText.Tag = "99"
        '
        'Sep1
        '
        Me.Sep1.Name = "Sep1"
        Me.Sep1.Size = New System.Drawing.Size(167, 6)
        Me.Sep1.Tag = "99"
        '
        'SendToCounty
        '
        Me.SendToCounty.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSendToCounty1, Me.mnuSendToCounty2, Me.mnuSendToCounty3})
        Me.SendToCounty.Name = "SendToCounty"
        Me.SendToCounty.Size = New System.Drawing.Size(170, 22)
        Me.SendToCounty.Tag = "99"
        Me.SendToCounty.Text = "Send To County"
        '
        'mnuSendToCounty1
        '
        Me.mnuSendToCounty1.Name = "mnuSendToCounty1"
        Me.mnuSendToCounty1.Size = New System.Drawing.Size(67, 22)
        '
        'mnuSendToCounty2
        '
        Me.mnuSendToCounty2.Name = "mnuSendToCounty2"
        Me.mnuSendToCounty2.Size = New System.Drawing.Size(67, 22)
        '
        'mnuSendToCounty3
        '
        Me.mnuSendToCounty3.Name = "mnuSendToCounty3"
        Me.mnuSendToCounty3.Size = New System.Drawing.Size(67, 22)
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(167, 6)
        Me.ToolStripMenuItem17.Tag = "99"
        '
        'SendToClipboardToolStripMenuItem1
        '
        Me.SendToClipboardToolStripMenuItem1.Name = "SendToClipboardToolStripMenuItem1"
        Me.SendToClipboardToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.SendToClipboardToolStripMenuItem1.Tag = "99"
        Me.SendToClipboardToolStripMenuItem1.Text = "Send To Clipboard"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(167, 6)
        Me.ToolStripMenuItem18.Tag = "99"
        '
        'LogContactToolStripMenuItem
        '
        Me.LogContactToolStripMenuItem.Name = "LogContactToolStripMenuItem"
        Me.LogContactToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.LogContactToolStripMenuItem.Tag = "99"
        Me.LogContactToolStripMenuItem.Text = "Log Contact"
        '
        'PSKReporterToolStripMenuItem2
        '
        Me.PSKReporterToolStripMenuItem2.Name = "PSKReporterToolStripMenuItem2"
        Me.PSKReporterToolStripMenuItem2.Size = New System.Drawing.Size(170, 22)
        Me.PSKReporterToolStripMenuItem2.Text = "PSK Reporter"
        '
        'SolarTimer
        '
        Me.SolarTimer.Interval = 3000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1500
        '
        'Watchdog
        '
        Me.Watchdog.Enabled = True
        Me.Watchdog.Interval = 30000
        '
        'Form1
        '
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1247, 669)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.TableLayoutMain.ResumeLayout(False)
        Me.TableLayoutMain.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlWaterfall.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        CType(Me.mml, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mmw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mmv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VectorDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButtonBar1.ResumeLayout(False)
        Me.pnlButtonBar1.PerformLayout()
        Me.TableMacroButtons.ResumeLayout(False)
        Me.TableMacroButtons.PerformLayout()
        Me.mnuCTXTXBufferPopup.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TableLayoutStatus.ResumeLayout(False)
        Me.TableLayoutStatus.PerformLayout()
        Me.TableLayoutLog.ResumeLayout(False)
        Me.TableLayoutLog.PerformLayout()
        Me.TableLayoutSolar.ResumeLayout(False)
        Me.TableLayoutSolar.PerformLayout()
        Me.TableLayoutLoggingTop.ResumeLayout(False)
        Me.TableLayoutLoggingTop.PerformLayout()
        Me.TableLayoutLogginBottom.ResumeLayout(False)
        Me.TableLayoutLogginBottom.PerformLayout()
        CType(Me.mm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutMisc.ResumeLayout(False)
        Me.TableLayoutMisc.PerformLayout()
        Me.pnlRadio.ResumeLayout(False)
        Me.pnlRadio.PerformLayout()
        Me.TableLayoutRadio.ResumeLayout(False)
        Me.TableLayoutRadio.PerformLayout()
        CType(Me.mmafc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutGains.ResumeLayout(False)
        Me.TableLayoutGains.PerformLayout()
        Me.pnlButtonBar2.ResumeLayout(False)
        Me.pnlButtonBar2.PerformLayout()
        Me.TableLayoutButtons2.ResumeLayout(False)
        Me.mnuCTXPopupText.ResumeLayout(False)
        Me.mnuCTXPopWF.ResumeLayout(False)
        Me.mnuQTC.ResumeLayout(False)
        Me.mnuFENVIDEX.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
