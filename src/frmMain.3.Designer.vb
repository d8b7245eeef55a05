Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Unit Mask:"
        Me.Label15.Location = New System.Drawing.Point(194, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(63, 36)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Sub Unit Mask:"
        Me.Label16.Location = New System.Drawing.Point(24, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(51, 36)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "System Mask:"
        Me.GroupBox19.Controls.Add(Me.rtbRP_DD_SUBUNIT_ID)
        Me.GroupBox19.Controls.Add(Me.rtbRP_DD_UNIT_ID)
        Me.GroupBox19.Controls.Add(Me.rtbRP_DD_GROUP_ID)
        Me.GroupBox19.Controls.Add(Me.rtbRP_DD_SYSTEM_ID)
        Me.GroupBox19.Controls.Add(Me.Label8)
        Me.GroupBox19.Controls.Add(Me.Label9)
        Me.GroupBox19.Controls.Add(Me.Label10)
        Me.GroupBox19.Controls.Add(Me.Label12)
        Me.GroupBox19.Location = New System.Drawing.Point(3, 75)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(273, 61)
        Me.GroupBox19.TabIndex = 1
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Default Destination Station ID:"
        Me.rtbRP_DD_SUBUNIT_ID.Location = New System.Drawing.Point(199, 35)
        Me.rtbRP_DD_SUBUNIT_ID.MaxLength = 3
        Me.rtbRP_DD_SUBUNIT_ID.Name = "rtbRP_DD_SUBUNIT_ID"
        Me.rtbRP_DD_SUBUNIT_ID.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_DD_SUBUNIT_ID.TabIndex = 17
        Me.rtbRP_DD_SUBUNIT_ID.Tag = "D|0|255|"
        Me.rtbRP_DD_SUBUNIT_ID.Text = ""
        Me.rtbRP_DD_UNIT_ID.Location = New System.Drawing.Point(140, 35)
        Me.rtbRP_DD_UNIT_ID.MaxLength = 3
        Me.rtbRP_DD_UNIT_ID.Name = "rtbRP_DD_UNIT_ID"
        Me.rtbRP_DD_UNIT_ID.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_DD_UNIT_ID.TabIndex = 16
        Me.rtbRP_DD_UNIT_ID.Tag = "D|0|255|"
        Me.rtbRP_DD_UNIT_ID.Text = ""
        Me.rtbRP_DD_GROUP_ID.Location = New System.Drawing.Point(80, 35)
        Me.rtbRP_DD_GROUP_ID.MaxLength = 3
        Me.rtbRP_DD_GROUP_ID.Name = "rtbRP_DD_GROUP_ID"
        Me.rtbRP_DD_GROUP_ID.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_DD_GROUP_ID.TabIndex = 15
        Me.rtbRP_DD_GROUP_ID.Tag = "D|0|255|"
        Me.rtbRP_DD_GROUP_ID.Text = ""
        Me.rtbRP_DD_SYSTEM_ID.Location = New System.Drawing.Point(15, 35)
        Me.rtbRP_DD_SYSTEM_ID.MaxLength = 3
        Me.rtbRP_DD_SYSTEM_ID.Name = "rtbRP_DD_SYSTEM_ID"
        Me.rtbRP_DD_SYSTEM_ID.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_DD_SYSTEM_ID.TabIndex = 14
        Me.rtbRP_DD_SYSTEM_ID.Tag = "D|0|255|"
        Me.rtbRP_DD_SYSTEM_ID.Text = ""
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(77, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 15)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Group ID:"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(142, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 15)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Unit ID:"
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(195, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 15)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Sub Unit ID:"
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 15)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "System ID:"
        Me.GroupBox18.Controls.Add(Me.rtbRP_SUBUNIT_ID)
        Me.GroupBox18.Controls.Add(Me.rtbRP_UNIT_ID)
        Me.GroupBox18.Controls.Add(Me.rtbRP_GROUP_ID)
        Me.GroupBox18.Controls.Add(Me.rtbRP_SYSTEM_ID)
        Me.GroupBox18.Controls.Add(Me.Label7)
        Me.GroupBox18.Controls.Add(Me.Label6)
        Me.GroupBox18.Controls.Add(Me.Label5)
        Me.GroupBox18.Controls.Add(Me.Label3)
        Me.GroupBox18.Location = New System.Drawing.Point(3, 13)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(273, 61)
        Me.GroupBox18.TabIndex = 0
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Source Station ID:"
        Me.rtbRP_SUBUNIT_ID.Location = New System.Drawing.Point(200, 35)
        Me.rtbRP_SUBUNIT_ID.MaxLength = 3
        Me.rtbRP_SUBUNIT_ID.Name = "rtbRP_SUBUNIT_ID"
        Me.rtbRP_SUBUNIT_ID.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_SUBUNIT_ID.TabIndex = 9
        Me.rtbRP_SUBUNIT_ID.Tag = "D|0|255|"
        Me.rtbRP_SUBUNIT_ID.Text = "000"
        Me.rtbRP_UNIT_ID.Location = New System.Drawing.Point(141, 35)
        Me.rtbRP_UNIT_ID.MaxLength = 3
        Me.rtbRP_UNIT_ID.Name = "rtbRP_UNIT_ID"
        Me.rtbRP_UNIT_ID.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_UNIT_ID.TabIndex = 8
        Me.rtbRP_UNIT_ID.Tag = "D|0|255|"
        Me.rtbRP_UNIT_ID.Text = "000"
        Me.rtbRP_GROUP_ID.Location = New System.Drawing.Point(81, 35)
        Me.rtbRP_GROUP_ID.MaxLength = 3
        Me.rtbRP_GROUP_ID.Name = "rtbRP_GROUP_ID"
        Me.rtbRP_GROUP_ID.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_GROUP_ID.TabIndex = 7
        Me.rtbRP_GROUP_ID.Tag = "D|0|255|"
        Me.rtbRP_GROUP_ID.Text = "000"
        Me.rtbRP_SYSTEM_ID.Location = New System.Drawing.Point(18, 35)
        Me.rtbRP_SYSTEM_ID.MaxLength = 3
        Me.rtbRP_SYSTEM_ID.Name = "rtbRP_SYSTEM_ID"
        Me.rtbRP_SYSTEM_ID.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_SYSTEM_ID.TabIndex = 6
        Me.rtbRP_SYSTEM_ID.Tag = "D|0|255|"
        Me.rtbRP_SYSTEM_ID.Text = "000"
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(76, 17)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 15)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Group ID:"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(141, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 15)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Unit ID:"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(194, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 15)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Sub Unit ID:"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "System ID:"
        Me.tpAnalog.Controls.Add(Me.gbRXDeEmphasis)
        Me.tpAnalog.Controls.Add(Me.gbTXTimeOutTimer)
        Me.tpAnalog.Controls.Add(Me.gbTX_BCLO)
        Me.tpAnalog.Controls.Add(Me.gbTXPreEmphasis)
        Me.tpAnalog.Controls.Add(Me.gbAudPAGN)
        Me.tpAnalog.Controls.Add(Me.gbRXGN)
        Me.tpAnalog.Controls.Add(Me.gbLoSqSet)
        Me.tpAnalog.Controls.Add(Me.gbTXGN)
        Me.tpAnalog.Controls.Add(Me.gbCDLogicLvl)
        Me.tpAnalog.Controls.Add(Me.gbSQEnabled)
        Me.tpAnalog.Controls.Add(Me.gbHiSq)
        Me.tpAnalog.Location = New System.Drawing.Point(4, 24)
        Me.tpAnalog.Name = "tpAnalog"
        Me.tpAnalog.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAnalog.Size = New System.Drawing.Size(758, 425)
        Me.tpAnalog.TabIndex = 6
        Me.tpAnalog.Text = "Analog"
        Me.tpAnalog.UseVisualStyleBackColor = True
        Me.gbRXDeEmphasis.Controls.Add(Me.rbRXFlat)
        Me.gbRXDeEmphasis.Controls.Add(Me.rbRXDE)
        Me.gbRXDeEmphasis.Location = New System.Drawing.Point(9, 59)
        Me.gbRXDeEmphasis.Name = "gbRXDeEmphasis"
        Me.gbRXDeEmphasis.Size = New System.Drawing.Size(202, 52)
        Me.gbRXDeEmphasis.TabIndex = 79
        Me.gbRXDeEmphasis.TabStop = False
        Me.gbRXDeEmphasis.Text = "RX De-emphasis"
        Me.rbRXFlat.AutoSize = True
        Me.rbRXFlat.Location = New System.Drawing.Point(105, 20)
        Me.rbRXFlat.Name = "rbRXFlat"
        Me.rbRXFlat.Size = New System.Drawing.Size(45, 19)
        Me.rbRXFlat.TabIndex = 3
        Me.rbRXFlat.TabStop = True
        Me.rbRXFlat.Text = "Flat"
        Me.rbRXFlat.UseVisualStyleBackColor = True
        Me.rbRXDE.AutoSize = True
        Me.rbRXDE.Location = New System.Drawing.Point(12, 20)
        Me.rbRXDE.Name = "rbRXDE"
        Me.rbRXDE.Size = New System.Drawing.Size(41, 19)
        Me.rbRXDE.TabIndex = 2
        Me.rbRXDE.TabStop = True
        Me.rbRXDE.Text = "De"
        Me.rbRXDE.UseVisualStyleBackColor = True
        Me.gbTXTimeOutTimer.Controls.Add(Me.rtbTXTimeOut)
        Me.gbTXTimeOutTimer.Controls.Add(Me.lblTXTimeOut)
        Me.gbTXTimeOutTimer.Controls.Add(Me.rbTXTimerOff)
        Me.gbTXTimeOutTimer.Controls.Add(Me.rbTXTimerOn)
        Me.gbTXTimeOutTimer.Location = New System.Drawing.Point(217, 3)
        Me.gbTXTimeOutTimer.Name = "gbTXTimeOutTimer"
        Me.gbTXTimeOutTimer.Size = New System.Drawing.Size(393, 52)
        Me.gbTXTimeOutTimer.TabIndex = 82
        Me.gbTXTimeOutTimer.TabStop = False
        Me.gbTXTimeOutTimer.Text = "TX Timeout Timer"
        Me.rtbTXTimeOut.Location = New System.Drawing.Point(335, 19)
        Me.rtbTXTimeOut.MaxLength = 3
        Me.rtbTXTimeOut.Name = "rtbTXTimeOut"
        Me.rtbTXTimeOut.Size = New System.Drawing.Size(47, 21)
        Me.rtbTXTimeOut.TabIndex = 5
        Me.rtbTXTimeOut.Tag = "D|0|255|"
        Me.rtbTXTimeOut.Text = ""
        Me.lblTXTimeOut.AutoSize = True
        Me.lblTXTimeOut.Location = New System.Drawing.Point(179, 22)
        Me.lblTXTimeOut.Name = "lblTXTimeOut"
        Me.lblTXTimeOut.Size = New System.Drawing.Size(144, 15)
        Me.lblTXTimeOut.TabIndex = 4
        Me.lblTXTimeOut.Text = "Timeout Time  1 - 255 (s)"
        Me.rbTXTimerOff.AutoSize = True
        Me.rbTXTimerOff.Location = New System.Drawing.Point(105, 20)
        Me.rbTXTimerOff.Name = "rbTXTimerOff"
        Me.rbTXTimerOff.Size = New System.Drawing.Size(40, 19)
        Me.rbTXTimerOff.TabIndex = 3
        Me.rbTXTimerOff.TabStop = True
        Me.rbTXTimerOff.Text = "Off"
        Me.rbTXTimerOff.UseVisualStyleBackColor = True
        Me.rbTXTimerOn.AutoSize = True
        Me.rbTXTimerOn.Location = New System.Drawing.Point(12, 20)
        Me.rbTXTimerOn.Name = "rbTXTimerOn"
        Me.rbTXTimerOn.Size = New System.Drawing.Size(41, 19)
        Me.rbTXTimerOn.TabIndex = 2
        Me.rbTXTimerOn.TabStop = True
        Me.rbTXTimerOn.Text = "On"
        Me.rbTXTimerOn.UseVisualStyleBackColor = True
        Me.gbTX_BCLO.Controls.Add(Me.rbBCLO_Off)
        Me.gbTX_BCLO.Controls.Add(Me.rbBCLO_On)
        Me.gbTX_BCLO.Location = New System.Drawing.Point(9, 117)
        Me.gbTX_BCLO.Name = "gbTX_BCLO"
        Me.gbTX_BCLO.Size = New System.Drawing.Size(202, 52)
        Me.gbTX_BCLO.TabIndex = 81
        Me.gbTX_BCLO.TabStop = False
        Me.gbTX_BCLO.Text = "Busy Channel TX Lockout"
        Me.rbBCLO_Off.AutoSize = True
        Me.rbBCLO_Off.Location = New System.Drawing.Point(105, 20)
        Me.rbBCLO_Off.Name = "rbBCLO_Off"
        Me.rbBCLO_Off.Size = New System.Drawing.Size(40, 19)
        Me.rbBCLO_Off.TabIndex = 3
        Me.rbBCLO_Off.TabStop = True
        Me.rbBCLO_Off.Text = "Off"
        Me.rbBCLO_Off.UseVisualStyleBackColor = True
        Me.rbBCLO_On.AutoSize = True
        Me.rbBCLO_On.Location = New System.Drawing.Point(12, 20)
        Me.rbBCLO_On.Name = "rbBCLO_On"
        Me.rbBCLO_On.Size = New System.Drawing.Size(41, 19)
        Me.rbBCLO_On.TabIndex = 2
        Me.rbBCLO_On.TabStop = True
        Me.rbBCLO_On.Text = "On"
        Me.rbBCLO_On.UseVisualStyleBackColor = True
        Me.gbTXPreEmphasis.Controls.Add(Me.rbTXFlat)
        Me.gbTXPreEmphasis.Controls.Add(Me.rbTXPre)
        Me.gbTXPreEmphasis.Location = New System.Drawing.Point(9, 2)
        Me.gbTXPreEmphasis.Name = "gbTXPreEmphasis"
        Me.gbTXPreEmphasis.Size = New System.Drawing.Size(202, 52)
        Me.gbTXPreEmphasis.TabIndex = 80
        Me.gbTXPreEmphasis.TabStop = False
        Me.gbTXPreEmphasis.Text = "TX Pre-emphasis"
        Me.rbTXFlat.AutoSize = True
        Me.rbTXFlat.Location = New System.Drawing.Point(105, 20)
        Me.rbTXFlat.Name = "rbTXFlat"
        Me.rbTXFlat.Size = New System.Drawing.Size(45, 19)
        Me.rbTXFlat.TabIndex = 3
        Me.rbTXFlat.TabStop = True
        Me.rbTXFlat.Text = "Flat"
        Me.rbTXFlat.UseVisualStyleBackColor = True
        Me.rbTXPre.AutoSize = True
        Me.rbTXPre.Location = New System.Drawing.Point(12, 20)
        Me.rbTXPre.Name = "rbTXPre"
        Me.rbTXPre.Size = New System.Drawing.Size(44, 19)
        Me.rbTXPre.TabIndex = 2
        Me.rbTXPre.TabStop = True
        Me.rbTXPre.Text = "Pre"
        Me.rbTXPre.UseVisualStyleBackColor = True
        Me.gbAudPAGN.Controls.Add(Me.hsAudPAGN)
        Me.gbAudPAGN.Controls.Add(Me.lblAudPAGN)
        Me.gbAudPAGN.Controls.Add(Me.rtbAudPAGN)
        Me.gbAudPAGN.Location = New System.Drawing.Point(346, 344)
        Me.gbAudPAGN.Name = "gbAudPAGN"
        Me.gbAudPAGN.Size = New System.Drawing.Size(370, 35)
        Me.gbAudPAGN.TabIndex = 78
        Me.gbAudPAGN.TabStop = False
        Me.gbAudPAGN.Visible = False
        Me.hsAudPAGN.Location = New System.Drawing.Point(147, 15)
        Me.hsAudPAGN.Maximum = 264
        Me.hsAudPAGN.Name = "hsAudPAGN"
        Me.hsAudPAGN.Size = New System.Drawing.Size(174, 15)
        Me.hsAudPAGN.TabIndex = 43
        Me.lblAudPAGN.AutoSize = True
        Me.lblAudPAGN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAudPAGN.Location = New System.Drawing.Point(2, 13)
        Me.lblAudPAGN.Name = "lblAudPAGN"
        Me.lblAudPAGN.Size = New System.Drawing.Size(76, 13)
        Me.lblAudPAGN.TabIndex = 42
        Me.lblAudPAGN.Text = "Audio PA Gain"
        Me.rtbAudPAGN.Location = New System.Drawing.Point(325, 10)
        Me.rtbAudPAGN.MaxLength = 3
        Me.rtbAudPAGN.Name = "rtbAudPAGN"
        Me.rtbAudPAGN.Size = New System.Drawing.Size(38, 21)
        Me.rtbAudPAGN.TabIndex = 44
        Me.rtbAudPAGN.Tag = "D|0|255|"
        Me.rtbAudPAGN.Text = ""
        Me.gbRXGN.Controls.Add(Me.hsRXGN)
        Me.gbRXGN.Controls.Add(Me.lblRXGN)
        Me.gbRXGN.Controls.Add(Me.rtbRXGN)
        Me.gbRXGN.Location = New System.Drawing.Point(216, 59)
        Me.gbRXGN.Name = "gbRXGN"
        Me.gbRXGN.Size = New System.Drawing.Size(394, 52)
        Me.gbRXGN.TabIndex = 69
        Me.gbRXGN.TabStop = False
        Me.hsRXGN.Location = New System.Drawing.Point(155, 22)
        Me.hsRXGN.Maximum = 264
        Me.hsRXGN.Name = "hsRXGN"
        Me.hsRXGN.Size = New System.Drawing.Size(170, 15)
        Me.hsRXGN.TabIndex = 46
        Me.lblRXGN.AutoSize = True
        Me.lblRXGN.Location = New System.Drawing.Point(3, 22)
        Me.lblRXGN.Name = "lblRXGN"
        Me.lblRXGN.Size = New System.Drawing.Size(117, 15)
        Me.lblRXGN.TabIndex = 45
        Me.lblRXGN.Text = "Audio Out (RX) Gain"
        Me.rtbRXGN.Location = New System.Drawing.Point(335, 19)
        Me.rtbRXGN.MaxLength = 5
        Me.rtbRXGN.Name = "rtbRXGN"
        Me.rtbRXGN.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbRXGN.Size = New System.Drawing.Size(45, 21)
        Me.rtbRXGN.TabIndex = 47
        Me.rtbRXGN.Tag = "D|0|255|"
        Me.rtbRXGN.Text = ""
        Me.gbLoSqSet.Controls.Add(Me.hsLoSqSet)
        Me.gbLoSqSet.Controls.Add(Me.lbLoSq)
        Me.gbLoSqSet.Controls.Add(Me.rtbLoSqSet)
        Me.gbLoSqSet.Location = New System.Drawing.Point(216, 232)
        Me.gbLoSqSet.Name = "gbLoSqSet"
        Me.gbLoSqSet.Padding = New System.Windows.Forms.Padding(0)
        Me.gbLoSqSet.Size = New System.Drawing.Size(394, 52)
        Me.gbLoSqSet.TabIndex = 70
        Me.gbLoSqSet.TabStop = False
        Me.hsLoSqSet.Location = New System.Drawing.Point(155, 22)
        Me.hsLoSqSet.Maximum = -580
        Me.hsLoSqSet.Minimum = -1370
        Me.hsLoSqSet.Name = "hsLoSqSet"
        Me.hsLoSqSet.Size = New System.Drawing.Size(170, 15)
        Me.hsLoSqSet.TabIndex = 52
        Me.hsLoSqSet.Value = -580
        Me.lbLoSq.AutoSize = True
        Me.lbLoSq.Location = New System.Drawing.Point(3, 22)
        Me.lbLoSq.Name = "lbLoSq"
        Me.lbLoSq.Size = New System.Drawing.Size(136, 15)
        Me.lbLoSq.TabIndex = 51
        Me.lbLoSq.Text = "Carrier Detect Off (dbm)"
        Me.rtbLoSqSet.Location = New System.Drawing.Point(335, 19)
        Me.rtbLoSqSet.MaxLength = 6
        Me.rtbLoSqSet.Name = "rtbLoSqSet"
        Me.rtbLoSqSet.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbLoSqSet.Size = New System.Drawing.Size(45, 21)
        Me.rtbLoSqSet.TabIndex = 53
        Me.rtbLoSqSet.Tag = "D|-137|-67|"
        Me.rtbLoSqSet.Text = ""
        Me.gbTXGN.Controls.Add(Me.lblTXGN)
        Me.gbTXGN.Controls.Add(Me.hsTXGN)
        Me.gbTXGN.Controls.Add(Me.rtbTXGN)
        Me.gbTXGN.Location = New System.Drawing.Point(216, 117)
        Me.gbTXGN.Name = "gbTXGN"
        Me.gbTXGN.Size = New System.Drawing.Size(394, 52)
        Me.gbTXGN.TabIndex = 71
        Me.gbTXGN.TabStop = False
        Me.lblTXGN.AutoSize = True
        Me.lblTXGN.Location = New System.Drawing.Point(3, 22)
        Me.lblTXGN.Name = "lblTXGN"
        Me.lblTXGN.Size = New System.Drawing.Size(106, 15)
        Me.lblTXGN.TabIndex = 42
        Me.lblTXGN.Text = "Audio In (TX) Gain"
        Me.hsTXGN.Location = New System.Drawing.Point(155, 22)
        Me.hsTXGN.Maximum = 264
        Me.hsTXGN.Name = "hsTXGN"
        Me.hsTXGN.Size = New System.Drawing.Size(170, 15)
        Me.hsTXGN.TabIndex = 43
        Me.rtbTXGN.Location = New System.Drawing.Point(335, 19)
        Me.rtbTXGN.MaxLength = 5
        Me.rtbTXGN.Name = "rtbTXGN"
        Me.rtbTXGN.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbTXGN.Size = New System.Drawing.Size(45, 21)
        Me.rtbTXGN.TabIndex = 44
        Me.rtbTXGN.Tag = "D|0|255|"
        Me.rtbTXGN.Text = ""
        Me.gbCDLogicLvl.Controls.Add(Me.rbCarDetLo)
        Me.gbCDLogicLvl.Controls.Add(Me.rbCarDetHi)
        Me.gbCDLogicLvl.Location = New System.Drawing.Point(9, 174)
        Me.gbCDLogicLvl.Name = "gbCDLogicLvl"
        Me.gbCDLogicLvl.Size = New System.Drawing.Size(202, 52)
        Me.gbCDLogicLvl.TabIndex = 1
        Me.gbCDLogicLvl.TabStop = False
        Me.gbCDLogicLvl.Text = "CD Output Logic Level"
        Me.rbCarDetLo.AutoSize = True
        Me.rbCarDetLo.Location = New System.Drawing.Point(105, 20)
        Me.rbCarDetLo.Name = "rbCarDetLo"
        Me.rbCarDetLo.Size = New System.Drawing.Size(82, 19)
        Me.rbCarDetLo.TabIndex = 3
        Me.rbCarDetLo.TabStop = True
        Me.rbCarDetLo.Text = "Active Low"
        Me.rbCarDetLo.UseVisualStyleBackColor = True
        Me.rbCarDetHi.AutoSize = True
        Me.rbCarDetHi.Location = New System.Drawing.Point(12, 20)
        Me.rbCarDetHi.Name = "rbCarDetHi"
        Me.rbCarDetHi.Size = New System.Drawing.Size(85, 19)
        Me.rbCarDetHi.TabIndex = 2
        Me.rbCarDetHi.TabStop = True
        Me.rbCarDetHi.Text = "Active High"
        Me.rbCarDetHi.UseVisualStyleBackColor = True
        Me.gbSQEnabled.Controls.Add(Me.rbSQ_En_Off)
        Me.gbSQEnabled.Controls.Add(Me.rbSQ_En_On)
        Me.gbSQEnabled.Location = New System.Drawing.Point(9, 232)
        Me.gbSQEnabled.Name = "gbSQEnabled"
        Me.gbSQEnabled.Size = New System.Drawing.Size(202, 52)
        Me.gbSQEnabled.TabIndex = 4
        Me.gbSQEnabled.TabStop = False
        Me.gbSQEnabled.Text = "Squelch Enable"
        Me.rbSQ_En_Off.AutoSize = True
        Me.rbSQ_En_Off.Location = New System.Drawing.Point(105, 20)
        Me.rbSQ_En_Off.Name = "rbSQ_En_Off"
        Me.rbSQ_En_Off.Size = New System.Drawing.Size(88, 19)
        Me.rbSQ_En_Off.TabIndex = 3
        Me.rbSQ_En_Off.TabStop = True
        Me.rbSQ_En_Off.Text = "Never Mute"
        Me.rbSQ_En_Off.UseVisualStyleBackColor = True
        Me.rbSQ_En_On.AutoSize = True
        Me.rbSQ_En_On.Location = New System.Drawing.Point(12, 20)
        Me.rbSQ_En_On.Name = "rbSQ_En_On"
        Me.rbSQ_En_On.Size = New System.Drawing.Size(41, 19)
        Me.rbSQ_En_On.TabIndex = 2
        Me.rbSQ_En_On.TabStop = True
        Me.rbSQ_En_On.Text = "On"
        Me.rbSQ_En_On.UseVisualStyleBackColor = True
        Me.gbHiSq.Controls.Add(Me.hsHiSq)
        Me.gbHiSq.Controls.Add(Me.lblHiSq)
        Me.gbHiSq.Controls.Add(Me.rtbHiSq)
        Me.gbHiSq.Location = New System.Drawing.Point(217, 174)
        Me.gbHiSq.Name = "gbHiSq"
        Me.gbHiSq.Size = New System.Drawing.Size(393, 52)
        Me.gbHiSq.TabIndex = 67
        Me.gbHiSq.TabStop = False
        Me.hsHiSq.Location = New System.Drawing.Point(155, 22)
        Me.hsHiSq.Maximum = -580
        Me.hsHiSq.Minimum = -1370
        Me.hsHiSq.Name = "hsHiSq"
        Me.hsHiSq.Size = New System.Drawing.Size(170, 15)
        Me.hsHiSq.TabIndex = 49
        Me.hsHiSq.Value = -580
        Me.lblHiSq.AutoSize = True
        Me.lblHiSq.Location = New System.Drawing.Point(3, 22)
        Me.lblHiSq.Name = "lblHiSq"
        Me.lblHiSq.Size = New System.Drawing.Size(137, 15)
        Me.lblHiSq.TabIndex = 48
        Me.lblHiSq.Text = "Carrier Detect On (dbm)"
        Me.rtbHiSq.Location = New System.Drawing.Point(335, 19)
        Me.rtbHiSq.MaxLength = 6
        Me.rtbHiSq.Name = "rtbHiSq"
        Me.rtbHiSq.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbHiSq.Size = New System.Drawing.Size(45, 21)
        Me.rtbHiSq.TabIndex = 50
        Me.rtbHiSq.Tag = "D|-137|-67|"
        Me.rtbHiSq.Text = ""
        Me.tpSummary.Controls.Add(Me.gbSumPerChVal)
        Me.tpSummary.Controls.Add(Me.gbSumRadioID)
        Me.tpSummary.Controls.Add(Me.GroupBox6)
        Me.tpSummary.Controls.Add(Me.gbSumProt)
        Me.tpSummary.Controls.Add(Me.gbProtocol2)
        Me.tpSummary.Controls.Add(Me.gbSumGenSet)
        Me.tpSummary.Controls.Add(Me.gbAlignment)
        Me.tpSummary.Location = New System.Drawing.Point(4, 24)
        Me.tpSummary.Name = "tpSummary"
        Me.tpSummary.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.tpSummary.Size = New System.Drawing.Size(758, 425)
        Me.tpSummary.TabIndex = 3
        Me.tpSummary.Text = "Summary"
        Me.tpSummary.UseVisualStyleBackColor = True
        Me.gbSumPerChVal.Controls.Add(Me.TableLayoutPanel3)
        Me.gbSumPerChVal.Location = New System.Drawing.Point(329, -2)
        Me.gbSumPerChVal.Name = "gbSumPerChVal"
        Me.gbSumPerChVal.Size = New System.Drawing.Size(288, 140)
        Me.gbSumPerChVal.TabIndex = 192
        Me.gbSumPerChVal.TabStop = False
        Me.gbSumPerChVal.Text = "Per Channel Values:"
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.Controls.Add(Me.lblSumPerChVal1, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblSumPerChVal2, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label19, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRHCh, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRLCh0, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.lblRXFreq_1, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblTXFreq_1, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblMODBALCh, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.lblDevCh, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label25, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblRXFreq_2, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.lblTXFreq_2, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRHCh1, 1, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRLCh1, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.lblMODBALCh1, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.lblDevCh1, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRLCh2, 2, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.lblMODBALCh2, 2, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.lblPWRHCh2, 2, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.lblDevCh2, 2, 3)
        Me.TableLayoutPanel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 15)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 7
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(288, 122)
        Me.TableLayoutPanel3.TabIndex = 0
        Me.lblSumPerChVal1.AutoSize = True
        Me.lblSumPerChVal1.Location = New System.Drawing.Point(105, 1)
        Me.lblSumPerChVal1.Name = "lblSumPerChVal1"
        Me.lblSumPerChVal1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblSumPerChVal1.Size = New System.Drawing.Size(59, 15)
        Me.lblSumPerChVal1.TabIndex = 0
        Me.lblSumPerChVal1.Text = " Channel A"
        Me.lblSumPerChVal2.AutoSize = True
        Me.lblSumPerChVal2.Location = New System.Drawing.Point(198, 1)
        Me.lblSumPerChVal2.Name = "lblSumPerChVal2"
        Me.lblSumPerChVal2.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblSumPerChVal2.Size = New System.Drawing.Size(59, 15)
        Me.lblSumPerChVal2.TabIndex = 1
        Me.lblSumPerChVal2.Text = " Channel B"
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(4, 19)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(74, 13)
        Me.Label19.TabIndex = 101
        Me.Label19.Text = "TX Frequency"
        Me.lblPWRHCh.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPWRHCh.AutoSize = True
        Me.lblPWRHCh.Location = New System.Drawing.Point(4, 105)
        Me.lblPWRHCh.Name = "lblPWRHCh"
        Me.lblPWRHCh.Size = New System.Drawing.Size(79, 13)
        Me.lblPWRHCh.TabIndex = 79
        Me.lblPWRHCh.Text = "TX High Power"
        Me.lblPWRLCh0.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPWRLCh0.AutoSize = True
        Me.lblPWRLCh0.Location = New System.Drawing.Point(4, 87)
        Me.lblPWRLCh0.Name = "lblPWRLCh0"
        Me.lblPWRLCh0.Size = New System.Drawing.Size(77, 13)
        Me.lblPWRLCh0.TabIndex = 80
        Me.lblPWRLCh0.Text = "TX Low Power"
        Me.lblRXFreq_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRXFreq_1.AutoSize = True
        Me.lblRXFreq_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXFreq_1.Location = New System.Drawing.Point(105, 36)
        Me.lblRXFreq_1.Name = "lblRXFreq_1"
        Me.lblRXFreq_1.Size = New System.Drawing.Size(86, 13)
        Me.lblRXFreq_1.TabIndex = 139
        Me.lblRXFreq_1.Text = "lblRXFreq_1"
        Me.lblTXFreq_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTXFreq_1.AutoSize = True
        Me.lblTXFreq_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXFreq_1.Location = New System.Drawing.Point(105, 19)
        Me.lblTXFreq_1.Name = "lblTXFreq_1"
        Me.lblTXFreq_1.Size = New System.Drawing.Size(86, 13)
        Me.lblTXFreq_1.TabIndex = 140
        Me.lblTXFreq_1.Text = "lblTXFreq_1"
        Me.lblMODBALCh.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMODBALCh.AutoSize = True
        Me.lblMODBALCh.Location = New System.Drawing.Point(4, 70)
        Me.lblMODBALCh.Name = "lblMODBALCh"
        Me.lblMODBALCh.Size = New System.Drawing.Size(46, 13)
        Me.lblMODBALCh.TabIndex = 78
        Me.lblMODBALCh.Text = "Balance"
        Me.lblDevCh.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDevCh.AutoSize = True
        Me.lblDevCh.Location = New System.Drawing.Point(4, 53)
        Me.lblDevCh.Name = "lblDevCh"
        Me.lblDevCh.Size = New System.Drawing.Size(52, 13)
        Me.lblDevCh.TabIndex = 77
        Me.lblDevCh.Text = "Deviation"
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(4, 36)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(75, 13)
        Me.Label25.TabIndex = 102
        Me.Label25.Text = "RX Frequency"
        Me.lblRXFreq_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRXFreq_2.AutoSize = True
        Me.lblRXFreq_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXFreq_2.Location = New System.Drawing.Point(198, 36)
        Me.lblRXFreq_2.Name = "lblRXFreq_2"
        Me.lblRXFreq_2.Size = New System.Drawing.Size(86, 13)
        Me.lblRXFreq_2.TabIndex = 136
        Me.lblRXFreq_2.Text = "lblRXFreq_2"
        Me.lblTXFreq_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTXFreq_2.AutoSize = True
        Me.lblTXFreq_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXFreq_2.Location = New System.Drawing.Point(198, 19)
        Me.lblTXFreq_2.Name = "lblTXFreq_2"
        Me.lblTXFreq_2.Size = New System.Drawing.Size(86, 13)
        Me.lblTXFreq_2.TabIndex = 137
        Me.lblTXFreq_2.Text = "lblTXFreq_2"
        Me.lblPWRHCh1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPWRHCh1.Location = New System.Drawing.Point(105, 103)
        Me.lblPWRHCh1.Name = "lblPWRHCh1"
        Me.lblPWRHCh1.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRHCh1.Size = New System.Drawing.Size(86, 18)
        Me.lblPWRHCh1.TabIndex = 97
        Me.lblPWRHCh1.Text = "125"
        Me.lblPWRLCh1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPWRLCh1.Location = New System.Drawing.Point(105, 86)
        Me.lblPWRLCh1.Name = "lblPWRLCh1"
        Me.lblPWRLCh1.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRLCh1.Size = New System.Drawing.Size(86, 16)
        Me.lblPWRLCh1.TabIndex = 98
        Me.lblPWRLCh1.Text = "125"
        Me.lblMODBALCh1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMODBALCh1.Location = New System.Drawing.Point(105, 69)
        Me.lblMODBALCh1.Name = "lblMODBALCh1"
        Me.lblMODBALCh1.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblMODBALCh1.Size = New System.Drawing.Size(86, 16)
        Me.lblMODBALCh1.TabIndex = 82
        Me.lblMODBALCh1.Text = "125"
        Me.lblDevCh1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDevCh1.Location = New System.Drawing.Point(105, 52)
        Me.lblDevCh1.Name = "lblDevCh1"
        Me.lblDevCh1.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblDevCh1.Size = New System.Drawing.Size(86, 16)
        Me.lblDevCh1.TabIndex = 70
        Me.lblDevCh1.Text = "15"
        Me.lblPWRLCh2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPWRLCh2.Location = New System.Drawing.Point(198, 86)
        Me.lblPWRLCh2.Name = "lblPWRLCh2"
        Me.lblPWRLCh2.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRLCh2.Size = New System.Drawing.Size(86, 16)
        Me.lblPWRLCh2.TabIndex = 85
        Me.lblPWRLCh2.Text = "125"
        Me.lblMODBALCh2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMODBALCh2.Location = New System.Drawing.Point(198, 69)
        Me.lblMODBALCh2.Name = "lblMODBALCh2"
        Me.lblMODBALCh2.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblMODBALCh2.Size = New System.Drawing.Size(86, 16)
        Me.lblMODBALCh2.TabIndex = 83
        Me.lblMODBALCh2.Text = "125"
        Me.lblPWRHCh2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPWRHCh2.Location = New System.Drawing.Point(198, 103)
        Me.lblPWRHCh2.Name = "lblPWRHCh2"
        Me.lblPWRHCh2.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblPWRHCh2.Size = New System.Drawing.Size(86, 18)
        Me.lblPWRHCh2.TabIndex = 100
        Me.lblPWRHCh2.Text = "125"
        Me.lblDevCh2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDevCh2.Location = New System.Drawing.Point(198, 52)
        Me.lblDevCh2.Name = "lblDevCh2"
        Me.lblDevCh2.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.lblDevCh2.Size = New System.Drawing.Size(86, 16)
        Me.lblDevCh2.TabIndex = 71
        Me.lblDevCh2.Text = "15"
        Me.gbSumRadioID.Controls.Add(Me.tlpSumRadioID)
        Me.gbSumRadioID.Location = New System.Drawing.Point(3, -2)
        Me.gbSumRadioID.Name = "gbSumRadioID"
        Me.gbSumRadioID.Size = New System.Drawing.Size(320, 152)
        Me.gbSumRadioID.TabIndex = 190
        Me.gbSumRadioID.TabStop = False
        Me.gbSumRadioID.Text = "Radio ID:"
        Me.tlpSumRadioID.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.tlpSumRadioID.ColumnCount = 2
        Me.tlpSumRadioID.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.tlpSumRadioID.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSumRadioID.Controls.Add(Me.lblFirmware, 1, 7)
        Me.tlpSumRadioID.Controls.Add(Me.lblConnector, 1, 3)
        Me.tlpSumRadioID.Controls.Add(Me.lblSupplyVolts, 1, 6)
        Me.tlpSumRadioID.Controls.Add(Me.lblIFBandwidth, 1, 4)
        Me.tlpSumRadioID.Controls.Add(Me.lblMaxPow, 1, 5)
        Me.tlpSumRadioID.Controls.Add(Me.lblSN2, 1, 1)
        Me.tlpSumRadioID.Controls.Add(Me.lblModel2, 1, 0)
        Me.tlpSumRadioID.Controls.Add(Me.lblFreqRange, 1, 2)
        Me.tlpSumRadioID.Controls.Add(Me.lblFirmware2, 0, 7)
        Me.tlpSumRadioID.Controls.Add(Me.lblSupplyVolts2, 0, 6)
        Me.tlpSumRadioID.Controls.Add(Me.lblMaxPow2, 0, 5)
        Me.tlpSumRadioID.Controls.Add(Me.lblIFBandwidth2, 0, 4)
        Me.tlpSumRadioID.Controls.Add(Me.lblConnector2, 0, 3)
        Me.tlpSumRadioID.Controls.Add(Me.lblFreqRange2, 0, 2)
        Me.tlpSumRadioID.Controls.Add(Me.lblSN3, 0, 1)
        Me.tlpSumRadioID.Controls.Add(Me.lblModel3, 0, 0)
        Me.tlpSumRadioID.Location = New System.Drawing.Point(0, 13)
        Me.tlpSumRadioID.Name = "tlpSumRadioID"
        Me.tlpSumRadioID.RowCount = 8
        Me.tlpSumRadioID.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumRadioID.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumRadioID.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumRadioID.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumRadioID.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumRadioID.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumRadioID.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumRadioID.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSumRadioID.Size = New System.Drawing.Size(320, 139)
        Me.tlpSumRadioID.TabIndex = 186
        Me.lblFirmware.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFirmware.AutoSize = True
        Me.lblFirmware.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmware.Location = New System.Drawing.Point(160, 121)
        Me.lblFirmware.Name = "lblFirmware"
        Me.lblFirmware.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblFirmware.Size = New System.Drawing.Size(77, 15)
        Me.lblFirmware.TabIndex = 153
        Me.lblFirmware.Text = "lblFirmware"
        Me.lblConnector.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblConnector.AutoSize = True
        Me.lblConnector.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnector.Location = New System.Drawing.Point(160, 53)
        Me.lblConnector.Name = "lblConnector"
        Me.lblConnector.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblConnector.Size = New System.Drawing.Size(81, 15)
        Me.lblConnector.TabIndex = 66
        Me.lblConnector.Text = "lblConnector"
        Me.lblSupplyVolts.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSupplyVolts.AutoSize = True
        Me.lblSupplyVolts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplyVolts.Location = New System.Drawing.Point(160, 104)
        Me.lblSupplyVolts.Name = "lblSupplyVolts"
        Me.lblSupplyVolts.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblSupplyVolts.Size = New System.Drawing.Size(88, 15)
        Me.lblSupplyVolts.TabIndex = 71
        Me.lblSupplyVolts.Text = "lblSupplyVolts"
        Me.lblIFBandwidth.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblIFBandwidth.AutoSize = True
        Me.lblIFBandwidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIFBandwidth.Location = New System.Drawing.Point(160, 70)
        Me.lblIFBandwidth.Name = "lblIFBandwidth"
        Me.lblIFBandwidth.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblIFBandwidth.Size = New System.Drawing.Size(93, 15)
        Me.lblIFBandwidth.TabIndex = 75
        Me.lblIFBandwidth.Text = "lblIFBandwidth"
        Me.lblMaxPow.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMaxPow.AutoSize = True
        Me.lblMaxPow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxPow.Location = New System.Drawing.Point(160, 87)
        Me.lblMaxPow.Name = "lblMaxPow"
        Me.lblMaxPow.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblMaxPow.Size = New System.Drawing.Size(73, 15)
        Me.lblMaxPow.TabIndex = 73
        Me.lblMaxPow.Text = "lblMaxPow"
        Me.lblSN2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSN2.AutoSize = True
        Me.lblSN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSN2.Location = New System.Drawing.Point(160, 19)
        Me.lblSN2.Name = "lblSN2"
        Me.lblSN2.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblSN2.Size = New System.Drawing.Size(32, 15)
        Me.lblSN2.TabIndex = 62
        Me.lblSN2.Text = "SN:"
        Me.lblModel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblModel2.AutoSize = True
        Me.lblModel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModel2.Location = New System.Drawing.Point(160, 2)
        Me.lblModel2.Name = "lblModel2"
        Me.lblModel2.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblModel2.Size = New System.Drawing.Size(155, 15)
        Me.lblModel2.TabIndex = 49
        Me.lblModel2.Text = "Model:"
        Me.lblFreqRange.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFreqRange.AutoSize = True
        Me.lblFreqRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreqRange.Location = New System.Drawing.Point(160, 36)
        Me.lblFreqRange.Name = "lblFreqRange"
    End Sub
End Class
