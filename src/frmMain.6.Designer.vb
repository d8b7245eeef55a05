Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.hsData_RX_Gain.Maximum = 264
        Me.hsData_RX_Gain.Name = "hsData_RX_Gain"
        Me.hsData_RX_Gain.Size = New System.Drawing.Size(174, 15)
        Me.hsData_RX_Gain.TabIndex = 43
        '
        'lblData_RX_Gain
        '
        Me.lblData_RX_Gain.AutoSize = True
        Me.lblData_RX_Gain.Location = New System.Drawing.Point(3, 13)
        Me.lblData_RX_Gain.Name = "lblData_RX_Gain"
        Me.lblData_RX_Gain.Size = New System.Drawing.Size(82, 15)
        Me.lblData_RX_Gain.TabIndex = 42
        Me.lblData_RX_Gain.Text = "Data RX Gain"
        '
        'rtbData_RX_Gain
        '
        Me.rtbData_RX_Gain.Location = New System.Drawing.Point(314, 10)
        Me.rtbData_RX_Gain.MaxLength = 3
        Me.rtbData_RX_Gain.Name = "rtbData_RX_Gain"
        Me.rtbData_RX_Gain.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbData_RX_Gain.Size = New System.Drawing.Size(45, 21)
        Me.rtbData_RX_Gain.TabIndex = 44
        Me.rtbData_RX_Gain.Tag = "D|0|255|"
        Me.rtbData_RX_Gain.Text = ""
        '
        'gbRXOffset
        '
        Me.gbRXOffset.Controls.Add(Me.hsData_RX_Offset)
        Me.gbRXOffset.Controls.Add(Me.lblData_RX_Offset)
        Me.gbRXOffset.Controls.Add(Me.rtbData_RX_Offset)
        Me.gbRXOffset.Location = New System.Drawing.Point(376, 30)
        Me.gbRXOffset.Name = "gbRXOffset"
        Me.gbRXOffset.Size = New System.Drawing.Size(363, 35)
        Me.gbRXOffset.TabIndex = 67
        Me.gbRXOffset.TabStop = False
        '
        'hsData_RX_Offset
        '
        Me.hsData_RX_Offset.Location = New System.Drawing.Point(137, 14)
        Me.hsData_RX_Offset.Maximum = 264
        Me.hsData_RX_Offset.Name = "hsData_RX_Offset"
        Me.hsData_RX_Offset.Size = New System.Drawing.Size(174, 15)
        Me.hsData_RX_Offset.TabIndex = 43
        '
        'lblData_RX_Offset
        '
        Me.lblData_RX_Offset.AutoSize = True
        Me.lblData_RX_Offset.Location = New System.Drawing.Point(3, 13)
        Me.lblData_RX_Offset.Name = "lblData_RX_Offset"
        Me.lblData_RX_Offset.Size = New System.Drawing.Size(87, 15)
        Me.lblData_RX_Offset.TabIndex = 42
        Me.lblData_RX_Offset.Text = "Data RX Offset"
        '
        'rtbData_RX_Offset
        '
        Me.rtbData_RX_Offset.Location = New System.Drawing.Point(314, 10)
        Me.rtbData_RX_Offset.MaxLength = 3
        Me.rtbData_RX_Offset.Name = "rtbData_RX_Offset"
        Me.rtbData_RX_Offset.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbData_RX_Offset.Size = New System.Drawing.Size(45, 21)
        Me.rtbData_RX_Offset.TabIndex = 44
        Me.rtbData_RX_Offset.Tag = "D|0|255|"
        Me.rtbData_RX_Offset.Text = ""
        '
        'gbAAUBE
        '
        Me.gbAAUBE.Controls.Add(Me.gbABALH)
        Me.gbAAUBE.Controls.Add(Me.gbADEVH)
        Me.gbAAUBE.Location = New System.Drawing.Point(6, 89)
        Me.gbAAUBE.Name = "gbAAUBE"
        Me.gbAAUBE.Size = New System.Drawing.Size(736, 50)
        Me.gbAAUBE.TabIndex = 68
        Me.gbAAUBE.TabStop = False
        Me.gbAAUBE.Text = "Auto Alignment - Upper Band Edge"
        '
        'gbABALH
        '
        Me.gbABALH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbABALH.Controls.Add(Me.hsABALH)
        Me.gbABALH.Controls.Add(Me.lblABALH)
        Me.gbABALH.Controls.Add(Me.rtbABALH)
        Me.gbABALH.Location = New System.Drawing.Point(376, 15)
        Me.gbABALH.Name = "gbABALH"
        Me.gbABALH.Size = New System.Drawing.Size(357, 35)
        Me.gbABALH.TabIndex = 56
        Me.gbABALH.TabStop = False
        '
        'hsABALH
        '
        Me.hsABALH.Location = New System.Drawing.Point(131, 14)
        Me.hsABALH.Maximum = 264
        Me.hsABALH.Name = "hsABALH"
        Me.hsABALH.Size = New System.Drawing.Size(174, 15)
        Me.hsABALH.TabIndex = 46
        '
        'lblABALH
        '
        Me.lblABALH.AutoSize = True
        Me.lblABALH.Location = New System.Drawing.Point(3, 13)
        Me.lblABALH.Name = "lblABALH"
        Me.lblABALH.Size = New System.Drawing.Size(52, 15)
        Me.lblABALH.TabIndex = 45
        Me.lblABALH.Text = "Balance"
        '
        'rtbABALH
        '
        Me.rtbABALH.Location = New System.Drawing.Point(308, 10)
        Me.rtbABALH.MaxLength = 3
        Me.rtbABALH.Name = "rtbABALH"
        Me.rtbABALH.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbABALH.Size = New System.Drawing.Size(45, 21)
        Me.rtbABALH.TabIndex = 47
        Me.rtbABALH.Tag = "D|0|255|"
        Me.rtbABALH.Text = ""
        '
        'gbADEVH
        '
        Me.gbADEVH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbADEVH.Controls.Add(Me.hsADEVH)
        Me.gbADEVH.Controls.Add(Me.lblADEVH)
        Me.gbADEVH.Controls.Add(Me.rtbADEVH)
        Me.gbADEVH.Location = New System.Drawing.Point(1, 15)
        Me.gbADEVH.Name = "gbADEVH"
        Me.gbADEVH.Size = New System.Drawing.Size(362, 35)
        Me.gbADEVH.TabIndex = 58
        Me.gbADEVH.TabStop = False
        '
        'hsADEVH
        '
        Me.hsADEVH.Location = New System.Drawing.Point(136, 14)
        Me.hsADEVH.Maximum = 264
        Me.hsADEVH.Name = "hsADEVH"
        Me.hsADEVH.Size = New System.Drawing.Size(174, 15)
        Me.hsADEVH.TabIndex = 46
        '
        'lblADEVH
        '
        Me.lblADEVH.AutoSize = True
        Me.lblADEVH.Location = New System.Drawing.Point(3, 13)
        Me.lblADEVH.Name = "lblADEVH"
        Me.lblADEVH.Size = New System.Drawing.Size(58, 15)
        Me.lblADEVH.TabIndex = 45
        Me.lblADEVH.Text = "Deviation"
        '
        'rtbADEVH
        '
        Me.rtbADEVH.Location = New System.Drawing.Point(313, 10)
        Me.rtbADEVH.MaxLength = 3
        Me.rtbADEVH.Name = "rtbADEVH"
        Me.rtbADEVH.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbADEVH.Size = New System.Drawing.Size(45, 21)
        Me.rtbADEVH.TabIndex = 47
        Me.rtbADEVH.Tag = "D|0|255|"
        Me.rtbADEVH.Text = ""
        '
        'gbAALBE
        '
        Me.gbAALBE.Controls.Add(Me.gbADEVL)
        Me.gbAALBE.Controls.Add(Me.gbABALL)
        Me.gbAALBE.Location = New System.Drawing.Point(7, 140)
        Me.gbAALBE.Name = "gbAALBE"
        Me.gbAALBE.Size = New System.Drawing.Size(735, 58)
        Me.gbAALBE.TabIndex = 69
        Me.gbAALBE.TabStop = False
        Me.gbAALBE.Text = "Auto Alignment - Lower Band Edge"
        '
        'gbADEVL
        '
        Me.gbADEVL.Controls.Add(Me.hsADEVL)
        Me.gbADEVL.Controls.Add(Me.lblADEVL)
        Me.gbADEVL.Controls.Add(Me.rtbADEVL)
        Me.gbADEVL.Location = New System.Drawing.Point(1, 15)
        Me.gbADEVL.Name = "gbADEVL"
        Me.gbADEVL.Size = New System.Drawing.Size(361, 35)
        Me.gbADEVL.TabIndex = 58
        Me.gbADEVL.TabStop = False
        '
        'hsADEVL
        '
        Me.hsADEVL.Location = New System.Drawing.Point(135, 14)
        Me.hsADEVL.Maximum = 264
        Me.hsADEVL.Name = "hsADEVL"
        Me.hsADEVL.Size = New System.Drawing.Size(174, 15)
        Me.hsADEVL.TabIndex = 46
        '
        'lblADEVL
        '
        Me.lblADEVL.AutoSize = True
        Me.lblADEVL.Location = New System.Drawing.Point(3, 13)
        Me.lblADEVL.Name = "lblADEVL"
        Me.lblADEVL.Size = New System.Drawing.Size(58, 15)
        Me.lblADEVL.TabIndex = 45
        Me.lblADEVL.Text = "Deviation"
        '
        'rtbADEVL
        '
        Me.rtbADEVL.Location = New System.Drawing.Point(312, 10)
        Me.rtbADEVL.MaxLength = 3
        Me.rtbADEVL.Name = "rtbADEVL"
        Me.rtbADEVL.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbADEVL.Size = New System.Drawing.Size(45, 21)
        Me.rtbADEVL.TabIndex = 47
        Me.rtbADEVL.Tag = "D|0|255|"
        Me.rtbADEVL.Text = ""
        '
        'gbABALL
        '
        Me.gbABALL.Controls.Add(Me.hsABALL)
        Me.gbABALL.Controls.Add(Me.lblABALL)
        Me.gbABALL.Controls.Add(Me.rtbABALL)
        Me.gbABALL.Location = New System.Drawing.Point(376, 15)
        Me.gbABALL.Name = "gbABALL"
        Me.gbABALL.Size = New System.Drawing.Size(354, 35)
        Me.gbABALL.TabIndex = 56
        Me.gbABALL.TabStop = False
        '
        'hsABALL
        '
        Me.hsABALL.Location = New System.Drawing.Point(130, 14)
        Me.hsABALL.Maximum = 264
        Me.hsABALL.Name = "hsABALL"
        Me.hsABALL.Size = New System.Drawing.Size(174, 15)
        Me.hsABALL.TabIndex = 46
        '
        'lblABALL
        '
        Me.lblABALL.AutoSize = True
        Me.lblABALL.Location = New System.Drawing.Point(3, 13)
        Me.lblABALL.Name = "lblABALL"
        Me.lblABALL.Size = New System.Drawing.Size(52, 15)
        Me.lblABALL.TabIndex = 45
        Me.lblABALL.Text = "Balance"
        '
        'rtbABALL
        '
        Me.rtbABALL.Location = New System.Drawing.Point(307, 10)
        Me.rtbABALL.MaxLength = 3
        Me.rtbABALL.Name = "rtbABALL"
        Me.rtbABALL.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbABALL.Size = New System.Drawing.Size(45, 21)
        Me.rtbABALL.TabIndex = 47
        Me.rtbABALL.Tag = "D|0|255|"
        Me.rtbABALL.Text = ""
        '
        'cmbSelectChan
        '
        Me.cmbSelectChan.FormattingEnabled = True
        Me.cmbSelectChan.Items.AddRange(New Object() {"Channel 1", "Channel 2", "Channel 3", "Channel 4", "Channel 5", "Channel 6", "Channel 7", "Channel 8", "Channel Controlled by Hardware", "Lower Edge", "Upper Edge"})
        Me.cmbSelectChan.Location = New System.Drawing.Point(6, 67)
        Me.cmbSelectChan.Name = "cmbSelectChan"
        Me.cmbSelectChan.Size = New System.Drawing.Size(370, 23)
        Me.cmbSelectChan.TabIndex = 77
        '
        'tpPwrTbl
        '
        Me.tpPwrTbl.Controls.Add(Me.lblalignTemp)
        Me.tpPwrTbl.Controls.Add(Me.txtPwrTblInst)
        Me.tpPwrTbl.Controls.Add(Me.GroupBox1)
        Me.tpPwrTbl.Controls.Add(Me.dgvPwrPot)
        Me.tpPwrTbl.Controls.Add(Me.Label29)
        Me.tpPwrTbl.Controls.Add(Me.Label27)
        Me.tpPwrTbl.Controls.Add(Me.cmbPwrTblPwrLvl)
        Me.tpPwrTbl.Controls.Add(Me.cmbPwrTblFreq)
        Me.tpPwrTbl.Location = New System.Drawing.Point(4, 24)
        Me.tpPwrTbl.Name = "tpPwrTbl"
        Me.tpPwrTbl.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPwrTbl.Size = New System.Drawing.Size(742, 391)
        Me.tpPwrTbl.TabIndex = 1
        Me.tpPwrTbl.Text = "Power Table"
        Me.tpPwrTbl.UseVisualStyleBackColor = True
        '
        'lblalignTemp
        '
        Me.lblalignTemp.AutoSize = True
        Me.lblalignTemp.Location = New System.Drawing.Point(453, 98)
        Me.lblalignTemp.Name = "lblalignTemp"
        Me.lblalignTemp.Size = New System.Drawing.Size(52, 15)
        Me.lblalignTemp.TabIndex = 95
        Me.lblalignTemp.Text = "Label38"
        Me.lblalignTemp.Visible = False
        '
        'txtPwrTblInst
        '
        Me.txtPwrTblInst.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtPwrTblInst.Location = New System.Drawing.Point(18, 95)
        Me.txtPwrTblInst.Multiline = True
        Me.txtPwrTblInst.Name = "txtPwrTblInst"
        Me.txtPwrTblInst.ReadOnly = True
        Me.txtPwrTblInst.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPwrTblInst.Size = New System.Drawing.Size(342, 145)
        Me.txtPwrTblInst.TabIndex = 94
        Me.txtPwrTblInst.Text = resources.GetString("txtPwrTblInst.Text")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rtbPwrTblPot)
        Me.GroupBox1.Controls.Add(Me.hsPwrTblPot)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(342, 38)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pot Value"
        '
        'rtbPwrTblPot
        '
        Me.rtbPwrTblPot.Location = New System.Drawing.Point(298, 12)
        Me.rtbPwrTblPot.MaxLength = 3
        Me.rtbPwrTblPot.Multiline = False
        Me.rtbPwrTblPot.Name = "rtbPwrTblPot"
        Me.rtbPwrTblPot.ReadOnly = True
        Me.rtbPwrTblPot.Size = New System.Drawing.Size(38, 21)
        Me.rtbPwrTblPot.TabIndex = 85
        Me.rtbPwrTblPot.Tag = "D|0|255|"
        Me.rtbPwrTblPot.Text = ""
        '
        'hsPwrTblPot
        '
        Me.hsPwrTblPot.Location = New System.Drawing.Point(9, 15)
        Me.hsPwrTblPot.Maximum = 264
        Me.hsPwrTblPot.Name = "hsPwrTblPot"
        Me.hsPwrTblPot.Size = New System.Drawing.Size(277, 18)
        Me.hsPwrTblPot.TabIndex = 84
        '
        'dgvPwrPot
        '
        Me.dgvPwrPot.AllowUserToAddRows = False
        Me.dgvPwrPot.AllowUserToDeleteRows = False
        Me.dgvPwrPot.AllowUserToResizeColumns = False
        Me.dgvPwrPot.AllowUserToResizeRows = False
        Me.dgvPwrPot.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvPwrPot.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPwrPot.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvPwrPot.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPwrPot.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvPwrPot.Enabled = False
        Me.dgvPwrPot.Location = New System.Drawing.Point(18, 246)
        Me.dgvPwrPot.MultiSelect = False
        Me.dgvPwrPot.Name = "dgvPwrPot"
        Me.dgvPwrPot.ReadOnly = True
        Me.dgvPwrPot.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgvPwrPot.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvPwrPot.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPwrPot.Size = New System.Drawing.Size(566, 135)
        Me.dgvPwrPot.TabIndex = 93
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(230, 3)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(74, 15)
        Me.Label29.TabIndex = 88
        Me.Label29.Text = "Power Level"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(49, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(64, 15)
        Me.Label27.TabIndex = 87
        Me.Label27.Text = "Frequency"
        '
        'cmbPwrTblPwrLvl
        '
        Me.cmbPwrTblPwrLvl.FormattingEnabled = True
        Me.cmbPwrTblPwrLvl.Location = New System.Drawing.Point(208, 23)
        Me.cmbPwrTblPwrLvl.MaxLength = 4
        Me.cmbPwrTblPwrLvl.Name = "cmbPwrTblPwrLvl"
        Me.cmbPwrTblPwrLvl.Size = New System.Drawing.Size(152, 23)
        Me.cmbPwrTblPwrLvl.TabIndex = 83
        '
        'cmbPwrTblFreq
        '
        Me.cmbPwrTblFreq.FormattingEnabled = True
        Me.cmbPwrTblFreq.Location = New System.Drawing.Point(19, 23)
        Me.cmbPwrTblFreq.MaxLength = 9
        Me.cmbPwrTblFreq.Name = "cmbPwrTblFreq"
        Me.cmbPwrTblFreq.Size = New System.Drawing.Size(152, 23)
        Me.cmbPwrTblFreq.Sorted = True
        Me.cmbPwrTblFreq.TabIndex = 82
        '
        'tpRSSI
        '
        Me.tpRSSI.Controls.Add(Me.rtbRX_AlignFreq)
        Me.tpRSSI.Controls.Add(Me.lblRX_AlignFreq)
        Me.tpRSSI.Controls.Add(Me.rtbCDCalibInst)
        Me.tpRSSI.Controls.Add(Me.lblCD_CAL_HI)
        Me.tpRSSI.Controls.Add(Me.lblCD_CAL_LOW)
        Me.tpRSSI.Controls.Add(Me.rtbCD_CAL_LOW)
        Me.tpRSSI.Controls.Add(Me.rtbCD_CAL_HI)
        Me.tpRSSI.Location = New System.Drawing.Point(4, 24)
        Me.tpRSSI.Name = "tpRSSI"
        Me.tpRSSI.Size = New System.Drawing.Size(742, 391)
        Me.tpRSSI.TabIndex = 2
        Me.tpRSSI.Text = "Carrier Detect Calibration"
        Me.tpRSSI.UseVisualStyleBackColor = True
        '
        'rtbRX_AlignFreq
        '
        Me.rtbRX_AlignFreq.BackColor = System.Drawing.SystemColors.Window
        Me.rtbRX_AlignFreq.Location = New System.Drawing.Point(125, 10)
        Me.rtbRX_AlignFreq.Multiline = False
        Me.rtbRX_AlignFreq.Name = "rtbRX_AlignFreq"
        Me.rtbRX_AlignFreq.ReadOnly = True
        Me.rtbRX_AlignFreq.Size = New System.Drawing.Size(159, 22)
        Me.rtbRX_AlignFreq.TabIndex = 100
        Me.rtbRX_AlignFreq.Tag = ""
        Me.rtbRX_AlignFreq.Text = ""
        '
        'lblRX_AlignFreq
        '
        Me.lblRX_AlignFreq.AutoSize = True
        Me.lblRX_AlignFreq.Location = New System.Drawing.Point(5, 13)
        Me.lblRX_AlignFreq.Name = "lblRX_AlignFreq"
        Me.lblRX_AlignFreq.Size = New System.Drawing.Size(114, 15)
        Me.lblRX_AlignFreq.TabIndex = 99
        Me.lblRX_AlignFreq.Text = "Receive Frequency:"
        '
        'rtbCDCalibInst
        '
        Me.rtbCDCalibInst.BackColor = System.Drawing.SystemColors.Window
        Me.rtbCDCalibInst.Location = New System.Drawing.Point(8, 66)
        Me.rtbCDCalibInst.Name = "rtbCDCalibInst"
        Me.rtbCDCalibInst.ReadOnly = True
        Me.rtbCDCalibInst.Size = New System.Drawing.Size(417, 110)
        Me.rtbCDCalibInst.TabIndex = 98
        Me.rtbCDCalibInst.Text = resources.GetString("rtbCDCalibInst.Text")
        '
        'lblCD_CAL_HI
        '
        Me.lblCD_CAL_HI.AutoSize = True
        Me.lblCD_CAL_HI.Location = New System.Drawing.Point(5, 41)
        Me.lblCD_CAL_HI.Name = "lblCD_CAL_HI"
        Me.lblCD_CAL_HI.Size = New System.Drawing.Size(137, 15)
        Me.lblCD_CAL_HI.TabIndex = 97
        Me.lblCD_CAL_HI.Text = "Carrier Detect On (dbm)"
        '
        'lblCD_CAL_LOW
        '
        Me.lblCD_CAL_LOW.AutoSize = True
        Me.lblCD_CAL_LOW.Location = New System.Drawing.Point(229, 41)
        Me.lblCD_CAL_LOW.Name = "lblCD_CAL_LOW"
        Me.lblCD_CAL_LOW.Size = New System.Drawing.Size(136, 15)
        Me.lblCD_CAL_LOW.TabIndex = 96
        Me.lblCD_CAL_LOW.Text = "Carrier Detect Off (dbm)"
        '
        'rtbCD_CAL_LOW
        '
        Me.rtbCD_CAL_LOW.Location = New System.Drawing.Point(380, 38)
        Me.rtbCD_CAL_LOW.MaxLength = 6
        Me.rtbCD_CAL_LOW.Name = "rtbCD_CAL_LOW"
        Me.rtbCD_CAL_LOW.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbCD_CAL_LOW.Size = New System.Drawing.Size(45, 22)
        Me.rtbCD_CAL_LOW.TabIndex = 94
        Me.rtbCD_CAL_LOW.Tag = "D|-137|-67|"
        Me.rtbCD_CAL_LOW.Text = ""
        '
        'rtbCD_CAL_HI
        '
        Me.rtbCD_CAL_HI.Location = New System.Drawing.Point(158, 38)
        Me.rtbCD_CAL_HI.MaxLength = 6
        Me.rtbCD_CAL_HI.Name = "rtbCD_CAL_HI"
        Me.rtbCD_CAL_HI.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbCD_CAL_HI.Size = New System.Drawing.Size(45, 22)
        Me.rtbCD_CAL_HI.TabIndex = 95
        Me.rtbCD_CAL_HI.Tag = "D|-137|-67|"
        Me.rtbCD_CAL_HI.Text = ""
        '
        'tpDebug
        '
        Me.tpDebug.Controls.Add(Me.GroupBox33)
        Me.tpDebug.Controls.Add(Me.GroupBox32)
        Me.tpDebug.Controls.Add(Me.GroupBox28)
        Me.tpDebug.Controls.Add(Me.GroupBox2)
        Me.tpDebug.Location = New System.Drawing.Point(4, 24)
        Me.tpDebug.Name = "tpDebug"
        Me.tpDebug.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDebug.Size = New System.Drawing.Size(758, 425)
        Me.tpDebug.TabIndex = 9
        Me.tpDebug.Text = "Debug"
        Me.tpDebug.UseVisualStyleBackColor = True
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.GroupBox31)
        Me.GroupBox33.Controls.Add(Me.GroupBox30)
        Me.GroupBox33.Location = New System.Drawing.Point(310, 226)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(206, 185)
        Me.GroupBox33.TabIndex = 8
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Clipper Settings"
        Me.GroupBox33.Visible = False
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.rb_PreClip_No)
        Me.GroupBox31.Controls.Add(Me.rb_PreClip_Yes)
        Me.GroupBox31.Location = New System.Drawing.Point(6, 17)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(93, 62)
        Me.GroupBox31.TabIndex = 5
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Pre-Clipper"
        '
        'rb_PreClip_No
        '
        Me.rb_PreClip_No.AutoSize = True
        Me.rb_PreClip_No.Location = New System.Drawing.Point(16, 39)
        Me.rb_PreClip_No.Name = "rb_PreClip_No"
        Me.rb_PreClip_No.Size = New System.Drawing.Size(41, 19)
        Me.rb_PreClip_No.TabIndex = 15
        Me.rb_PreClip_No.TabStop = True
        Me.rb_PreClip_No.Text = "No"
        Me.rb_PreClip_No.UseVisualStyleBackColor = True
        '
        'rb_PreClip_Yes
        '
        Me.rb_PreClip_Yes.AutoSize = True
        Me.rb_PreClip_Yes.Location = New System.Drawing.Point(16, 16)
        Me.rb_PreClip_Yes.Name = "rb_PreClip_Yes"
        Me.rb_PreClip_Yes.Size = New System.Drawing.Size(45, 19)
        Me.rb_PreClip_Yes.TabIndex = 14
        Me.rb_PreClip_Yes.TabStop = True
        Me.rb_PreClip_Yes.Text = "Yes"
        Me.rb_PreClip_Yes.UseVisualStyleBackColor = True
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.rtbClipFilt)
        Me.GroupBox30.Controls.Add(Me.lbl_ClipFilt)
        Me.GroupBox30.Controls.Add(Me.rbClipFilt_B)
        Me.GroupBox30.Controls.Add(Me.rbClipFilt_Other)
        Me.GroupBox30.Controls.Add(Me.rbClipFilt_W)
        Me.GroupBox30.Controls.Add(Me.rbClipFilt_N)
        Me.GroupBox30.Controls.Add(Me.rbClipFilt_S)
        Me.GroupBox30.Location = New System.Drawing.Point(105, 17)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(93, 165)
        Me.GroupBox30.TabIndex = 4
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Clipper Filter"
        '
        'rtbClipFilt
        '
        Me.rtbClipFilt.Location = New System.Drawing.Point(16, 130)
        Me.rtbClipFilt.MaxLength = 2
        Me.rtbClipFilt.Name = "rtbClipFilt"
        Me.rtbClipFilt.Size = New System.Drawing.Size(36, 21)
        Me.rtbClipFilt.TabIndex = 14
        Me.rtbClipFilt.Text = ""
        '
        'lbl_ClipFilt
        '
        Me.lbl_ClipFilt.AutoSize = True
        Me.lbl_ClipFilt.Location = New System.Drawing.Point(57, 133)
        Me.lbl_ClipFilt.Name = "lbl_ClipFilt"
        Me.lbl_ClipFilt.Size = New System.Drawing.Size(14, 15)
        Me.lbl_ClipFilt.TabIndex = 51
        Me.lbl_ClipFilt.Text = "?"
        '
        'rbClipFilt_B
        '
        Me.rbClipFilt_B.AutoSize = True
        Me.rbClipFilt_B.Location = New System.Drawing.Point(15, 84)
        Me.rbClipFilt_B.Name = "rbClipFilt_B"
        Me.rbClipFilt_B.Size = New System.Drawing.Size(33, 19)
        Me.rbClipFilt_B.TabIndex = 18
        Me.rbClipFilt_B.TabStop = True
        Me.rbClipFilt_B.Text = "B"
        Me.rbClipFilt_B.UseVisualStyleBackColor = True
        '
        'rbClipFilt_Other
        '
        Me.rbClipFilt_Other.AutoSize = True
        Me.rbClipFilt_Other.Location = New System.Drawing.Point(15, 107)
        Me.rbClipFilt_Other.Name = "rbClipFilt_Other"
        Me.rbClipFilt_Other.Size = New System.Drawing.Size(55, 19)
        Me.rbClipFilt_Other.TabIndex = 17
        Me.rbClipFilt_Other.TabStop = True
        Me.rbClipFilt_Other.Text = "Other"
        Me.rbClipFilt_Other.UseVisualStyleBackColor = True
        '
        'rbClipFilt_W
        '
        Me.rbClipFilt_W.AutoSize = True
        Me.rbClipFilt_W.Location = New System.Drawing.Point(16, 62)
        Me.rbClipFilt_W.Name = "rbClipFilt_W"
        Me.rbClipFilt_W.Size = New System.Drawing.Size(36, 19)
        Me.rbClipFilt_W.TabIndex = 16
        Me.rbClipFilt_W.TabStop = True
        Me.rbClipFilt_W.Text = "W"
        Me.rbClipFilt_W.UseVisualStyleBackColor = True
        '
        'rbClipFilt_N
        '
        Me.rbClipFilt_N.AutoSize = True
        Me.rbClipFilt_N.Location = New System.Drawing.Point(16, 39)
        Me.rbClipFilt_N.Name = "rbClipFilt_N"
        Me.rbClipFilt_N.Size = New System.Drawing.Size(34, 19)
        Me.rbClipFilt_N.TabIndex = 15
        Me.rbClipFilt_N.TabStop = True
        Me.rbClipFilt_N.Text = "N"
        Me.rbClipFilt_N.UseVisualStyleBackColor = True
        '
        'rbClipFilt_S
        '
        Me.rbClipFilt_S.AutoSize = True
        Me.rbClipFilt_S.Location = New System.Drawing.Point(16, 16)
        Me.rbClipFilt_S.Name = "rbClipFilt_S"
        Me.rbClipFilt_S.Size = New System.Drawing.Size(33, 19)
        Me.rbClipFilt_S.TabIndex = 14
        Me.rbClipFilt_S.TabStop = True
        Me.rbClipFilt_S.Text = "S"
        Me.rbClipFilt_S.UseVisualStyleBackColor = True
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.GroupBox27)
        Me.GroupBox32.Controls.Add(Me.GroupBox29)
        Me.GroupBox32.Location = New System.Drawing.Point(13, 226)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(292, 185)
        Me.GroupBox32.TabIndex = 7
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "Band Edge Frequencies"
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.txtAFreqHigh)
        Me.GroupBox27.Controls.Add(Me.txtAFreqLow)
        Me.GroupBox27.Controls.Add(Me.Label34)
        Me.GroupBox27.Controls.Add(Me.Label35)
        Me.GroupBox27.Location = New System.Drawing.Point(8, 100)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(281, 77)
        Me.GroupBox27.TabIndex = 5
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Auto-Align Frequencies"
        '
        'txtAFreqHigh
        '
        Me.txtAFreqHigh.Location = New System.Drawing.Point(192, 41)
        Me.txtAFreqHigh.MaxLength = 3
        Me.txtAFreqHigh.Multiline = True
        Me.txtAFreqHigh.Name = "txtAFreqHigh"
        Me.txtAFreqHigh.Size = New System.Drawing.Size(83, 21)
        Me.txtAFreqHigh.TabIndex = 7
        Me.txtAFreqHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAFreqLow
        '
        Me.txtAFreqLow.Location = New System.Drawing.Point(192, 14)
        Me.txtAFreqLow.MaxLength = 3
        Me.txtAFreqLow.Multiline = True
        Me.txtAFreqLow.Name = "txtAFreqLow"
        Me.txtAFreqLow.Size = New System.Drawing.Size(83, 21)
        Me.txtAFreqLow.TabIndex = 6
        Me.txtAFreqLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(8, 48)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(136, 15)
        Me.Label34.TabIndex = 2
        Me.Label34.Text = "Upper Band edge (470)"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(8, 21)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(136, 15)
        Me.Label35.TabIndex = 1
        Me.Label35.Text = "Lower Band edge (450)"
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.txtFREQHILIM)
        Me.GroupBox29.Controls.Add(Me.Label36)
        Me.GroupBox29.Controls.Add(Me.Label37)
        Me.GroupBox29.Controls.Add(Me.txtFREQLOWLIM)
        Me.GroupBox29.Location = New System.Drawing.Point(8, 17)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(281, 77)
        Me.GroupBox29.TabIndex = 3
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Frequency Programming Limits"
        '
        'txtFREQHILIM
        '
        Me.txtFREQHILIM.Location = New System.Drawing.Point(192, 45)
        Me.txtFREQHILIM.MaxLength = 9
        Me.txtFREQHILIM.Multiline = True
        Me.txtFREQHILIM.Name = "txtFREQHILIM"
        Me.txtFREQHILIM.Size = New System.Drawing.Size(83, 21)
        Me.txtFREQHILIM.TabIndex = 6
        Me.txtFREQHILIM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 48)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(178, 15)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Upper Band edge (470000000)"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(8, 21)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(178, 15)
        Me.Label37.TabIndex = 1
        Me.Label37.Text = "Lower Band edge (450000000)"
        '
        'txtFREQLOWLIM
        '
        Me.txtFREQLOWLIM.Location = New System.Drawing.Point(192, 18)
        Me.txtFREQLOWLIM.MaxLength = 9
        Me.txtFREQLOWLIM.Multiline = True
        Me.txtFREQLOWLIM.Name = "txtFREQLOWLIM"
        Me.txtFREQLOWLIM.Size = New System.Drawing.Size(83, 21)
        Me.txtFREQLOWLIM.TabIndex = 5
        Me.txtFREQLOWLIM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.rtbSerNumb)
        Me.GroupBox28.Controls.Add(Me.cmdProgSerNumb)
        Me.GroupBox28.Location = New System.Drawing.Point(596, 6)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(156, 110)
        Me.GroupBox28.TabIndex = 3
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Serial Number"
        '
        'rtbSerNumb
        '
        Me.rtbSerNumb.Location = New System.Drawing.Point(6, 20)
        Me.rtbSerNumb.Name = "rtbSerNumb"
        Me.rtbSerNumb.Size = New System.Drawing.Size(141, 21)
        Me.rtbSerNumb.TabIndex = 9
        Me.rtbSerNumb.Text = ""
        '
        'cmdProgSerNumb
        '
        Me.cmdProgSerNumb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProgSerNumb.Location = New System.Drawing.Point(8, 49)
        Me.cmdProgSerNumb.Name = "cmdProgSerNumb"
        Me.cmdProgSerNumb.Size = New System.Drawing.Size(141, 51)
        Me.cmdProgSerNumb.TabIndex = 7
        Me.cmdProgSerNumb.Text = "Program Serial Number"
        Me.cmdProgSerNumb.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox26)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.GroupBox24)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox25)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(566, 216)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Model Information"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.rtbRegulator)
        Me.GroupBox26.Controls.Add(Me.lbl_Regulator)
        Me.GroupBox26.Controls.Add(Me.rbReg_Other)
        Me.GroupBox26.Controls.Add(Me.rbReg_H)
        Me.GroupBox26.Controls.Add(Me.rbReg_L)
        Me.GroupBox26.Controls.Add(Me.rbReg_I)
        Me.GroupBox26.Controls.Add(Me.rbReg_D)
        Me.GroupBox26.Location = New System.Drawing.Point(465, 19)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(84, 167)
        Me.GroupBox26.TabIndex = 2
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Regulator"
        '
        'rtbRegulator
        '
        Me.rtbRegulator.Location = New System.Drawing.Point(14, 135)
        Me.rtbRegulator.MaxLength = 2
        Me.rtbRegulator.Name = "rtbRegulator"
        Me.rtbRegulator.Size = New System.Drawing.Size(36, 21)
        Me.rtbRegulator.TabIndex = 13
        Me.rtbRegulator.Text = ""
        '
        'lbl_Regulator
        '
        Me.lbl_Regulator.AutoSize = True
        Me.lbl_Regulator.Location = New System.Drawing.Point(57, 138)
        Me.lbl_Regulator.Name = "lbl_Regulator"
        Me.lbl_Regulator.Size = New System.Drawing.Size(14, 15)
        Me.lbl_Regulator.TabIndex = 55
        Me.lbl_Regulator.Text = "?"
        '
        'rbReg_Other
        '
        Me.rbReg_Other.AutoSize = True
        Me.rbReg_Other.Location = New System.Drawing.Point(14, 109)
        Me.rbReg_Other.Name = "rbReg_Other"
        Me.rbReg_Other.Size = New System.Drawing.Size(55, 19)
        Me.rbReg_Other.TabIndex = 16
        Me.rbReg_Other.TabStop = True
        Me.rbReg_Other.Text = "Other"
        Me.rbReg_Other.UseVisualStyleBackColor = True
        '
        'rbReg_H
        '
        Me.rbReg_H.AutoSize = True
        Me.rbReg_H.Location = New System.Drawing.Point(14, 86)
        Me.rbReg_H.Name = "rbReg_H"
        Me.rbReg_H.Size = New System.Drawing.Size(34, 19)
        Me.rbReg_H.TabIndex = 14
        Me.rbReg_H.TabStop = True
        Me.rbReg_H.Text = "H"
        Me.rbReg_H.UseVisualStyleBackColor = True
        '
        'rbReg_L
        '
        Me.rbReg_L.AutoSize = True
        Me.rbReg_L.Location = New System.Drawing.Point(14, 61)
        Me.rbReg_L.Name = "rbReg_L"
        Me.rbReg_L.Size = New System.Drawing.Size(32, 19)
        Me.rbReg_L.TabIndex = 13
        Me.rbReg_L.TabStop = True
        Me.rbReg_L.Text = "L"
        Me.rbReg_L.UseVisualStyleBackColor = True
        '
        'rbReg_I
        '
        Me.rbReg_I.AutoSize = True
        Me.rbReg_I.Location = New System.Drawing.Point(14, 38)
        Me.rbReg_I.Name = "rbReg_I"
        Me.rbReg_I.Size = New System.Drawing.Size(28, 19)
        Me.rbReg_I.TabIndex = 12
        Me.rbReg_I.TabStop = True
        Me.rbReg_I.Text = "I"
        Me.rbReg_I.UseVisualStyleBackColor = True
        '
        'rbReg_D
        '
        Me.rbReg_D.AutoSize = True
        Me.rbReg_D.Location = New System.Drawing.Point(14, 16)
        Me.rbReg_D.Name = "rbReg_D"
        Me.rbReg_D.Size = New System.Drawing.Size(34, 19)
        Me.rbReg_D.TabIndex = 11
        Me.rbReg_D.TabStop = True
        Me.rbReg_D.Text = "D"
        Me.rbReg_D.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lbl_Power)
        Me.GroupBox3.Controls.Add(Me.rtbPower)
        Me.GroupBox3.Controls.Add(Me.rbPwr_Other)
        Me.GroupBox3.Controls.Add(Me.rbPwr_9)
        Me.GroupBox3.Controls.Add(Me.rbPwr_6)
        Me.GroupBox3.Controls.Add(Me.rbPwr_3)
        Me.GroupBox3.Location = New System.Drawing.Point(375, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(84, 144)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Power"
        '
        'lbl_Power
        '
        Me.lbl_Power.AutoSize = True
        Me.lbl_Power.Location = New System.Drawing.Point(58, 113)
        Me.lbl_Power.Name = "lbl_Power"
        Me.lbl_Power.Size = New System.Drawing.Size(14, 15)
        Me.lbl_Power.TabIndex = 56
        Me.lbl_Power.Text = "?"
        '
        'rtbPower
        '
        Me.rtbPower.Location = New System.Drawing.Point(16, 110)
        Me.rtbPower.MaxLength = 2
        Me.rtbPower.Name = "rtbPower"
        Me.rtbPower.Size = New System.Drawing.Size(36, 21)
        Me.rtbPower.TabIndex = 12
        Me.rtbPower.Text = ""
        '
        'rbPwr_Other
        '
        Me.rbPwr_Other.AutoSize = True
        Me.rbPwr_Other.Location = New System.Drawing.Point(16, 85)
        Me.rbPwr_Other.Name = "rbPwr_Other"
        Me.rbPwr_Other.Size = New System.Drawing.Size(55, 19)
        Me.rbPwr_Other.TabIndex = 13
        Me.rbPwr_Other.TabStop = True
        Me.rbPwr_Other.Text = "Other"
        Me.rbPwr_Other.UseVisualStyleBackColor = True
        '
        'rbPwr_9
        '
        Me.rbPwr_9.AutoSize = True
        Me.rbPwr_9.Location = New System.Drawing.Point(16, 62)
        Me.rbPwr_9.Name = "rbPwr_9"
        Me.rbPwr_9.Size = New System.Drawing.Size(32, 19)
        Me.rbPwr_9.TabIndex = 12
        Me.rbPwr_9.TabStop = True
        Me.rbPwr_9.Text = "9"
        Me.rbPwr_9.UseVisualStyleBackColor = True
        '
        'rbPwr_6
        '
        Me.rbPwr_6.AutoSize = True
        Me.rbPwr_6.Location = New System.Drawing.Point(16, 39)
        Me.rbPwr_6.Name = "rbPwr_6"
        Me.rbPwr_6.Size = New System.Drawing.Size(32, 19)
        Me.rbPwr_6.TabIndex = 11
        Me.rbPwr_6.TabStop = True
        Me.rbPwr_6.Text = "6"
        Me.rbPwr_6.UseVisualStyleBackColor = True
        '
        'rbPwr_3
        '
        Me.rbPwr_3.AutoSize = True
        Me.rbPwr_3.Location = New System.Drawing.Point(16, 16)
        Me.rbPwr_3.Name = "rbPwr_3"
        Me.rbPwr_3.Size = New System.Drawing.Size(32, 19)
        Me.rbPwr_3.TabIndex = 10
        Me.rbPwr_3.TabStop = True
        Me.rbPwr_3.Text = "3"
        Me.rbPwr_3.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.lbl_Connector)
        Me.GroupBox24.Controls.Add(Me.rbCon_Other)
        Me.GroupBox24.Controls.Add(Me.rbCon_S)
        Me.GroupBox24.Controls.Add(Me.rtbConnector)
        Me.GroupBox24.Controls.Add(Me.rbCon_M)
        Me.GroupBox24.Controls.Add(Me.rbCon_B)
        Me.GroupBox24.Location = New System.Drawing.Point(195, 19)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(84, 144)
        Me.GroupBox24.TabIndex = 1
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Connector"
        '
        'lbl_Connector
        '
        Me.lbl_Connector.AutoSize = True
        Me.lbl_Connector.Location = New System.Drawing.Point(58, 115)
        Me.lbl_Connector.Name = "lbl_Connector"
        Me.lbl_Connector.Size = New System.Drawing.Size(14, 15)
        Me.lbl_Connector.TabIndex = 52
        Me.lbl_Connector.Text = "?"
        '
        'rbCon_Other
        '
        Me.rbCon_Other.AutoSize = True
        Me.rbCon_Other.Location = New System.Drawing.Point(15, 85)
        Me.rbCon_Other.Name = "rbCon_Other"
        Me.rbCon_Other.Size = New System.Drawing.Size(55, 19)
        Me.rbCon_Other.TabIndex = 15
        Me.rbCon_Other.TabStop = True
        Me.rbCon_Other.Text = "Other"
        Me.rbCon_Other.UseVisualStyleBackColor = True
        '
        'rbCon_S
        '
        Me.rbCon_S.AutoSize = True
        Me.rbCon_S.Location = New System.Drawing.Point(15, 62)
        Me.rbCon_S.Name = "rbCon_S"
        Me.rbCon_S.Size = New System.Drawing.Size(33, 19)
        Me.rbCon_S.TabIndex = 13
        Me.rbCon_S.TabStop = True
        Me.rbCon_S.Text = "S"
        Me.rbCon_S.UseVisualStyleBackColor = True
        '
        'rtbConnector
        '
        Me.rtbConnector.Location = New System.Drawing.Point(15, 110)
        Me.rtbConnector.MaxLength = 2
        Me.rtbConnector.Name = "rtbConnector"
        Me.rtbConnector.Size = New System.Drawing.Size(36, 21)
        Me.rtbConnector.TabIndex = 10
        Me.rtbConnector.Text = ""
        '
        'rbCon_M
        '
        Me.rbCon_M.AutoSize = True
        Me.rbCon_M.Location = New System.Drawing.Point(15, 39)
        Me.rbCon_M.Name = "rbCon_M"
        Me.rbCon_M.Size = New System.Drawing.Size(36, 19)
        Me.rbCon_M.TabIndex = 12
        Me.rbCon_M.TabStop = True
        Me.rbCon_M.Text = "M"
        Me.rbCon_M.UseVisualStyleBackColor = True
        '
        'rbCon_B
        '
        Me.rbCon_B.AutoSize = True
        Me.rbCon_B.Location = New System.Drawing.Point(15, 16)
        Me.rbCon_B.Name = "rbCon_B"
        Me.rbCon_B.Size = New System.Drawing.Size(33, 19)
        Me.rbCon_B.TabIndex = 10
        Me.rbCon_B.TabStop = True
        Me.rbCon_B.Text = "B"
        Me.rbCon_B.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rtbSubBand)
        Me.GroupBox4.Controls.Add(Me.lbl_SubBand)
        Me.GroupBox4.Controls.Add(Me.rbSBOther)
        Me.GroupBox4.Controls.Add(Me.rbSB_0)
        Me.GroupBox4.Controls.Add(Me.rbSB_M)
        Me.GroupBox4.Controls.Add(Me.rbSB_G)
        Me.GroupBox4.Controls.Add(Me.rbSB_B)
        Me.GroupBox4.Controls.Add(Me.rbSB_A)
        Me.GroupBox4.Location = New System.Drawing.Point(105, 19)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(84, 183)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Sub-Band"
        '
        'rtbSubBand
        '
        Me.rtbSubBand.Location = New System.Drawing.Point(15, 151)
        Me.rtbSubBand.MaxLength = 2
        Me.rtbSubBand.Name = "rtbSubBand"
        Me.rtbSubBand.Size = New System.Drawing.Size(36, 21)
        Me.rtbSubBand.TabIndex = 9
        Me.rtbSubBand.Text = ""
        '
        'lbl_SubBand
        '
        Me.lbl_SubBand.AutoSize = True
        Me.lbl_SubBand.Location = New System.Drawing.Point(57, 154)
        Me.lbl_SubBand.Name = "lbl_SubBand"
        Me.lbl_SubBand.Size = New System.Drawing.Size(14, 15)
        Me.lbl_SubBand.TabIndex = 9
        Me.lbl_SubBand.Text = "?"
        '
        'rbSBOther
        '
        Me.rbSBOther.AutoSize = True
        Me.rbSBOther.Location = New System.Drawing.Point(15, 128)
        Me.rbSBOther.Name = "rbSBOther"
        Me.rbSBOther.Size = New System.Drawing.Size(55, 19)
        Me.rbSBOther.TabIndex = 9
        Me.rbSBOther.TabStop = True
        Me.rbSBOther.Text = "Other"
        Me.rbSBOther.UseVisualStyleBackColor = True
        '
        'rbSB_0
        '
        Me.rbSB_0.AutoSize = True
        Me.rbSB_0.Location = New System.Drawing.Point(15, 109)
        Me.rbSB_0.Name = "rbSB_0"
        Me.rbSB_0.Size = New System.Drawing.Size(32, 19)
        Me.rbSB_0.TabIndex = 8
        Me.rbSB_0.TabStop = True
        Me.rbSB_0.Text = "0"
        Me.rbSB_0.UseVisualStyleBackColor = True
        '
        'rbSB_M
        '
        Me.rbSB_M.AutoSize = True
        Me.rbSB_M.Location = New System.Drawing.Point(15, 86)
        Me.rbSB_M.Name = "rbSB_M"
        Me.rbSB_M.Size = New System.Drawing.Size(36, 19)
        Me.rbSB_M.TabIndex = 7
        Me.rbSB_M.TabStop = True
        Me.rbSB_M.Text = "M"
        Me.rbSB_M.UseVisualStyleBackColor = True
        '
        'rbSB_G
        '
        Me.rbSB_G.AutoSize = True
        Me.rbSB_G.Location = New System.Drawing.Point(15, 63)
        Me.rbSB_G.Name = "rbSB_G"
        Me.rbSB_G.Size = New System.Drawing.Size(34, 19)
        Me.rbSB_G.TabIndex = 6
        Me.rbSB_G.TabStop = True
        Me.rbSB_G.Text = "G"
        Me.rbSB_G.UseVisualStyleBackColor = True
        '
        'rbSB_B
        '
        Me.rbSB_B.AutoSize = True
        Me.rbSB_B.Location = New System.Drawing.Point(15, 40)
        Me.rbSB_B.Name = "rbSB_B"
        Me.rbSB_B.Size = New System.Drawing.Size(33, 19)
        Me.rbSB_B.TabIndex = 5
        Me.rbSB_B.TabStop = True
        Me.rbSB_B.Text = "B"
        Me.rbSB_B.UseVisualStyleBackColor = True
        '
        'rbSB_A
        '
        Me.rbSB_A.AutoSize = True
        Me.rbSB_A.Location = New System.Drawing.Point(15, 17)
        Me.rbSB_A.Name = "rbSB_A"
        Me.rbSB_A.Size = New System.Drawing.Size(32, 19)
        Me.rbSB_A.TabIndex = 4
        Me.rbSB_A.TabStop = True
        Me.rbSB_A.Text = "A"
        Me.rbSB_A.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.lbl_Bandwidth)
        Me.GroupBox25.Controls.Add(Me.rbBW_Other)
    End Sub

End Class
