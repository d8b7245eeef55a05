Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'rtbRXFreq_2
        '
        Me.rtbRXFreq_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbRXFreq_2.Location = New System.Drawing.Point(423, 107)
        Me.rtbRXFreq_2.MaxLength = 10
        Me.rtbRXFreq_2.Name = "rtbRXFreq_2"
        Me.rtbRXFreq_2.Size = New System.Drawing.Size(129, 26)
        Me.rtbRXFreq_2.TabIndex = 91
        Me.rtbRXFreq_2.Text = ""
        '
        'rtbRXFreq_1
        '
        Me.rtbRXFreq_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbRXFreq_1.Location = New System.Drawing.Point(423, 74)
        Me.rtbRXFreq_1.MaxLength = 10
        Me.rtbRXFreq_1.Name = "rtbRXFreq_1"
        Me.rtbRXFreq_1.Size = New System.Drawing.Size(129, 26)
        Me.rtbRXFreq_1.TabIndex = 90
        Me.rtbRXFreq_1.Text = ""
        '
        'rtbTXFreq_2
        '
        Me.rtbTXFreq_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTXFreq_2.Location = New System.Drawing.Point(194, 107)
        Me.rtbTXFreq_2.MaxLength = 10
        Me.rtbTXFreq_2.Name = "rtbTXFreq_2"
        Me.rtbTXFreq_2.Size = New System.Drawing.Size(129, 26)
        Me.rtbTXFreq_2.TabIndex = 83
        Me.rtbTXFreq_2.Text = ""
        '
        'rtbTXFreq_1
        '
        Me.rtbTXFreq_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTXFreq_1.Location = New System.Drawing.Point(194, 74)
        Me.rtbTXFreq_1.MaxLength = 10
        Me.rtbTXFreq_1.Name = "rtbTXFreq_1"
        Me.rtbTXFreq_1.Size = New System.Drawing.Size(129, 26)
        Me.rtbTXFreq_1.TabIndex = 82
        Me.rtbTXFreq_1.Tag = "D|0|90|"
        Me.rtbTXFreq_1.Text = ""
        '
        'tpGeneral
        '
        Me.tpGeneral.Controls.Add(Me.tlpPower)
        Me.tpGeneral.Controls.Add(Me.gbCOMNHIPWR)
        Me.tpGeneral.Controls.Add(Me.gbCOMNLOPWR)
        Me.tpGeneral.Controls.Add(Me.gbAudioInput)
        Me.tpGeneral.Controls.Add(Me.gbTestPin)
        Me.tpGeneral.Controls.Add(Me.gbRedLed)
        Me.tpGeneral.Controls.Add(Me.gbUartRate)
        Me.tpGeneral.Controls.Add(Me.gbGreenLed)
        Me.tpGeneral.Controls.Add(Me.gbABPinType)
        Me.tpGeneral.Controls.Add(Me.gbMonitorPol)
        Me.tpGeneral.Controls.Add(Me.gbRXDisc)
        Me.tpGeneral.Controls.Add(Me.gbAudioPA)
        Me.tpGeneral.Controls.Add(Me.gbHPF)
        Me.tpGeneral.Location = New System.Drawing.Point(4, 24)
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGeneral.Size = New System.Drawing.Size(758, 425)
        Me.tpGeneral.TabIndex = 1
        Me.tpGeneral.Text = "General"
        Me.tpGeneral.UseVisualStyleBackColor = True
        '
        'tlpPower
        '
        Me.tlpPower.AutoSize = True
        Me.tlpPower.BackColor = System.Drawing.Color.Transparent
        Me.tlpPower.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpPower.ColumnCount = 3
        Me.tlpPower.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpPower.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpPower.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpPower.Controls.Add(Me.lblPerChVal2, 2, 0)
        Me.tlpPower.Controls.Add(Me.rtbPWRLCh2, 2, 3)
        Me.tlpPower.Controls.Add(Me.lblPWRLCh, 0, 3)
        Me.tlpPower.Controls.Add(Me.rtbPWRLCh1, 1, 3)
        Me.tlpPower.Controls.Add(Me.lblPerChVal1, 1, 0)
        Me.tlpPower.Controls.Add(Me.rtbPWRHCh2, 2, 4)
        Me.tlpPower.Controls.Add(Me.rtbPWRHCh1, 1, 4)
        Me.tlpPower.Controls.Add(Me.Label24, 0, 4)
        Me.tlpPower.Controls.Add(Me.lblPerChVal, 0, 0)
        Me.tlpPower.Location = New System.Drawing.Point(422, 125)
        Me.tlpPower.Name = "tlpPower"
        Me.tlpPower.RowCount = 5
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpPower.Size = New System.Drawing.Size(230, 80)
        Me.tlpPower.TabIndex = 77
        Me.tlpPower.Tag = "D|0|10000|"
        '
        'lblPerChVal2
        '
        Me.lblPerChVal2.AutoSize = True
        Me.lblPerChVal2.Location = New System.Drawing.Point(178, 1)
        Me.lblPerChVal2.Name = "lblPerChVal2"
        Me.lblPerChVal2.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPerChVal2.Size = New System.Drawing.Size(27, 17)
        Me.lblPerChVal2.TabIndex = 74
        Me.lblPerChVal2.Text = "    B"
        '
        'rtbPWRLCh2
        '
        Me.rtbPWRLCh2.Location = New System.Drawing.Point(178, 24)
        Me.rtbPWRLCh2.MaxLength = 5
        Me.rtbPWRLCh2.Name = "rtbPWRLCh2"
        Me.rtbPWRLCh2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRLCh2.Size = New System.Drawing.Size(45, 21)
        Me.rtbPWRLCh2.TabIndex = 66
        Me.rtbPWRLCh2.Tag = "D|0|6|"
        Me.rtbPWRLCh2.Text = "125"
        '
        'lblPWRLCh
        '
        Me.lblPWRLCh.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPWRLCh.AutoSize = True
        Me.lblPWRLCh.Location = New System.Drawing.Point(4, 27)
        Me.lblPWRLCh.Name = "lblPWRLCh"
        Me.lblPWRLCh.Size = New System.Drawing.Size(86, 15)
        Me.lblPWRLCh.TabIndex = 80
        Me.lblPWRLCh.Text = "TX Low Power"
        '
        'rtbPWRLCh1
        '
        Me.rtbPWRLCh1.Location = New System.Drawing.Point(126, 24)
        Me.rtbPWRLCh1.MaxLength = 5
        Me.rtbPWRLCh1.Name = "rtbPWRLCh1"
        Me.rtbPWRLCh1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRLCh1.Size = New System.Drawing.Size(45, 21)
        Me.rtbPWRLCh1.TabIndex = 65
        Me.rtbPWRLCh1.Tag = "D|0|6|"
        Me.rtbPWRLCh1.Text = "125"
        '
        'lblPerChVal1
        '
        Me.lblPerChVal1.AutoSize = True
        Me.lblPerChVal1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPerChVal1.Location = New System.Drawing.Point(126, 1)
        Me.lblPerChVal1.Name = "lblPerChVal1"
        Me.lblPerChVal1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPerChVal1.Size = New System.Drawing.Size(45, 17)
        Me.lblPerChVal1.TabIndex = 0
        Me.lblPerChVal1.Text = "     A"
        '
        'rtbPWRHCh2
        '
        Me.rtbPWRHCh2.Location = New System.Drawing.Point(178, 52)
        Me.rtbPWRHCh2.MaxLength = 5
        Me.rtbPWRHCh2.Name = "rtbPWRHCh2"
        Me.rtbPWRHCh2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRHCh2.Size = New System.Drawing.Size(45, 21)
        Me.rtbPWRHCh2.TabIndex = 55
        Me.rtbPWRHCh2.Tag = "D|0|6|"
        Me.rtbPWRHCh2.Text = "125"
        '
        'rtbPWRHCh1
        '
        Me.rtbPWRHCh1.Location = New System.Drawing.Point(126, 52)
        Me.rtbPWRHCh1.MaxLength = 5
        Me.rtbPWRHCh1.Name = "rtbPWRHCh1"
        Me.rtbPWRHCh1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRHCh1.Size = New System.Drawing.Size(45, 21)
        Me.rtbPWRHCh1.TabIndex = 64
        Me.rtbPWRHCh1.Tag = "D|0|6|"
        Me.rtbPWRHCh1.Text = "125"
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(4, 56)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(89, 15)
        Me.Label24.TabIndex = 79
        Me.Label24.Text = "TX High Power"
        '
        'lblPerChVal
        '
        Me.lblPerChVal.AutoSize = True
        Me.lblPerChVal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPerChVal.Location = New System.Drawing.Point(4, 3)
        Me.lblPerChVal.Name = "lblPerChVal"
        Me.lblPerChVal.Size = New System.Drawing.Size(115, 15)
        Me.lblPerChVal.TabIndex = 0
        Me.lblPerChVal.Text = "Per Channel Values"
        '
        'gbCOMNHIPWR
        '
        Me.gbCOMNHIPWR.Controls.Add(Me.Label32)
        Me.gbCOMNHIPWR.Controls.Add(Me.hsCOMNHIPWR)
        Me.gbCOMNHIPWR.Controls.Add(Me.rtbCOMNHIPWR)
        Me.gbCOMNHIPWR.Location = New System.Drawing.Point(422, 61)
        Me.gbCOMNHIPWR.Name = "gbCOMNHIPWR"
        Me.gbCOMNHIPWR.Size = New System.Drawing.Size(333, 52)
        Me.gbCOMNHIPWR.TabIndex = 78
        Me.gbCOMNHIPWR.TabStop = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(3, 22)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(89, 15)
        Me.Label32.TabIndex = 49
        Me.Label32.Text = "TX High Power"
        '
        'hsCOMNHIPWR
        '
        Me.hsCOMNHIPWR.LargeChange = 50
        Me.hsCOMNHIPWR.Location = New System.Drawing.Point(101, 22)
        Me.hsCOMNHIPWR.Maximum = 649
        Me.hsCOMNHIPWR.Minimum = 50
        Me.hsCOMNHIPWR.Name = "hsCOMNHIPWR"
        Me.hsCOMNHIPWR.Size = New System.Drawing.Size(170, 15)
        Me.hsCOMNHIPWR.SmallChange = 10
        Me.hsCOMNHIPWR.TabIndex = 46
        Me.hsCOMNHIPWR.Value = 50
        '
        'rtbCOMNHIPWR
        '
        Me.rtbCOMNHIPWR.Location = New System.Drawing.Point(280, 17)
        Me.rtbCOMNHIPWR.MaxLength = 5
        Me.rtbCOMNHIPWR.Name = "rtbCOMNHIPWR"
        Me.rtbCOMNHIPWR.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbCOMNHIPWR.Size = New System.Drawing.Size(45, 21)
        Me.rtbCOMNHIPWR.TabIndex = 47
        Me.rtbCOMNHIPWR.Tag = "D|0.5|6|"
        Me.rtbCOMNHIPWR.Text = ""
        '
        'gbCOMNLOPWR
        '
        Me.gbCOMNLOPWR.Controls.Add(Me.Label31)
        Me.gbCOMNLOPWR.Controls.Add(Me.hsCOMNLOPWR)
        Me.gbCOMNLOPWR.Controls.Add(Me.rtbCOMNLOPWR)
        Me.gbCOMNLOPWR.Location = New System.Drawing.Point(422, 3)
        Me.gbCOMNLOPWR.Name = "gbCOMNLOPWR"
        Me.gbCOMNLOPWR.Size = New System.Drawing.Size(333, 52)
        Me.gbCOMNLOPWR.TabIndex = 79
        Me.gbCOMNLOPWR.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(3, 22)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(86, 15)
        Me.Label31.TabIndex = 48
        Me.Label31.Text = "TX Low Power"
        '
        'hsCOMNLOPWR
        '
        Me.hsCOMNLOPWR.LargeChange = 50
        Me.hsCOMNLOPWR.Location = New System.Drawing.Point(101, 22)
        Me.hsCOMNLOPWR.Maximum = 649
        Me.hsCOMNLOPWR.Minimum = 50
        Me.hsCOMNLOPWR.Name = "hsCOMNLOPWR"
        Me.hsCOMNLOPWR.Size = New System.Drawing.Size(170, 15)
        Me.hsCOMNLOPWR.SmallChange = 10
        Me.hsCOMNLOPWR.TabIndex = 46
        Me.hsCOMNLOPWR.Value = 50
        '
        'rtbCOMNLOPWR
        '
        Me.rtbCOMNLOPWR.Location = New System.Drawing.Point(280, 17)
        Me.rtbCOMNLOPWR.MaxLength = 5
        Me.rtbCOMNLOPWR.Name = "rtbCOMNLOPWR"
        Me.rtbCOMNLOPWR.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbCOMNLOPWR.Size = New System.Drawing.Size(45, 21)
        Me.rtbCOMNLOPWR.TabIndex = 47
        Me.rtbCOMNLOPWR.Tag = "D|0.5|6|"
        Me.rtbCOMNLOPWR.Text = ""
        '
        'gbAudioInput
        '
        Me.gbAudioInput.Controls.Add(Me.rbUnmute)
        Me.gbAudioInput.Controls.Add(Me.gbMicGain)
        Me.gbAudioInput.Controls.Add(Me.rbMute)
        Me.gbAudioInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAudioInput.Location = New System.Drawing.Point(694, 362)
        Me.gbAudioInput.Name = "gbAudioInput"
        Me.gbAudioInput.Size = New System.Drawing.Size(202, 52)
        Me.gbAudioInput.TabIndex = 19
        Me.gbAudioInput.TabStop = False
        Me.gbAudioInput.Text = "Audio Input"
        Me.gbAudioInput.Visible = False
        '
        'rbUnmute
        '
        Me.rbUnmute.AutoSize = True
        Me.rbUnmute.Location = New System.Drawing.Point(105, 19)
        Me.rbUnmute.Name = "rbUnmute"
        Me.rbUnmute.Size = New System.Drawing.Size(81, 17)
        Me.rbUnmute.TabIndex = 1
        Me.rbUnmute.TabStop = True
        Me.rbUnmute.Text = "Microphone"
        Me.rbUnmute.UseVisualStyleBackColor = True
        '
        'gbMicGain
        '
        Me.gbMicGain.Controls.Add(Me.rbMicGainLo)
        Me.gbMicGain.Controls.Add(Me.rbMicGainHi)
        Me.gbMicGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbMicGain.Location = New System.Drawing.Point(0, 15)
        Me.gbMicGain.Name = "gbMicGain"
        Me.gbMicGain.Size = New System.Drawing.Size(202, 52)
        Me.gbMicGain.TabIndex = 23
        Me.gbMicGain.TabStop = False
        Me.gbMicGain.Text = "Microphone Gain"
        Me.gbMicGain.Visible = False
        '
        'rbMicGainLo
        '
        Me.rbMicGainLo.AutoSize = True
        Me.rbMicGainLo.Location = New System.Drawing.Point(110, 19)
        Me.rbMicGainLo.Name = "rbMicGainLo"
        Me.rbMicGainLo.Size = New System.Drawing.Size(45, 17)
        Me.rbMicGainLo.TabIndex = 3
        Me.rbMicGainLo.TabStop = True
        Me.rbMicGainLo.Text = "Low"
        Me.rbMicGainLo.UseVisualStyleBackColor = True
        '
        'rbMicGainHi
        '
        Me.rbMicGainHi.AutoSize = True
        Me.rbMicGainHi.Location = New System.Drawing.Point(12, 19)
        Me.rbMicGainHi.Name = "rbMicGainHi"
        Me.rbMicGainHi.Size = New System.Drawing.Size(47, 17)
        Me.rbMicGainHi.TabIndex = 2
        Me.rbMicGainHi.TabStop = True
        Me.rbMicGainHi.Text = "High"
        Me.rbMicGainHi.UseVisualStyleBackColor = True
        '
        'rbMute
        '
        Me.rbMute.AutoSize = True
        Me.rbMute.Location = New System.Drawing.Point(12, 19)
        Me.rbMute.Name = "rbMute"
        Me.rbMute.Size = New System.Drawing.Size(55, 17)
        Me.rbMute.TabIndex = 0
        Me.rbMute.TabStop = True
        Me.rbMute.Text = "Aux In"
        Me.rbMute.UseVisualStyleBackColor = True
        '
        'gbTestPin
        '
        Me.gbTestPin.Controls.Add(Me.rbPTT_Pol_Lo)
        Me.gbTestPin.Controls.Add(Me.rbPTT_Pol_Hi)
        Me.gbTestPin.Location = New System.Drawing.Point(214, 3)
        Me.gbTestPin.Name = "gbTestPin"
        Me.gbTestPin.Size = New System.Drawing.Size(202, 52)
        Me.gbTestPin.TabIndex = 18
        Me.gbTestPin.TabStop = False
        Me.gbTestPin.Text = "Test Pin Input Logic Level (PTT)"
        '
        'rbPTT_Pol_Lo
        '
        Me.rbPTT_Pol_Lo.AutoSize = True
        Me.rbPTT_Pol_Lo.Location = New System.Drawing.Point(105, 20)
        Me.rbPTT_Pol_Lo.Name = "rbPTT_Pol_Lo"
        Me.rbPTT_Pol_Lo.Size = New System.Drawing.Size(82, 19)
        Me.rbPTT_Pol_Lo.TabIndex = 3
        Me.rbPTT_Pol_Lo.TabStop = True
        Me.rbPTT_Pol_Lo.Text = "Active Low"
        Me.rbPTT_Pol_Lo.UseVisualStyleBackColor = True
        '
        'rbPTT_Pol_Hi
        '
        Me.rbPTT_Pol_Hi.AutoSize = True
        Me.rbPTT_Pol_Hi.Location = New System.Drawing.Point(12, 20)
        Me.rbPTT_Pol_Hi.Name = "rbPTT_Pol_Hi"
        Me.rbPTT_Pol_Hi.Size = New System.Drawing.Size(85, 19)
        Me.rbPTT_Pol_Hi.TabIndex = 2
        Me.rbPTT_Pol_Hi.TabStop = True
        Me.rbPTT_Pol_Hi.Text = "Active High"
        Me.rbPTT_Pol_Hi.UseVisualStyleBackColor = True
        '
        'gbRedLed
        '
        Me.gbRedLed.Controls.Add(Me.rbTX)
        Me.gbRedLed.Controls.Add(Me.rbRdOff)
        Me.gbRedLed.Location = New System.Drawing.Point(214, 61)
        Me.gbRedLed.Name = "gbRedLed"
        Me.gbRedLed.Size = New System.Drawing.Size(202, 67)
        Me.gbRedLed.TabIndex = 7
        Me.gbRedLed.TabStop = False
        Me.gbRedLed.Text = "Red LED"
        '
        'rbTX
        '
        Me.rbTX.AutoSize = True
        Me.rbTX.Location = New System.Drawing.Point(12, 42)
        Me.rbTX.Name = "rbTX"
        Me.rbTX.Size = New System.Drawing.Size(40, 19)
        Me.rbTX.TabIndex = 3
        Me.rbTX.TabStop = True
        Me.rbTX.Text = "TX"
        Me.rbTX.UseVisualStyleBackColor = True
        '
        'rbRdOff
        '
        Me.rbRdOff.AutoSize = True
        Me.rbRdOff.Location = New System.Drawing.Point(12, 20)
        Me.rbRdOff.Name = "rbRdOff"
        Me.rbRdOff.Size = New System.Drawing.Size(40, 19)
        Me.rbRdOff.TabIndex = 2
        Me.rbRdOff.TabStop = True
        Me.rbRdOff.Text = "Off"
        Me.rbRdOff.UseVisualStyleBackColor = True
        '
        'gbUartRate
        '
        Me.gbUartRate.Controls.Add(Me.rbUart2400)
        Me.gbUartRate.Controls.Add(Me.rbUart4800)
        Me.gbUartRate.Controls.Add(Me.rbUart9600)
        Me.gbUartRate.Controls.Add(Me.rbUart19200)
        Me.gbUartRate.Controls.Add(Me.rbUart38400)
        Me.gbUartRate.Location = New System.Drawing.Point(6, 75)
        Me.gbUartRate.Name = "gbUartRate"
        Me.gbUartRate.Size = New System.Drawing.Size(202, 123)
        Me.gbUartRate.TabIndex = 17
        Me.gbUartRate.TabStop = False
        Me.gbUartRate.Text = "Comm Port Baud Rate"
        '
        'rbUart2400
        '
        Me.rbUart2400.AutoSize = True
        Me.rbUart2400.Location = New System.Drawing.Point(12, 99)
        Me.rbUart2400.Name = "rbUart2400"
        Me.rbUart2400.Size = New System.Drawing.Size(53, 19)
        Me.rbUart2400.TabIndex = 6
        Me.rbUart2400.TabStop = True
        Me.rbUart2400.Text = "2400"
        Me.rbUart2400.UseVisualStyleBackColor = True
        '
        'rbUart4800
        '
        Me.rbUart4800.AutoSize = True
        Me.rbUart4800.Location = New System.Drawing.Point(12, 79)
        Me.rbUart4800.Name = "rbUart4800"
        Me.rbUart4800.Size = New System.Drawing.Size(53, 19)
        Me.rbUart4800.TabIndex = 5
        Me.rbUart4800.TabStop = True
        Me.rbUart4800.Text = "4800"
        Me.rbUart4800.UseVisualStyleBackColor = True
        '
        'rbUart9600
        '
        Me.rbUart9600.AutoSize = True
        Me.rbUart9600.Location = New System.Drawing.Point(12, 60)
        Me.rbUart9600.Name = "rbUart9600"
        Me.rbUart9600.Size = New System.Drawing.Size(53, 19)
        Me.rbUart9600.TabIndex = 4
        Me.rbUart9600.TabStop = True
        Me.rbUart9600.Text = "9600"
        Me.rbUart9600.UseVisualStyleBackColor = True
        '
        'rbUart19200
        '
        Me.rbUart19200.AutoSize = True
        Me.rbUart19200.Location = New System.Drawing.Point(12, 40)
        Me.rbUart19200.Name = "rbUart19200"
        Me.rbUart19200.Size = New System.Drawing.Size(60, 19)
        Me.rbUart19200.TabIndex = 3
        Me.rbUart19200.TabStop = True
        Me.rbUart19200.Text = "19200"
        Me.rbUart19200.UseVisualStyleBackColor = True
        '
        'rbUart38400
        '
        Me.rbUart38400.AutoSize = True
        Me.rbUart38400.Location = New System.Drawing.Point(12, 20)
        Me.rbUart38400.Name = "rbUart38400"
        Me.rbUart38400.Size = New System.Drawing.Size(60, 19)
        Me.rbUart38400.TabIndex = 2
        Me.rbUart38400.TabStop = True
        Me.rbUart38400.Text = "38400"
        Me.rbUart38400.UseVisualStyleBackColor = True
        '
        'gbGreenLed
        '
        Me.gbGreenLed.Controls.Add(Me.rbRXData)
        Me.gbGreenLed.Controls.Add(Me.rbCarDet)
        Me.gbGreenLed.Controls.Add(Me.rbPowerOn)
        Me.gbGreenLed.Controls.Add(Me.rbGrOFF)
        Me.gbGreenLed.Controls.Add(Me.rbRXSynthLock)
        Me.gbGreenLed.Location = New System.Drawing.Point(214, 135)
        Me.gbGreenLed.Name = "gbGreenLed"
        Me.gbGreenLed.Size = New System.Drawing.Size(202, 120)
        Me.gbGreenLed.TabIndex = 13
        Me.gbGreenLed.TabStop = False
        Me.gbGreenLed.Text = "Green LED"
        '
        'rbRXData
        '
        Me.rbRXData.AutoSize = True
        Me.rbRXData.Location = New System.Drawing.Point(12, 95)
        Me.rbRXData.Name = "rbRXData"
        Me.rbRXData.Size = New System.Drawing.Size(71, 19)
        Me.rbRXData.TabIndex = 6
        Me.rbRXData.TabStop = True
        Me.rbRXData.Text = "RX Data"
        Me.rbRXData.UseVisualStyleBackColor = True
        '
        'rbCarDet
        '
        Me.rbCarDet.AutoSize = True
        Me.rbCarDet.Location = New System.Drawing.Point(12, 120)
        Me.rbCarDet.Name = "rbCarDet"
        Me.rbCarDet.Size = New System.Drawing.Size(100, 19)
        Me.rbCarDet.TabIndex = 4
        Me.rbCarDet.TabStop = True
        Me.rbCarDet.Text = "Carrier Detect"
        Me.rbCarDet.UseVisualStyleBackColor = True
        Me.rbCarDet.Visible = False
        '
        'rbPowerOn
        '
        Me.rbPowerOn.AutoSize = True
        Me.rbPowerOn.Location = New System.Drawing.Point(12, 45)
        Me.rbPowerOn.Name = "rbPowerOn"
        Me.rbPowerOn.Size = New System.Drawing.Size(79, 19)
        Me.rbPowerOn.TabIndex = 3
        Me.rbPowerOn.TabStop = True
        Me.rbPowerOn.Text = "Power On"
        Me.rbPowerOn.UseVisualStyleBackColor = True
        '
        'rbGrOFF
        '
        Me.rbGrOFF.AutoSize = True
        Me.rbGrOFF.Location = New System.Drawing.Point(12, 20)
        Me.rbGrOFF.Name = "rbGrOFF"
        Me.rbGrOFF.Size = New System.Drawing.Size(40, 19)
        Me.rbGrOFF.TabIndex = 2
        Me.rbGrOFF.TabStop = True
        Me.rbGrOFF.Text = "Off"
        Me.rbGrOFF.UseVisualStyleBackColor = True
        '
        'rbRXSynthLock
        '
        Me.rbRXSynthLock.AutoSize = True
        Me.rbRXSynthLock.Location = New System.Drawing.Point(12, 70)
        Me.rbRXSynthLock.Name = "rbRXSynthLock"
        Me.rbRXSynthLock.Size = New System.Drawing.Size(137, 19)
        Me.rbRXSynthLock.TabIndex = 5
        Me.rbRXSynthLock.TabStop = True
        Me.rbRXSynthLock.Text = "RX Synthesizer Lock"
        Me.rbRXSynthLock.UseVisualStyleBackColor = True
        '
        'gbABPinType
        '
        Me.gbABPinType.Controls.Add(Me.rbRNET)
        Me.gbABPinType.Controls.Add(Me.rbHiLoPwr)
        Me.gbABPinType.Location = New System.Drawing.Point(6, 3)
        Me.gbABPinType.Name = "gbABPinType"
        Me.gbABPinType.Size = New System.Drawing.Size(202, 66)
        Me.gbABPinType.TabIndex = 8
        Me.gbABPinType.TabStop = False
        Me.gbABPinType.Text = "A/B Input One or Two Channel"
        '
        'rbRNET
        '
        Me.rbRNET.Location = New System.Drawing.Point(12, 36)
        Me.rbRNET.Name = "rbRNET"
        Me.rbRNET.Size = New System.Drawing.Size(164, 26)
        Me.rbRNET.TabIndex = 3
        Me.rbRNET.TabStop = True
        Me.rbRNET.Text = "Channel A/B High Power"
        Me.rbRNET.UseVisualStyleBackColor = True
        '
        'rbHiLoPwr
        '
        Me.rbHiLoPwr.Location = New System.Drawing.Point(12, 15)
        Me.rbHiLoPwr.Name = "rbHiLoPwr"
        Me.rbHiLoPwr.Size = New System.Drawing.Size(175, 24)
        Me.rbHiLoPwr.TabIndex = 2
        Me.rbHiLoPwr.TabStop = True
        Me.rbHiLoPwr.Text = "Channel A High/Low Power"
        Me.rbHiLoPwr.UseVisualStyleBackColor = True
        '
        'gbMonitorPol
        '
        Me.gbMonitorPol.Controls.Add(Me.rbMonInputPolLo)
        Me.gbMonitorPol.Controls.Add(Me.rbMonInputPolHi)
        Me.gbMonitorPol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbMonitorPol.Location = New System.Drawing.Point(694, 347)
        Me.gbMonitorPol.Name = "gbMonitorPol"
        Me.gbMonitorPol.Size = New System.Drawing.Size(202, 52)
        Me.gbMonitorPol.TabIndex = 20
        Me.gbMonitorPol.TabStop = False
        Me.gbMonitorPol.Text = "Monitor Polarity"
        Me.gbMonitorPol.Visible = False
        '
        'rbMonInputPolLo
        '
        Me.rbMonInputPolLo.AutoSize = True
        Me.rbMonInputPolLo.Location = New System.Drawing.Point(110, 19)
        Me.rbMonInputPolLo.Name = "rbMonInputPolLo"
        Me.rbMonInputPolLo.Size = New System.Drawing.Size(78, 17)
        Me.rbMonInputPolLo.TabIndex = 3
        Me.rbMonInputPolLo.TabStop = True
        Me.rbMonInputPolLo.Text = "Active Low"
        Me.rbMonInputPolLo.UseVisualStyleBackColor = True
        '
        'rbMonInputPolHi
        '
        Me.rbMonInputPolHi.AutoSize = True
        Me.rbMonInputPolHi.Location = New System.Drawing.Point(12, 19)
        Me.rbMonInputPolHi.Name = "rbMonInputPolHi"
        Me.rbMonInputPolHi.Size = New System.Drawing.Size(80, 17)
        Me.rbMonInputPolHi.TabIndex = 2
        Me.rbMonInputPolHi.TabStop = True
        Me.rbMonInputPolHi.Text = "Active High"
        Me.rbMonInputPolHi.UseVisualStyleBackColor = True
        '
        'gbRXDisc
        '
        Me.gbRXDisc.Controls.Add(Me.rbDiscCoupDC)
        Me.gbRXDisc.Controls.Add(Me.rbDiscCoupAC)
        Me.gbRXDisc.Location = New System.Drawing.Point(694, 332)
        Me.gbRXDisc.Name = "gbRXDisc"
        Me.gbRXDisc.Size = New System.Drawing.Size(202, 52)
        Me.gbRXDisc.TabIndex = 7
        Me.gbRXDisc.TabStop = False
        Me.gbRXDisc.Text = "RX Discriminator Coupling"
        Me.gbRXDisc.Visible = False
        '
        'rbDiscCoupDC
        '
        Me.rbDiscCoupDC.AutoSize = True
        Me.rbDiscCoupDC.Location = New System.Drawing.Point(105, 20)
        Me.rbDiscCoupDC.Name = "rbDiscCoupDC"
        Me.rbDiscCoupDC.Size = New System.Drawing.Size(42, 19)
        Me.rbDiscCoupDC.TabIndex = 3
        Me.rbDiscCoupDC.TabStop = True
        Me.rbDiscCoupDC.Text = "DC"
        Me.rbDiscCoupDC.UseVisualStyleBackColor = True
        '
        'rbDiscCoupAC
        '
        Me.rbDiscCoupAC.AutoSize = True
        Me.rbDiscCoupAC.Location = New System.Drawing.Point(12, 20)
        Me.rbDiscCoupAC.Name = "rbDiscCoupAC"
        Me.rbDiscCoupAC.Size = New System.Drawing.Size(40, 19)
        Me.rbDiscCoupAC.TabIndex = 2
        Me.rbDiscCoupAC.TabStop = True
        Me.rbDiscCoupAC.Text = "AC"
        Me.rbDiscCoupAC.UseVisualStyleBackColor = True
        '
        'gbAudioPA
        '
        Me.gbAudioPA.Controls.Add(Me.rbAudioPAOff)
        Me.gbAudioPA.Controls.Add(Me.rbAudioPAOn)
        Me.gbAudioPA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbAudioPA.Location = New System.Drawing.Point(694, 319)
        Me.gbAudioPA.Name = "gbAudioPA"
        Me.gbAudioPA.Size = New System.Drawing.Size(202, 52)
        Me.gbAudioPA.TabIndex = 22
        Me.gbAudioPA.TabStop = False
        Me.gbAudioPA.Text = "Audio PA"
        Me.gbAudioPA.Visible = False
        '
        'rbAudioPAOff
        '
        Me.rbAudioPAOff.AutoSize = True
        Me.rbAudioPAOff.Location = New System.Drawing.Point(110, 19)
        Me.rbAudioPAOff.Name = "rbAudioPAOff"
        Me.rbAudioPAOff.Size = New System.Drawing.Size(39, 17)
        Me.rbAudioPAOff.TabIndex = 3
        Me.rbAudioPAOff.TabStop = True
        Me.rbAudioPAOff.Text = "Off"
        Me.rbAudioPAOff.UseVisualStyleBackColor = True
        '
        'rbAudioPAOn
        '
        Me.rbAudioPAOn.AutoSize = True
        Me.rbAudioPAOn.Location = New System.Drawing.Point(12, 19)
        Me.rbAudioPAOn.Name = "rbAudioPAOn"
        Me.rbAudioPAOn.Size = New System.Drawing.Size(39, 17)
        Me.rbAudioPAOn.TabIndex = 2
        Me.rbAudioPAOn.TabStop = True
        Me.rbAudioPAOn.Text = "On"
        Me.rbAudioPAOn.UseVisualStyleBackColor = True
        '
        'gbHPF
        '
        Me.gbHPF.Controls.Add(Me.rbHPF50)
        Me.gbHPF.Controls.Add(Me.rbHPF250)
        Me.gbHPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbHPF.Location = New System.Drawing.Point(694, 308)
        Me.gbHPF.Name = "gbHPF"
        Me.gbHPF.Size = New System.Drawing.Size(202, 52)
        Me.gbHPF.TabIndex = 24
        Me.gbHPF.TabStop = False
        Me.gbHPF.Text = "High Pass Filter"
        Me.gbHPF.Visible = False
        '
        'rbHPF50
        '
        Me.rbHPF50.AutoSize = True
        Me.rbHPF50.Location = New System.Drawing.Point(110, 19)
        Me.rbHPF50.Name = "rbHPF50"
        Me.rbHPF50.Size = New System.Drawing.Size(53, 17)
        Me.rbHPF50.TabIndex = 3
        Me.rbHPF50.TabStop = True
        Me.rbHPF50.Text = "50 Hz"
        Me.rbHPF50.UseVisualStyleBackColor = True
        '
        'rbHPF250
        '
        Me.rbHPF250.AutoSize = True
        Me.rbHPF250.Location = New System.Drawing.Point(12, 19)
        Me.rbHPF250.Name = "rbHPF250"
        Me.rbHPF250.Size = New System.Drawing.Size(59, 17)
        Me.rbHPF250.TabIndex = 2
        Me.rbHPF250.TabStop = True
        Me.rbHPF250.Text = "250 Hz"
        Me.rbHPF250.UseVisualStyleBackColor = True
        '
        'tpModem
        '
        Me.tpModem.Controls.Add(Me.gbFlowCntl)
        Me.tpModem.Controls.Add(Me.gbModemProtocol)
        Me.tpModem.Controls.Add(Me.gbStreaming)
        Me.tpModem.Controls.Add(Me.gbRalredorProt)
        Me.tpModem.Location = New System.Drawing.Point(4, 24)
        Me.tpModem.Name = "tpModem"
        Me.tpModem.Padding = New System.Windows.Forms.Padding(3)
        Me.tpModem.Size = New System.Drawing.Size(758, 425)
        Me.tpModem.TabIndex = 5
        Me.tpModem.Text = "Modem"
        Me.tpModem.UseVisualStyleBackColor = True
        '
        'gbFlowCntl
        '
        Me.gbFlowCntl.Controls.Add(Me.rbFloCntlXonXoff)
        Me.gbFlowCntl.Controls.Add(Me.rbFloCntlHw)
        Me.gbFlowCntl.Controls.Add(Me.rbFloCntlNone)
        Me.gbFlowCntl.Location = New System.Drawing.Point(2, 243)
        Me.gbFlowCntl.Name = "gbFlowCntl"
        Me.gbFlowCntl.Size = New System.Drawing.Size(242, 91)
        Me.gbFlowCntl.TabIndex = 17
        Me.gbFlowCntl.TabStop = False
        Me.gbFlowCntl.Text = "Flow Control"
        '
        'rbFloCntlXonXoff
        '
        Me.rbFloCntlXonXoff.AutoSize = True
        Me.rbFloCntlXonXoff.Location = New System.Drawing.Point(12, 63)
        Me.rbFloCntlXonXoff.Name = "rbFloCntlXonXoff"
        Me.rbFloCntlXonXoff.Size = New System.Drawing.Size(71, 19)
        Me.rbFloCntlXonXoff.TabIndex = 4
        Me.rbFloCntlXonXoff.TabStop = True
        Me.rbFloCntlXonXoff.Text = "Xon/Xoff"
        Me.rbFloCntlXonXoff.UseVisualStyleBackColor = True
        '
        'rbFloCntlHw
        '
        Me.rbFloCntlHw.AutoSize = True
        Me.rbFloCntlHw.Location = New System.Drawing.Point(12, 42)
        Me.rbFloCntlHw.Name = "rbFloCntlHw"
        Me.rbFloCntlHw.Size = New System.Drawing.Size(79, 19)
        Me.rbFloCntlHw.TabIndex = 3
        Me.rbFloCntlHw.TabStop = True
        Me.rbFloCntlHw.Text = "Hardware"
        Me.rbFloCntlHw.UseVisualStyleBackColor = True
        '
        'rbFloCntlNone
        '
        Me.rbFloCntlNone.AutoSize = True
        Me.rbFloCntlNone.Location = New System.Drawing.Point(12, 20)
        Me.rbFloCntlNone.Name = "rbFloCntlNone"
        Me.rbFloCntlNone.Size = New System.Drawing.Size(55, 19)
        Me.rbFloCntlNone.TabIndex = 2
        Me.rbFloCntlNone.TabStop = True
        Me.rbFloCntlNone.Text = "None"
        Me.rbFloCntlNone.UseVisualStyleBackColor = True
        '
        'gbModemProtocol
        '
        Me.gbModemProtocol.Controls.Add(Me.Label18)
        Me.gbModemProtocol.Controls.Add(Me.rbSQUARE_GEN)
        Me.gbModemProtocol.Controls.Add(Me.rbLowLatPro)
        Me.gbModemProtocol.Controls.Add(Me.rbBER)
        Me.gbModemProtocol.Controls.Add(Me.rbTestPinModePacket)
        Me.gbModemProtocol.Controls.Add(Me.rbTXCarrierMode)
        Me.gbModemProtocol.Controls.Add(Me.rbRalredorProt)
        Me.gbModemProtocol.Controls.Add(Me.rbStrProt)
        Me.gbModemProtocol.Location = New System.Drawing.Point(2, 3)
        Me.gbModemProtocol.Name = "gbModemProtocol"
        Me.gbModemProtocol.Size = New System.Drawing.Size(242, 236)
        Me.gbModemProtocol.TabIndex = 0
        Me.gbModemProtocol.TabStop = False
        Me.gbModemProtocol.Text = "Modem Protocol"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(3, 117)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(153, 15)
        Me.Label18.TabIndex = 85
        Me.Label18.Text = "Test Patterns (Via Test Pin)"
        '
        'rbSQUARE_GEN
        '
        Me.rbSQUARE_GEN.AutoSize = True
        Me.rbSQUARE_GEN.Location = New System.Drawing.Point(6, 185)
        Me.rbSQUARE_GEN.Name = "rbSQUARE_GEN"
        Me.rbSQUARE_GEN.Size = New System.Drawing.Size(156, 19)
        Me.rbSQUARE_GEN.TabIndex = 84
        Me.rbSQUARE_GEN.TabStop = True
        Me.rbSQUARE_GEN.Text = "Square Wave Generator"
        Me.rbSQUARE_GEN.UseVisualStyleBackColor = True
        '
        'rbLowLatPro
        '
        Me.rbLowLatPro.AutoSize = True
        Me.rbLowLatPro.Location = New System.Drawing.Point(6, 20)
        Me.rbLowLatPro.Name = "rbLowLatPro"
        Me.rbLowLatPro.Size = New System.Drawing.Size(211, 19)
        Me.rbLowLatPro.TabIndex = 4
        Me.rbLowLatPro.TabStop = True
        Me.rbLowLatPro.Text = "Low Latency Protocol with no CRC"
        Me.rbLowLatPro.UseVisualStyleBackColor = True
        '
        'rbBER
        '
        Me.rbBER.AutoSize = True
        Me.rbBER.Location = New System.Drawing.Point(6, 135)
        Me.rbBER.Name = "rbBER"
        Me.rbBER.Size = New System.Drawing.Size(134, 19)
        Me.rbBER.TabIndex = 3
        Me.rbBER.TabStop = True
        Me.rbBER.Text = "Bit Error Rate (BER)"
        Me.rbBER.UseVisualStyleBackColor = True
        '
        'rbTestPinModePacket
        '
        Me.rbTestPinModePacket.AutoSize = True
        Me.rbTestPinModePacket.Location = New System.Drawing.Point(6, 160)
        Me.rbTestPinModePacket.Name = "rbTestPinModePacket"
        Me.rbTestPinModePacket.Size = New System.Drawing.Size(120, 19)
        Me.rbTestPinModePacket.TabIndex = 83
        Me.rbTestPinModePacket.TabStop = True
        Me.rbTestPinModePacket.Text = "Send Test Packet"
        Me.rbTestPinModePacket.UseVisualStyleBackColor = True
        '
        'rbTXCarrierMode
        '
        Me.rbTXCarrierMode.AutoSize = True
        Me.rbTXCarrierMode.Location = New System.Drawing.Point(6, 211)
        Me.rbTXCarrierMode.Name = "rbTXCarrierMode"
        Me.rbTXCarrierMode.Size = New System.Drawing.Size(115, 19)
        Me.rbTXCarrierMode.TabIndex = 78
        Me.rbTXCarrierMode.TabStop = True
        Me.rbTXCarrierMode.Text = "TX Carrier Mode"
        Me.rbTXCarrierMode.UseVisualStyleBackColor = True
        '
        'rbRalredorProt
        '
        Me.rbRalredorProt.AutoSize = True
        Me.rbRalredorProt.Location = New System.Drawing.Point(6, 70)
        Me.rbRalredorProt.Name = "rbRalredorProt"
        Me.rbRalredorProt.Size = New System.Drawing.Size(147, 19)
        Me.rbRalredorProt.TabIndex = 2
        Me.rbRalredorProt.TabStop = True
        Me.rbRalredorProt.Text = "Protocol 2.00 (Legacy)"
        Me.rbRalredorProt.UseVisualStyleBackColor = True
        '
        'rbStrProt
        '
        Me.rbStrProt.AutoSize = True
        Me.rbStrProt.Location = New System.Drawing.Point(6, 45)
        Me.rbStrProt.Name = "rbStrProt"
        Me.rbStrProt.Size = New System.Drawing.Size(167, 19)
        Me.rbStrProt.TabIndex = 0
        Me.rbStrProt.TabStop = True
        Me.rbStrProt.Text = "Virtual Streaming Protocol"
        Me.rbStrProt.UseVisualStyleBackColor = True
        '
        'gbStreaming
        '
        Me.gbStreaming.Controls.Add(Me.lblFSW)
        Me.gbStreaming.Controls.Add(Me.Label2)
        Me.gbStreaming.Controls.Add(Me.lbl_n_Sym_FSW)
        Me.gbStreaming.Controls.Add(Me.cbFSW)
        Me.gbStreaming.Controls.Add(Me.Label17)
        Me.gbStreaming.Location = New System.Drawing.Point(3, 335)
        Me.gbStreaming.Name = "gbStreaming"
        Me.gbStreaming.Size = New System.Drawing.Size(242, 83)
        Me.gbStreaming.TabIndex = 4
        Me.gbStreaming.TabStop = False
        Me.gbStreaming.Text = "Streaming"
        Me.gbStreaming.Visible = False
        '
        'lblFSW
        '
        Me.lblFSW.AutoSize = True
        Me.lblFSW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFSW.Location = New System.Drawing.Point(146, 62)
        Me.lblFSW.Name = "lblFSW"
        Me.lblFSW.Size = New System.Drawing.Size(46, 15)
        Me.lblFSW.TabIndex = 164
        Me.lblFSW.Text = "lblFSW"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 37)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Number of symbols in Frame Sync Word:"
        '
        'lbl_n_Sym_FSW
        '
        Me.lbl_n_Sym_FSW.AutoSize = True
        Me.lbl_n_Sym_FSW.Location = New System.Drawing.Point(146, 28)
        Me.lbl_n_Sym_FSW.Name = "lbl_n_Sym_FSW"
        Me.lbl_n_Sym_FSW.Size = New System.Drawing.Size(21, 15)
        Me.lbl_n_Sym_FSW.TabIndex = 19
        Me.lbl_n_Sym_FSW.Text = "10"
        '
        'cbFSW
        '
        Me.cbFSW.Enabled = False
        Me.cbFSW.Items.AddRange(New Object() {"0CDF59", "223749F25B1B"})
        Me.cbFSW.Location = New System.Drawing.Point(9, 90)
        Me.cbFSW.Name = "cbFSW"
        Me.cbFSW.Size = New System.Drawing.Size(208, 23)
        Me.cbFSW.TabIndex = 17
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 15)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Frame Sync Word"
        '
        'gbRalredorProt
        '
        Me.gbRalredorProt.Controls.Add(Me.GroupBox21)
        Me.gbRalredorProt.Controls.Add(Me.GroupBox20)
        Me.gbRalredorProt.Controls.Add(Me.GroupBox19)
        Me.gbRalredorProt.Controls.Add(Me.GroupBox18)
        Me.gbRalredorProt.Location = New System.Drawing.Point(248, 3)
        Me.gbRalredorProt.Name = "gbRalredorProt"
        Me.gbRalredorProt.Size = New System.Drawing.Size(280, 364)
        Me.gbRalredorProt.TabIndex = 1
        Me.gbRalredorProt.TabStop = False
        Me.gbRalredorProt.Text = "Protocol 2.00"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.rtbRP_PartPacketTimeOut)
        Me.GroupBox21.Controls.Add(Me.rtbRP_DeadCarBefrSymSync)
        Me.GroupBox21.Controls.Add(Me.Label20)
        Me.GroupBox21.Controls.Add(Me.Label21)
        Me.GroupBox21.Controls.Add(Me.rtbRP_TimeOutTime)
        Me.GroupBox21.Controls.Add(Me.rtbRP_MsgRtyLim)
        Me.GroupBox21.Controls.Add(Me.lblRetLim)
        Me.GroupBox21.Controls.Add(Me.lblTimeOutTime)
        Me.GroupBox21.Controls.Add(Me.chkAckReqd)
        Me.GroupBox21.Location = New System.Drawing.Point(3, 218)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(273, 139)
        Me.GroupBox21.TabIndex = 4
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Configuration:"
        '
        'rtbRP_PartPacketTimeOut
        '
        Me.rtbRP_PartPacketTimeOut.Location = New System.Drawing.Point(220, 112)
        Me.rtbRP_PartPacketTimeOut.MaxLength = 3
        Me.rtbRP_PartPacketTimeOut.Name = "rtbRP_PartPacketTimeOut"
        Me.rtbRP_PartPacketTimeOut.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_PartPacketTimeOut.TabIndex = 25
        Me.rtbRP_PartPacketTimeOut.Tag = "D|1|255|"
        Me.rtbRP_PartPacketTimeOut.Text = ""
        '
        'rtbRP_DeadCarBefrSymSync
        '
        Me.rtbRP_DeadCarBefrSymSync.Location = New System.Drawing.Point(220, 87)
        Me.rtbRP_DeadCarBefrSymSync.MaxLength = 3
        Me.rtbRP_DeadCarBefrSymSync.Name = "rtbRP_DeadCarBefrSymSync"
        Me.rtbRP_DeadCarBefrSymSync.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_DeadCarBefrSymSync.TabIndex = 24
        Me.rtbRP_DeadCarBefrSymSync.Tag = "D|0|255|"
        Me.rtbRP_DeadCarBefrSymSync.Text = ""
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(5, 89)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(189, 15)
        Me.Label20.TabIndex = 23
        Me.Label20.Text = "Dead Carrier Before Symbol Sync"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(5, 114)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(135, 15)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "Partial Packet Time Out"
        '
        'rtbRP_TimeOutTime
        '
        Me.rtbRP_TimeOutTime.Location = New System.Drawing.Point(220, 61)
        Me.rtbRP_TimeOutTime.MaxLength = 3
        Me.rtbRP_TimeOutTime.Name = "rtbRP_TimeOutTime"
        Me.rtbRP_TimeOutTime.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_TimeOutTime.TabIndex = 21
        Me.rtbRP_TimeOutTime.Tag = "D|1|255|"
        Me.rtbRP_TimeOutTime.Text = ""
        '
        'rtbRP_MsgRtyLim
        '
        Me.rtbRP_MsgRtyLim.Location = New System.Drawing.Point(220, 37)
        Me.rtbRP_MsgRtyLim.MaxLength = 3
        Me.rtbRP_MsgRtyLim.Name = "rtbRP_MsgRtyLim"
        Me.rtbRP_MsgRtyLim.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_MsgRtyLim.TabIndex = 20
        Me.rtbRP_MsgRtyLim.Tag = "D|1|255|"
        Me.rtbRP_MsgRtyLim.Text = ""
        '
        'lblRetLim
        '
        Me.lblRetLim.AutoSize = True
        Me.lblRetLim.Location = New System.Drawing.Point(28, 39)
        Me.lblRetLim.Name = "lblRetLim"
        Me.lblRetLim.Size = New System.Drawing.Size(119, 15)
        Me.lblRetLim.TabIndex = 19
        Me.lblRetLim.Text = "Message Retry Limit"
        '
        'lblTimeOutTime
        '
        Me.lblTimeOutTime.AutoSize = True
        Me.lblTimeOutTime.Location = New System.Drawing.Point(28, 63)
        Me.lblTimeOutTime.Name = "lblTimeOutTime"
        Me.lblTimeOutTime.Size = New System.Drawing.Size(88, 15)
        Me.lblTimeOutTime.TabIndex = 18
        Me.lblTimeOutTime.Text = "Time Out Time"
        '
        'chkAckReqd
        '
        Me.chkAckReqd.AutoSize = True
        Me.chkAckReqd.Location = New System.Drawing.Point(8, 17)
        Me.chkAckReqd.Name = "chkAckReqd"
        Me.chkAckReqd.Size = New System.Drawing.Size(219, 19)
        Me.chkAckReqd.TabIndex = 2
        Me.chkAckReqd.Text = "Acknowledgment Required after TX"
        Me.chkAckReqd.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.rtbRP_SUBUNIT_MASK)
        Me.GroupBox20.Controls.Add(Me.rtbRP_UNIT_MASK)
        Me.GroupBox20.Controls.Add(Me.rtbRP_GROUP_MASK)
        Me.GroupBox20.Controls.Add(Me.rtbRP_SYSTEM_MASK)
        Me.GroupBox20.Controls.Add(Me.Label13)
        Me.GroupBox20.Controls.Add(Me.Label14)
        Me.GroupBox20.Controls.Add(Me.Label15)
        Me.GroupBox20.Controls.Add(Me.Label16)
        Me.GroupBox20.Location = New System.Drawing.Point(3, 138)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(273, 77)
        Me.GroupBox20.TabIndex = 3
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Protocol Mask"
        '
        'rtbRP_SUBUNIT_MASK
        '
        Me.rtbRP_SUBUNIT_MASK.Location = New System.Drawing.Point(200, 49)
        Me.rtbRP_SUBUNIT_MASK.MaxLength = 3
        Me.rtbRP_SUBUNIT_MASK.Name = "rtbRP_SUBUNIT_MASK"
        Me.rtbRP_SUBUNIT_MASK.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_SUBUNIT_MASK.TabIndex = 17
        Me.rtbRP_SUBUNIT_MASK.Tag = "D|0|255|"
        Me.rtbRP_SUBUNIT_MASK.Text = ""
        '
        'rtbRP_UNIT_MASK
        '
        Me.rtbRP_UNIT_MASK.Location = New System.Drawing.Point(141, 49)
        Me.rtbRP_UNIT_MASK.MaxLength = 3
        Me.rtbRP_UNIT_MASK.Name = "rtbRP_UNIT_MASK"
        Me.rtbRP_UNIT_MASK.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_UNIT_MASK.TabIndex = 16
        Me.rtbRP_UNIT_MASK.Tag = "D|0|255|"
        Me.rtbRP_UNIT_MASK.Text = ""
        '
        'rtbRP_GROUP_MASK
        '
        Me.rtbRP_GROUP_MASK.Location = New System.Drawing.Point(81, 49)
        Me.rtbRP_GROUP_MASK.MaxLength = 3
        Me.rtbRP_GROUP_MASK.Name = "rtbRP_GROUP_MASK"
        Me.rtbRP_GROUP_MASK.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_GROUP_MASK.TabIndex = 15
        Me.rtbRP_GROUP_MASK.Tag = "D|0|255|"
        Me.rtbRP_GROUP_MASK.Text = ""
        '
        'rtbRP_SYSTEM_MASK
        '
        Me.rtbRP_SYSTEM_MASK.Location = New System.Drawing.Point(18, 49)
        Me.rtbRP_SYSTEM_MASK.MaxLength = 3
        Me.rtbRP_SYSTEM_MASK.Name = "rtbRP_SYSTEM_MASK"
        Me.rtbRP_SYSTEM_MASK.Size = New System.Drawing.Size(47, 21)
        Me.rtbRP_SYSTEM_MASK.TabIndex = 14
        Me.rtbRP_SYSTEM_MASK.Tag = "D|0|255|"
        Me.rtbRP_SYSTEM_MASK.Text = ""
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(83, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 36)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Group Mask:"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(141, 17)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 36)
    End Sub
End Class
