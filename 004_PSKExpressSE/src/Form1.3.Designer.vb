Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.mnuCTXTXBufferPopup.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.mnuCTXTXBufferPopup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTXBufferCut, Me.mnuTXBufferCopy, Me.mnuTXbufferPaste, Me.mnuTXBufferDelete, Me.SelectAllToolStripMenuItem, Me.ToolStripMenuItem16, Me.DisplayPropertiesToolStripMenuItem, Me.InsertTextFileToolStripMenuItem})
        Me.mnuCTXTXBufferPopup.Name = "ContextMenuStrip4"
        Me.mnuCTXTXBufferPopup.Size = New System.Drawing.Size(229, 220)
        '
        'mnuTXBufferCut
        '
        Me.mnuTXBufferCut.Image = CType(resources.GetObject("mnuTXBufferCut.Image"), System.Drawing.Image)
        Me.mnuTXBufferCut.Name = "mnuTXBufferCut"
        Me.mnuTXBufferCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuTXBufferCut.Size = New System.Drawing.Size(228, 30)
        Me.mnuTXBufferCut.Text = "Cut"
        '
        'mnuTXBufferCopy
        '
        Me.mnuTXBufferCopy.Image = CType(resources.GetObject("mnuTXBufferCopy.Image"), System.Drawing.Image)
        Me.mnuTXBufferCopy.Name = "mnuTXBufferCopy"
        Me.mnuTXBufferCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuTXBufferCopy.Size = New System.Drawing.Size(228, 30)
        Me.mnuTXBufferCopy.Text = "Copy"
        '
        'mnuTXbufferPaste
        '
        Me.mnuTXbufferPaste.Image = CType(resources.GetObject("mnuTXbufferPaste.Image"), System.Drawing.Image)
        Me.mnuTXbufferPaste.Name = "mnuTXbufferPaste"
        Me.mnuTXbufferPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuTXbufferPaste.Size = New System.Drawing.Size(228, 30)
        Me.mnuTXbufferPaste.Text = "Paste"
        '
        'mnuTXBufferDelete
        '
        Me.mnuTXBufferDelete.Image = CType(resources.GetObject("mnuTXBufferDelete.Image"), System.Drawing.Image)
        Me.mnuTXBufferDelete.Name = "mnuTXBufferDelete"
        Me.mnuTXBufferDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuTXBufferDelete.Size = New System.Drawing.Size(228, 30)
        Me.mnuTXBufferDelete.Text = "Delete"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(228, 30)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(225, 6)
        '
        'DisplayPropertiesToolStripMenuItem
        '
        Me.DisplayPropertiesToolStripMenuItem.Name = "DisplayPropertiesToolStripMenuItem"
        Me.DisplayPropertiesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.DisplayPropertiesToolStripMenuItem.Size = New System.Drawing.Size(228, 30)
        Me.DisplayPropertiesToolStripMenuItem.Text = "Display Properties"
        '
        'InsertTextFileToolStripMenuItem
        '
        Me.InsertTextFileToolStripMenuItem.Name = "InsertTextFileToolStripMenuItem"
        Me.InsertTextFileToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.InsertTextFileToolStripMenuItem.Size = New System.Drawing.Size(228, 30)
        Me.InsertTextFileToolStripMenuItem.Text = "Insert Text File"
        '
        'rxBuffer
        '
        Me.rxBuffer.BackColor = System.Drawing.Color.Black
        Me.TableLayoutMain.SetColumnSpan(Me.rxBuffer, 2)
        Me.rxBuffer.ContextMenuStrip = Me.ContextMenuStrip1
        Me.rxBuffer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rxBuffer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rxBuffer.ForeColor = System.Drawing.Color.Yellow
        Me.rxBuffer.HideSelection = False
        Me.rxBuffer.Location = New System.Drawing.Point(1, 89)
        Me.rxBuffer.Margin = New System.Windows.Forms.Padding(1)
        Me.rxBuffer.Name = "rxBuffer"
        Me.rxBuffer.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rxBuffer.Size = New System.Drawing.Size(1245, 101)
        Me.rxBuffer.TabIndex = 2
        Me.rxBuffer.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.ToolStripMenuItem9})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(114, 48)
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(113, 22)
        Me.ToolStripMenuItem8.Text = "Restore"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(113, 22)
        Me.ToolStripMenuItem9.Text = "Exit"
        '
        'TableLayoutStatus
        '
        Me.TableLayoutStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutStatus.AutoSize = True
        Me.TableLayoutStatus.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutStatus.ColumnCount = 9
        Me.TableLayoutMain.SetColumnSpan(Me.TableLayoutStatus, 2)
        Me.TableLayoutStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 26.0!))
        Me.TableLayoutStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutStatus.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutStatus.Controls.Add(Me.lblMMVersion, 0, 0)
        Me.TableLayoutStatus.Controls.Add(Me.lblFrequencyStatus, 1, 0)
        Me.TableLayoutStatus.Controls.Add(Me.lblSNStatus, 2, 0)
        Me.TableLayoutStatus.Controls.Add(Me.lblDate, 3, 0)
        Me.TableLayoutStatus.Controls.Add(Me.lblFilterStatus, 4, 0)
        Me.TableLayoutStatus.Controls.Add(Me.lblShift, 5, 0)
        Me.TableLayoutStatus.Controls.Add(Me.tsCopyright, 7, 0)
        Me.TableLayoutStatus.Controls.Add(Me.tsVersion, 8, 0)
        Me.TableLayoutStatus.Location = New System.Drawing.Point(3, 627)
        Me.TableLayoutStatus.Name = "TableLayoutStatus"
        Me.TableLayoutStatus.RowCount = 1
        Me.TableLayoutStatus.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutStatus.Size = New System.Drawing.Size(1241, 15)
        Me.TableLayoutStatus.TabIndex = 7
        '
        'lblMMVersion
        '
        Me.lblMMVersion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMMVersion.AutoSize = True
        Me.lblMMVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMMVersion.Location = New System.Drawing.Point(0, 0)
        Me.lblMMVersion.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMMVersion.Name = "lblMMVersion"
        Me.lblMMVersion.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.lblMMVersion.Size = New System.Drawing.Size(120, 15)
        Me.lblMMVersion.TabIndex = 0
        Me.lblMMVersion.Text = "MMVARI Version 1.08"
        Me.lblMMVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFrequencyStatus
        '
        Me.lblFrequencyStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFrequencyStatus.AutoSize = True
        Me.lblFrequencyStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFrequencyStatus.Location = New System.Drawing.Point(120, 0)
        Me.lblFrequencyStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFrequencyStatus.Name = "lblFrequencyStatus"
        Me.lblFrequencyStatus.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.lblFrequencyStatus.Size = New System.Drawing.Size(116, 15)
        Me.lblFrequencyStatus.TabIndex = 1
        Me.lblFrequencyStatus.Text = "2250 HZ"
        Me.lblFrequencyStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSNStatus
        '
        Me.lblSNStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSNStatus.AutoSize = True
        Me.lblSNStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSNStatus.Location = New System.Drawing.Point(236, 0)
        Me.lblSNStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSNStatus.Name = "lblSNStatus"
        Me.lblSNStatus.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.lblSNStatus.Size = New System.Drawing.Size(151, 15)
        Me.lblSNStatus.TabIndex = 2
        Me.lblSNStatus.Text = "S/N =99 dB"
        Me.lblSNStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate
        '
        Me.lblDate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDate.AutoSize = True
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDate.Location = New System.Drawing.Point(387, 0)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.lblDate.Size = New System.Drawing.Size(179, 15)
        Me.lblDate.TabIndex = 3
        Me.lblDate.Text = "December 23 2017, 00:33:88 UTC"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFilterStatus
        '
        Me.lblFilterStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilterStatus.AutoSize = True
        Me.lblFilterStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFilterStatus.Location = New System.Drawing.Point(566, 0)
        Me.lblFilterStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFilterStatus.Name = "lblFilterStatus"
        Me.lblFilterStatus.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.lblFilterStatus.Size = New System.Drawing.Size(197, 15)
        Me.lblFilterStatus.TabIndex = 4
        Me.lblFilterStatus.Text = "Filter: Narrow"
        Me.lblFilterStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblShift
        '
        Me.lblShift.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblShift.AutoSize = True
        Me.lblShift.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShift.Location = New System.Drawing.Point(763, 0)
        Me.lblShift.Margin = New System.Windows.Forms.Padding(0)
        Me.lblShift.Name = "lblShift"
        Me.lblShift.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.lblShift.Size = New System.Drawing.Size(116, 15)
        Me.lblShift.TabIndex = 5
        Me.lblShift.Text = "450 HZ"
        Me.lblShift.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tsCopyright
        '
        Me.tsCopyright.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tsCopyright.AutoSize = True
        Me.tsCopyright.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tsCopyright.Location = New System.Drawing.Point(879, 0)
        Me.tsCopyright.Margin = New System.Windows.Forms.Padding(0)
        Me.tsCopyright.Name = "tsCopyright"
        Me.tsCopyright.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tsCopyright.Size = New System.Drawing.Size(275, 15)
        Me.tsCopyright.TabIndex = 7
        Me.tsCopyright.Text = "Copyright © Bravimex Software Solutions 2011 - 2018"
        Me.tsCopyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tsVersion
        '
        Me.tsVersion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tsVersion.AutoSize = True
        Me.tsVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tsVersion.Location = New System.Drawing.Point(1154, 0)
        Me.tsVersion.Margin = New System.Windows.Forms.Padding(0)
        Me.tsVersion.Name = "tsVersion"
        Me.tsVersion.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tsVersion.Size = New System.Drawing.Size(87, 15)
        Me.tsVersion.TabIndex = 8
        Me.tsVersion.Text = "Version 2.3.5.3"
        Me.tsVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutLog
        '
        Me.TableLayoutLog.AutoSize = True
        Me.TableLayoutLog.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutLog.ColumnCount = 2
        Me.TableLayoutMain.SetColumnSpan(Me.TableLayoutLog, 2)
        Me.TableLayoutLog.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutLog.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutLog.Controls.Add(Me.TableLayoutSolar, 1, 0)
        Me.TableLayoutLog.Controls.Add(Me.TableLayoutLoggingTop, 0, 0)
        Me.TableLayoutLog.Controls.Add(Me.TableLayoutLogginBottom, 0, 1)
        Me.TableLayoutLog.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutLog.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutLog.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutLog.Name = "TableLayoutLog"
        Me.TableLayoutLog.RowCount = 2
        Me.TableLayoutLog.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutLog.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutLog.Size = New System.Drawing.Size(1247, 88)
        Me.TableLayoutLog.TabIndex = 9
        '
        'TableLayoutSolar
        '
        Me.TableLayoutSolar.AutoSize = True
        Me.TableLayoutSolar.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutSolar.ColumnCount = 3
        Me.TableLayoutSolar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutSolar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutSolar.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutSolar.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutSolar.Controls.Add(Me.Label4, 1, 2)
        Me.TableLayoutSolar.Controls.Add(Me.label6, 2, 2)
        Me.TableLayoutSolar.Controls.Add(Me.lblFlux, 0, 3)
        Me.TableLayoutSolar.Controls.Add(Me.lblAIndex, 1, 3)
        Me.TableLayoutSolar.Controls.Add(Me.lblKIndex, 2, 3)
        Me.TableLayoutSolar.Controls.Add(Me.lblSolar, 0, 1)
        Me.TableLayoutSolar.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutSolar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutSolar.Location = New System.Drawing.Point(1097, 3)
        Me.TableLayoutSolar.Name = "TableLayoutSolar"
        Me.TableLayoutSolar.RowCount = 4
        Me.TableLayoutLog.SetRowSpan(Me.TableLayoutSolar, 2)
        Me.TableLayoutSolar.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutSolar.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutSolar.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutSolar.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutSolar.Size = New System.Drawing.Size(147, 82)
        Me.TableLayoutSolar.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 41)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Flux"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(52, 41)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "A-Index"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label6
        '
        Me.label6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(101, 41)
        Me.label6.Margin = New System.Windows.Forms.Padding(3)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(43, 13)
        Me.label6.TabIndex = 2
        Me.label6.Text = "K-Index"
        Me.label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFlux
        '
        Me.lblFlux.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFlux.AutoSize = True
        Me.lblFlux.Location = New System.Drawing.Point(3, 63)
        Me.lblFlux.Margin = New System.Windows.Forms.Padding(3)
        Me.lblFlux.Name = "lblFlux"
        Me.lblFlux.Size = New System.Drawing.Size(43, 13)
        Me.lblFlux.TabIndex = 3
        Me.lblFlux.Text = "   "
        Me.lblFlux.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAIndex
        '
        Me.lblAIndex.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAIndex.AutoSize = True
        Me.lblAIndex.Location = New System.Drawing.Point(52, 63)
        Me.lblAIndex.Margin = New System.Windows.Forms.Padding(3)
        Me.lblAIndex.Name = "lblAIndex"
        Me.lblAIndex.Size = New System.Drawing.Size(43, 13)
        Me.lblAIndex.TabIndex = 4
        Me.lblAIndex.Text = "   "
        Me.lblAIndex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKIndex
        '
        Me.lblKIndex.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKIndex.AutoSize = True
        Me.lblKIndex.Location = New System.Drawing.Point(101, 63)
        Me.lblKIndex.Margin = New System.Windows.Forms.Padding(3)
        Me.lblKIndex.Name = "lblKIndex"
        Me.lblKIndex.Size = New System.Drawing.Size(43, 13)
        Me.lblKIndex.TabIndex = 5
        Me.lblKIndex.Text = "   "
        Me.lblKIndex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSolar
        '
        Me.lblSolar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSolar.AutoSize = True
        Me.TableLayoutSolar.SetColumnSpan(Me.lblSolar, 3)
        Me.lblSolar.Location = New System.Drawing.Point(3, 25)
        Me.lblSolar.Name = "lblSolar"
        Me.lblSolar.Size = New System.Drawing.Size(141, 13)
        Me.lblSolar.TabIndex = 6
        Me.lblSolar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.TableLayoutSolar.SetColumnSpan(Me.Label1, 3)
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Current Solar Data"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutLoggingTop
        '
        Me.TableLayoutLoggingTop.AutoSize = True
        Me.TableLayoutLoggingTop.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutLoggingTop.ColumnCount = 9
        Me.TableLayoutLoggingTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutLoggingTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutLoggingTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutLoggingTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutLoggingTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutLoggingTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutLoggingTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutLoggingTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutLoggingTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutLoggingTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutLoggingTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutLoggingTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutLoggingTop.Controls.Add(Me.edGrid, 8, 1)
        Me.TableLayoutLoggingTop.Controls.Add(Me.cboCounty, 7, 1)
        Me.TableLayoutLoggingTop.Controls.Add(Me.cboState, 6, 1)
        Me.TableLayoutLoggingTop.Controls.Add(Me.cboCountry, 5, 1)
        Me.TableLayoutLoggingTop.Controls.Add(Me.cboBand, 4, 1)
        Me.TableLayoutLoggingTop.Controls.Add(Me.edRSTR, 3, 1)
        Me.TableLayoutLoggingTop.Controls.Add(Me.edRSTS, 2, 1)
        Me.TableLayoutLoggingTop.Controls.Add(Me.lblRSTR, 3, 0)
        Me.TableLayoutLoggingTop.Controls.Add(Me.lblGrid, 8, 0)
        Me.TableLayoutLoggingTop.Controls.Add(Me.edName, 1, 1)
        Me.TableLayoutLoggingTop.Controls.Add(Me.lblRSTS, 2, 0)
        Me.TableLayoutLoggingTop.Controls.Add(Me.edCall, 0, 1)
        Me.TableLayoutLoggingTop.Controls.Add(Me.lblName, 1, 0)
        Me.TableLayoutLoggingTop.Controls.Add(Me.lblCall, 0, 0)
        Me.TableLayoutLoggingTop.Controls.Add(Me.lblCounty, 7, 0)
        Me.TableLayoutLoggingTop.Controls.Add(Me.lblState, 6, 0)
        Me.TableLayoutLoggingTop.Controls.Add(Me.lblCountry, 5, 0)
        Me.TableLayoutLoggingTop.Controls.Add(Me.lblBand, 4, 0)
        Me.TableLayoutLoggingTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutLoggingTop.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutLoggingTop.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutLoggingTop.Name = "TableLayoutLoggingTop"
        Me.TableLayoutLoggingTop.RowCount = 2
        Me.TableLayoutLoggingTop.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutLoggingTop.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutLoggingTop.Size = New System.Drawing.Size(1094, 38)
        Me.TableLayoutLoggingTop.TabIndex = 0
        '
        'edGrid
        '
        Me.edGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edGrid.Location = New System.Drawing.Point(997, 16)
        Me.edGrid.Margin = New System.Windows.Forms.Padding(1)
        Me.edGrid.Name = "edGrid"
        Me.edGrid.Size = New System.Drawing.Size(96, 20)
        Me.edGrid.TabIndex = 23
        '
        'cboCounty
        '
        Me.cboCounty.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCounty.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCounty.FormattingEnabled = True
        Me.cboCounty.Location = New System.Drawing.Point(721, 16)
        Me.cboCounty.Margin = New System.Windows.Forms.Padding(1)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(274, 21)
        Me.cboCounty.TabIndex = 22
        '
        'cboState
        '
        Me.cboState.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(659, 16)
        Me.cboState.Margin = New System.Windows.Forms.Padding(1)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(60, 21)
        Me.cboState.Sorted = True
        Me.cboState.TabIndex = 21
        '
        'cboCountry
        '
        Me.cboCountry.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(383, 16)
        Me.cboCountry.Margin = New System.Windows.Forms.Padding(1)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(274, 21)
        Me.cboCountry.TabIndex = 20
        '
        'cboBand
        '
        Me.cboBand.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboBand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBand.FormattingEnabled = True
        Me.cboBand.Location = New System.Drawing.Point(317, 16)
        Me.cboBand.Margin = New System.Windows.Forms.Padding(1)
        Me.cboBand.Name = "cboBand"
        Me.cboBand.Size = New System.Drawing.Size(64, 21)
        Me.cboBand.TabIndex = 19
        '
        'edRSTR
        '
        Me.edRSTR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edRSTR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.edRSTR.Location = New System.Drawing.Point(269, 16)
        Me.edRSTR.Margin = New System.Windows.Forms.Padding(1)
        Me.edRSTR.Name = "edRSTR"
        Me.edRSTR.Size = New System.Drawing.Size(46, 20)
        Me.edRSTR.TabIndex = 18
        '
        'edRSTS
        '
        Me.edRSTS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edRSTS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.edRSTS.Location = New System.Drawing.Point(222, 16)
        Me.edRSTS.Margin = New System.Windows.Forms.Padding(1)
        Me.edRSTS.Name = "edRSTS"
        Me.edRSTS.Size = New System.Drawing.Size(45, 20)
        Me.edRSTS.TabIndex = 6
        '
        'lblRSTR
        '
        Me.lblRSTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRSTR.AutoSize = True
        Me.lblRSTR.Location = New System.Drawing.Point(269, 1)
        Me.lblRSTR.Margin = New System.Windows.Forms.Padding(1)
        Me.lblRSTR.Name = "lblRSTR"
        Me.lblRSTR.Size = New System.Drawing.Size(37, 13)
        Me.lblRSTR.TabIndex = 7
        Me.lblRSTR.Text = "RSTR"
        '
        'lblGrid
        '
        Me.lblGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGrid.AutoSize = True
        Me.lblGrid.Location = New System.Drawing.Point(997, 1)
        Me.lblGrid.Margin = New System.Windows.Forms.Padding(1)
        Me.lblGrid.Name = "lblGrid"
        Me.lblGrid.Size = New System.Drawing.Size(26, 13)
        Me.lblGrid.TabIndex = 10
        Me.lblGrid.Text = "Grid"
        '
        'edName
        '
        Me.edName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edName.Location = New System.Drawing.Point(88, 16)
        Me.edName.Margin = New System.Windows.Forms.Padding(1)
        Me.edName.Name = "edName"
        Me.edName.Size = New System.Drawing.Size(132, 20)
        Me.edName.TabIndex = 4
        '
        'lblRSTS
        '
        Me.lblRSTS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRSTS.AutoSize = True
        Me.lblRSTS.Location = New System.Drawing.Point(222, 1)
        Me.lblRSTS.Margin = New System.Windows.Forms.Padding(1)
        Me.lblRSTS.Name = "lblRSTS"
        Me.lblRSTS.Size = New System.Drawing.Size(36, 13)
        Me.lblRSTS.TabIndex = 5
        Me.lblRSTS.Text = "RSTS"
        '
        'edCall
        '
        Me.edCall.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edCall.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.edCall.Location = New System.Drawing.Point(1, 16)
        Me.edCall.Margin = New System.Windows.Forms.Padding(1)
        Me.edCall.Name = "edCall"
        Me.edCall.Size = New System.Drawing.Size(85, 20)
        Me.edCall.TabIndex = 2
        '
        'lblName
        '
        Me.lblName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(88, 1)
        Me.lblName.Margin = New System.Windows.Forms.Padding(1)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(35, 13)
        Me.lblName.TabIndex = 3
        Me.lblName.Text = "Name"
        '
        'lblCall
        '
        Me.lblCall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCall.AutoSize = True
        Me.lblCall.Location = New System.Drawing.Point(1, 1)
        Me.lblCall.Margin = New System.Windows.Forms.Padding(1)
        Me.lblCall.Name = "lblCall"
        Me.lblCall.Size = New System.Drawing.Size(43, 13)
        Me.lblCall.TabIndex = 1
        Me.lblCall.Text = "Callsign"
        '
        'lblCounty
        '
        Me.lblCounty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCounty.AutoSize = True
        Me.lblCounty.Location = New System.Drawing.Point(721, 1)
        Me.lblCounty.Margin = New System.Windows.Forms.Padding(1)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(40, 13)
        Me.lblCounty.TabIndex = 17
        Me.lblCounty.Text = "County"
        '
        'lblState
        '
        Me.lblState.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(659, 1)
        Me.lblState.Margin = New System.Windows.Forms.Padding(1)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(32, 13)
        Me.lblState.TabIndex = 16
        Me.lblState.Text = "State"
        '
        'lblCountry
        '
        Me.lblCountry.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Location = New System.Drawing.Point(383, 1)
        Me.lblCountry.Margin = New System.Windows.Forms.Padding(1)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(43, 13)
        Me.lblCountry.TabIndex = 15
        Me.lblCountry.Text = "Country"
        '
        'lblBand
        '
        Me.lblBand.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBand.AutoSize = True
        Me.lblBand.Location = New System.Drawing.Point(317, 1)
        Me.lblBand.Margin = New System.Windows.Forms.Padding(1)
        Me.lblBand.Name = "lblBand"
        Me.lblBand.Size = New System.Drawing.Size(32, 13)
        Me.lblBand.TabIndex = 14
        Me.lblBand.Text = "Band"
        '
        'TableLayoutLogginBottom
        '
        Me.TableLayoutLogginBottom.AutoSize = True
        Me.TableLayoutLogginBottom.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutLogginBottom.ColumnCount = 12
        Me.TableLayoutLogginBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutLogginBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutLogginBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutLogginBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutLogginBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutLogginBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutLogginBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutLogginBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutLogginBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutLogginBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutLogginBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutLogginBottom.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutLogginBottom.Controls.Add(Me.btnClear, 9, 1)
        Me.TableLayoutLogginBottom.Controls.Add(Me.edComments, 6, 1)
        Me.TableLayoutLogginBottom.Controls.Add(Me.btnLog, 8, 1)
        Me.TableLayoutLogginBottom.Controls.Add(Me.edDMC, 5, 1)
        Me.TableLayoutLogginBottom.Controls.Add(Me.ed30MDG, 4, 1)
        Me.TableLayoutLogginBottom.Controls.Add(Me.ed070, 3, 1)
        Me.TableLayoutLogginBottom.Controls.Add(Me.edEPC, 2, 1)
        Me.TableLayoutLogginBottom.Controls.Add(Me.edVP, 1, 1)
        Me.TableLayoutLogginBottom.Controls.Add(Me.edTenTen, 0, 1)
        Me.TableLayoutLogginBottom.Controls.Add(Me.lblTenTen, 0, 0)
        Me.TableLayoutLogginBottom.Controls.Add(Me.lblVP, 1, 0)
        Me.TableLayoutLogginBottom.Controls.Add(Me.lblEPC, 2, 0)
        Me.TableLayoutLogginBottom.Controls.Add(Me.lbl070, 3, 0)
        Me.TableLayoutLogginBottom.Controls.Add(Me.lbl30MDG, 4, 0)
        Me.TableLayoutLogginBottom.Controls.Add(Me.lblGeo, 7, 0)
        Me.TableLayoutLogginBottom.Controls.Add(Me.lblDMC, 5, 0)
        Me.TableLayoutLogginBottom.Controls.Add(Me.lblComments, 6, 0)
        Me.TableLayoutLogginBottom.Controls.Add(Me.mm, 11, 1)
        Me.TableLayoutLogginBottom.Controls.Add(Me.lblReporterStatus, 7, 1)
        Me.TableLayoutLogginBottom.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutLogginBottom.Location = New System.Drawing.Point(3, 41)
        Me.TableLayoutLogginBottom.Name = "TableLayoutLogginBottom"
        Me.TableLayoutLogginBottom.RowCount = 2
        Me.TableLayoutLogginBottom.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutLogginBottom.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutLogginBottom.Size = New System.Drawing.Size(1088, 44)
        Me.TableLayoutLogginBottom.TabIndex = 1
        '
        'btnClear
        '
        Me.btnClear.AutoSize = True
        Me.btnClear.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClear.Location = New System.Drawing.Point(1023, 16)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(1)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(41, 27)
        Me.btnClear.TabIndex = 18
        Me.btnClear.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.btnClear, "Clear all entry boxes")
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'edComments
        '
        Me.edComments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edComments.Location = New System.Drawing.Point(571, 16)
        Me.edComments.Margin = New System.Windows.Forms.Padding(1)
        Me.edComments.Name = "edComments"
        Me.edComments.Size = New System.Drawing.Size(378, 20)
        Me.edComments.TabIndex = 44
        '
        'btnLog
        '
        Me.btnLog.AutoSize = True
        Me.btnLog.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnLog.Location = New System.Drawing.Point(986, 16)
        Me.btnLog.Margin = New System.Windows.Forms.Padding(1)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(35, 27)
        Me.btnLog.TabIndex = 17
        Me.btnLog.Text = "Log"
        Me.ToolTip1.SetToolTip(Me.btnLog, "Log this contact")
        Me.btnLog.UseVisualStyleBackColor = True
        '
        'edDMC
        '
        Me.edDMC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edDMC.Location = New System.Drawing.Point(476, 16)
        Me.edDMC.Margin = New System.Windows.Forms.Padding(1)
        Me.edDMC.Name = "edDMC"
        Me.edDMC.Size = New System.Drawing.Size(93, 20)
        Me.edDMC.TabIndex = 43
        '
        'ed30MDG
        '
        Me.ed30MDG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ed30MDG.Location = New System.Drawing.Point(381, 16)
        Me.ed30MDG.Margin = New System.Windows.Forms.Padding(1)
        Me.ed30MDG.Name = "ed30MDG"
        Me.ed30MDG.Size = New System.Drawing.Size(93, 20)
        Me.ed30MDG.TabIndex = 42
        '
        'ed070
        '
        Me.ed070.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ed070.Location = New System.Drawing.Point(286, 16)
        Me.ed070.Margin = New System.Windows.Forms.Padding(1)
        Me.ed070.Name = "ed070"
        Me.ed070.Size = New System.Drawing.Size(93, 20)
        Me.ed070.TabIndex = 41
        '
        'edEPC
        '
        Me.edEPC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edEPC.Location = New System.Drawing.Point(191, 16)
        Me.edEPC.Margin = New System.Windows.Forms.Padding(1)
        Me.edEPC.Name = "edEPC"
        Me.edEPC.Size = New System.Drawing.Size(93, 20)
        Me.edEPC.TabIndex = 40
        '
        'edVP
        '
        Me.edVP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edVP.Location = New System.Drawing.Point(96, 16)
        Me.edVP.Margin = New System.Windows.Forms.Padding(1)
        Me.edVP.Name = "edVP"
        Me.edVP.Size = New System.Drawing.Size(93, 20)
        Me.edVP.TabIndex = 39
        '
        'edTenTen
        '
        Me.edTenTen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edTenTen.Location = New System.Drawing.Point(1, 16)
        Me.edTenTen.Margin = New System.Windows.Forms.Padding(1)
        Me.edTenTen.Name = "edTenTen"
        Me.edTenTen.Size = New System.Drawing.Size(93, 20)
        Me.edTenTen.TabIndex = 38
        '
        'lblTenTen
        '
        Me.lblTenTen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTenTen.AutoSize = True
        Me.lblTenTen.Location = New System.Drawing.Point(1, 1)
        Me.lblTenTen.Margin = New System.Windows.Forms.Padding(1)
        Me.lblTenTen.Name = "lblTenTen"
        Me.lblTenTen.Size = New System.Drawing.Size(45, 13)
        Me.lblTenTen.TabIndex = 19
        Me.lblTenTen.Text = "TenTen"
        '
        'lblVP
        '
        Me.lblVP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVP.AutoSize = True
        Me.lblVP.Location = New System.Drawing.Point(96, 1)
        Me.lblVP.Margin = New System.Windows.Forms.Padding(1)
        Me.lblVP.Name = "lblVP"
        Me.lblVP.Size = New System.Drawing.Size(21, 13)
        Me.lblVP.TabIndex = 25
        Me.lblVP.Text = "VP"
        '
        'lblEPC
        '
        Me.lblEPC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblEPC.AutoSize = True
        Me.lblEPC.Location = New System.Drawing.Point(191, 1)
        Me.lblEPC.Margin = New System.Windows.Forms.Padding(1)
        Me.lblEPC.Name = "lblEPC"
        Me.lblEPC.Size = New System.Drawing.Size(28, 13)
        Me.lblEPC.TabIndex = 27
        Me.lblEPC.Text = "EPC"
        '
        'lbl070
        '
        Me.lbl070.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl070.AutoSize = True
        Me.lbl070.Location = New System.Drawing.Point(286, 1)
        Me.lbl070.Margin = New System.Windows.Forms.Padding(1)
        Me.lbl070.Name = "lbl070"
        Me.lbl070.Size = New System.Drawing.Size(25, 13)
        Me.lbl070.TabIndex = 29
        Me.lbl070.Text = "070"
        '
        'lbl30MDG
        '
        Me.lbl30MDG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl30MDG.AutoSize = True
        Me.lbl30MDG.Location = New System.Drawing.Point(381, 1)
        Me.lbl30MDG.Margin = New System.Windows.Forms.Padding(1)
        Me.lbl30MDG.Name = "lbl30MDG"
        Me.lbl30MDG.Size = New System.Drawing.Size(44, 13)
        Me.lbl30MDG.TabIndex = 31
        Me.lbl30MDG.Text = "30MDG"
        '
        'lblGeo
        '
        Me.lblGeo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGeo.AutoSize = True
        Me.TableLayoutLogginBottom.SetColumnSpan(Me.lblGeo, 5)
        Me.lblGeo.Location = New System.Drawing.Point(953, 1)
        Me.lblGeo.Name = "lblGeo"
        Me.lblGeo.Size = New System.Drawing.Size(132, 13)
        Me.lblGeo.TabIndex = 38
        Me.lblGeo.Text = "   "
        Me.lblGeo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDMC
        '
        Me.lblDMC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDMC.AutoSize = True
        Me.lblDMC.Location = New System.Drawing.Point(476, 1)
        Me.lblDMC.Margin = New System.Windows.Forms.Padding(1)
        Me.lblDMC.Name = "lblDMC"
        Me.lblDMC.Size = New System.Drawing.Size(31, 13)
        Me.lblDMC.TabIndex = 33
        Me.lblDMC.Text = "DMC"
        '
        'lblComments
        '
        Me.lblComments.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblComments.AutoSize = True
        Me.lblComments.Location = New System.Drawing.Point(571, 1)
        Me.lblComments.Margin = New System.Windows.Forms.Padding(1)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(56, 13)
        Me.lblComments.TabIndex = 37
        Me.lblComments.Text = "Comments"
        '
        'mm
        '
        Me.mm.Enabled = True
        Me.mm.Location = New System.Drawing.Point(1068, 18)
        Me.mm.Name = "mm"
        Me.mm.OcxState = CType(resources.GetObject("mm.OcxState"), System.Windows.Forms.AxHost.State)
        Me.mm.Size = New System.Drawing.Size(17, 17)
        Me.mm.TabIndex = 45
        Me.mm.Visible = False
        '
        'lblReporterStatus
        '
        Me.lblReporterStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblReporterStatus.Enabled = False
        Me.lblReporterStatus.Image = My.Resources.Resources.access
        Me.lblReporterStatus.Location = New System.Drawing.Point(950, 15)
        Me.lblReporterStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.lblReporterStatus.Name = "lblReporterStatus"
        Me.lblReporterStatus.Size = New System.Drawing.Size(35, 29)
        Me.lblReporterStatus.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.lblReporterStatus, "PSK Reporter Status")
        '
        'TableLayoutMisc
        '
        Me.TableLayoutMisc.AutoSize = True
        Me.TableLayoutMisc.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutMisc.ColumnCount = 8
        Me.TableLayoutMain.SetColumnSpan(Me.TableLayoutMisc, 2)
        Me.TableLayoutMisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutMisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutMisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutMisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutMisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutMisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutMisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutMisc.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutMisc.Controls.Add(Me.rbFloat, 3, 0)
        Me.TableLayoutMisc.Controls.Add(Me.rbMain, 2, 0)
        Me.TableLayoutMisc.Controls.Add(Me.pnlRadio, 5, 0)
        Me.TableLayoutMisc.Controls.Add(Me.mmafc, 2, 1)
        Me.TableLayoutMisc.Controls.Add(Me.Label8, 0, 0)
        Me.TableLayoutMisc.Controls.Add(Me.Label9, 0, 1)
        Me.TableLayoutMisc.Controls.Add(Me.cboMacroBanks, 1, 0)
        Me.TableLayoutMisc.Controls.Add(Me.cboMacroBanksSub, 1, 1)
        Me.TableLayoutMisc.Controls.Add(Me.TableLayoutGains, 0, 2)
        Me.TableLayoutMisc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutMisc.Location = New System.Drawing.Point(3, 361)
        Me.TableLayoutMisc.Name = "TableLayoutMisc"
        Me.TableLayoutMisc.RowCount = 3
        Me.TableLayoutMisc.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutMisc.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutMisc.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutMisc.Size = New System.Drawing.Size(1241, 99)
        Me.TableLayoutMisc.TabIndex = 10
        '
        'rbFloat
        '
        Me.rbFloat.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbFloat.AutoSize = True
        Me.rbFloat.Location = New System.Drawing.Point(353, 5)
        Me.rbFloat.Margin = New System.Windows.Forms.Padding(1)
        Me.rbFloat.Name = "rbFloat"
        Me.rbFloat.Size = New System.Drawing.Size(48, 17)
        Me.rbFloat.TabIndex = 43
        Me.rbFloat.Text = "Float"
        Me.ToolTip1.SetToolTip(Me.rbFloat, "Log Origin")
        Me.rbFloat.UseVisualStyleBackColor = True
        '
        'rbMain
        '
        Me.rbMain.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbMain.AutoSize = True
        Me.rbMain.Checked = True
        Me.rbMain.Location = New System.Drawing.Point(303, 5)
        Me.rbMain.Margin = New System.Windows.Forms.Padding(1)
        Me.rbMain.Name = "rbMain"
        Me.rbMain.Size = New System.Drawing.Size(48, 17)
        Me.rbMain.TabIndex = 42
        Me.rbMain.TabStop = True
        Me.rbMain.Text = "Main"
        Me.ToolTip1.SetToolTip(Me.rbMain, "Log Origin")
        Me.rbMain.UseVisualStyleBackColor = True
        '
        'pnlRadio
        '
        Me.pnlRadio.AutoSize = True
        Me.pnlRadio.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutMisc.SetColumnSpan(Me.pnlRadio, 3)
        Me.pnlRadio.Controls.Add(Me.TableLayoutRadio)
        Me.pnlRadio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRadio.Location = New System.Drawing.Point(760, 0)
        Me.pnlRadio.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlRadio.Name = "pnlRadio"
        Me.TableLayoutMisc.SetRowSpan(Me.pnlRadio, 2)
        Me.pnlRadio.Size = New System.Drawing.Size(481, 62)
        Me.pnlRadio.TabIndex = 44
        Me.pnlRadio.Visible = False
        '
        'TableLayoutRadio
        '
        Me.TableLayoutRadio.AutoSize = True
        Me.TableLayoutRadio.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutRadio.ColumnCount = 12
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutRadio.Controls.Add(Me.lblRigName, 1, 1)
        Me.TableLayoutRadio.Controls.Add(Me.lblContestFreq, 1, 0)
        Me.TableLayoutRadio.Controls.Add(Me.lblContestMode, 2, 1)
        Me.TableLayoutRadio.Controls.Add(Me.Button1, 3, 0)
        Me.TableLayoutRadio.Controls.Add(Me.Button2, 4, 0)
        Me.TableLayoutRadio.Controls.Add(Me.Button3, 6, 0)
        Me.TableLayoutRadio.Controls.Add(Me.Button4, 7, 0)
        Me.TableLayoutRadio.Controls.Add(Me.Button5, 8, 0)
        Me.TableLayoutRadio.Controls.Add(Me.Button6, 9, 0)
        Me.TableLayoutRadio.Controls.Add(Me.Button7, 3, 1)
        Me.TableLayoutRadio.Controls.Add(Me.Button8, 4, 1)
        Me.TableLayoutRadio.Controls.Add(Me.Button9, 5, 1)
        Me.TableLayoutRadio.Controls.Add(Me.Button10, 6, 1)
        Me.TableLayoutRadio.Controls.Add(Me.Button11, 7, 1)
        Me.TableLayoutRadio.Controls.Add(Me.Button12, 9, 1)
        Me.TableLayoutRadio.Controls.Add(Me.Button13, 5, 0)
        Me.TableLayoutRadio.Controls.Add(Me.Button14, 8, 1)
        Me.TableLayoutRadio.Controls.Add(Me.rbRig1, 0, 0)
        Me.TableLayoutRadio.Controls.Add(Me.rbRig2, 0, 1)
        Me.TableLayoutRadio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutRadio.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutRadio.Name = "TableLayoutRadio"
        Me.TableLayoutRadio.RowCount = 2
        Me.TableLayoutRadio.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutRadio.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutRadio.Size = New System.Drawing.Size(481, 62)
        Me.TableLayoutRadio.TabIndex = 0
        '
        'lblRigName
        '
        Me.lblRigName.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblRigName.AutoSize = True
        Me.lblRigName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRigName.Location = New System.Drawing.Point(71, 33)
        Me.lblRigName.Name = "lblRigName"
        Me.lblRigName.Size = New System.Drawing.Size(26, 26)
        Me.lblRigName.TabIndex = 41
        Me.lblRigName.Text = "  Rig"
        Me.lblRigName.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblContestFreq
        '
        Me.lblContestFreq.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblContestFreq.AutoSize = True
        Me.TableLayoutRadio.SetColumnSpan(Me.lblContestFreq, 2)
        Me.lblContestFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContestFreq.Location = New System.Drawing.Point(64, 9)
        Me.lblContestFreq.Name = "lblContestFreq"
        Me.lblContestFreq.Size = New System.Drawing.Size(72, 13)
        Me.lblContestFreq.TabIndex = 7
        Me.lblContestFreq.Text = "   14.2"
        Me.lblContestFreq.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblContestMode
        '
        Me.lblContestMode.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblContestMode.AutoSize = True
        Me.lblContestMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContestMode.Location = New System.Drawing.Point(103, 40)
        Me.lblContestMode.Name = "lblContestMode"
        Me.lblContestMode.Size = New System.Drawing.Size(33, 13)
        Me.lblContestMode.TabIndex = 6
        Me.lblContestMode.Text = "SSB"
        Me.lblContestMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.AutoSize = True
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(139, 4)
        Me.Button1.Margin = New System.Windows.Forms.Padding(0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(53, 23)
        Me.Button1.TabIndex = 42
        Me.Button1.Tag = "0"
        Me.Button1.Text = "160M"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.AutoSize = True
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(192, 4)
        Me.Button2.Margin = New System.Windows.Forms.Padding(0)
    End Sub
End Class
