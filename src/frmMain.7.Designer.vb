Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.GroupBox25.Controls.Add(Me.rtbBandwidth)
        Me.GroupBox25.Controls.Add(Me.rbBW_W)
        Me.GroupBox25.Controls.Add(Me.rbBW_N)
        Me.GroupBox25.Controls.Add(Me.rbBW_S)
        Me.GroupBox25.Location = New System.Drawing.Point(285, 19)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(84, 144)
        Me.GroupBox25.TabIndex = 1
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Bandwidth"
        '
        'lbl_Bandwidth
        '
        Me.lbl_Bandwidth.AutoSize = True
        Me.lbl_Bandwidth.Location = New System.Drawing.Point(58, 113)
        Me.lbl_Bandwidth.Name = "lbl_Bandwidth"
        Me.lbl_Bandwidth.Size = New System.Drawing.Size(14, 15)
        Me.lbl_Bandwidth.TabIndex = 53
        Me.lbl_Bandwidth.Text = "?"
        '
        'rbBW_Other
        '
        Me.rbBW_Other.AutoSize = True
        Me.rbBW_Other.Location = New System.Drawing.Point(16, 85)
        Me.rbBW_Other.Name = "rbBW_Other"
        Me.rbBW_Other.Size = New System.Drawing.Size(55, 19)
        Me.rbBW_Other.TabIndex = 17
        Me.rbBW_Other.TabStop = True
        Me.rbBW_Other.Text = "Other"
        Me.rbBW_Other.UseVisualStyleBackColor = True
        '
        'rtbBandwidth
        '
        Me.rtbBandwidth.Location = New System.Drawing.Point(16, 110)
        Me.rtbBandwidth.MaxLength = 2
        Me.rtbBandwidth.Name = "rtbBandwidth"
        Me.rtbBandwidth.Size = New System.Drawing.Size(36, 21)
        Me.rtbBandwidth.TabIndex = 11
        Me.rtbBandwidth.Text = ""
        '
        'rbBW_W
        '
        Me.rbBW_W.AutoSize = True
        Me.rbBW_W.Location = New System.Drawing.Point(16, 62)
        Me.rbBW_W.Name = "rbBW_W"
        Me.rbBW_W.Size = New System.Drawing.Size(36, 19)
        Me.rbBW_W.TabIndex = 16
        Me.rbBW_W.TabStop = True
        Me.rbBW_W.Text = "W"
        Me.rbBW_W.UseVisualStyleBackColor = True
        '
        'rbBW_N
        '
        Me.rbBW_N.AutoSize = True
        Me.rbBW_N.Location = New System.Drawing.Point(16, 39)
        Me.rbBW_N.Name = "rbBW_N"
        Me.rbBW_N.Size = New System.Drawing.Size(34, 19)
        Me.rbBW_N.TabIndex = 15
        Me.rbBW_N.TabStop = True
        Me.rbBW_N.Text = "N"
        Me.rbBW_N.UseVisualStyleBackColor = True
        '
        'rbBW_S
        '
        Me.rbBW_S.AutoSize = True
        Me.rbBW_S.Location = New System.Drawing.Point(16, 16)
        Me.rbBW_S.Name = "rbBW_S"
        Me.rbBW_S.Size = New System.Drawing.Size(33, 19)
        Me.rbBW_S.TabIndex = 14
        Me.rbBW_S.TabStop = True
        Me.rbBW_S.Text = "S"
        Me.rbBW_S.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbUHF4)
        Me.GroupBox5.Controls.Add(Me.rbUHF3)
        Me.GroupBox5.Controls.Add(Me.rbVHF2)
        Me.GroupBox5.Controls.Add(Me.rbVHF1)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(93, 126)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "BAND"
        '
        'rbUHF4
        '
        Me.rbUHF4.AutoSize = True
        Me.rbUHF4.Location = New System.Drawing.Point(15, 85)
        Me.rbUHF4.Name = "rbUHF4"
        Me.rbUHF4.Size = New System.Drawing.Size(74, 19)
        Me.rbUHF4.TabIndex = 3
        Me.rbUHF4.TabStop = True
        Me.rbUHF4.Text = "UHF 460"
        Me.rbUHF4.UseVisualStyleBackColor = True
        '
        'rbUHF3
        '
        Me.rbUHF3.AutoSize = True
        Me.rbUHF3.Location = New System.Drawing.Point(15, 62)
        Me.rbUHF3.Name = "rbUHF3"
        Me.rbUHF3.Size = New System.Drawing.Size(74, 19)
        Me.rbUHF3.TabIndex = 2
        Me.rbUHF3.TabStop = True
        Me.rbUHF3.Text = "UHF 360"
        Me.rbUHF3.UseVisualStyleBackColor = True
        '
        'rbVHF2
        '
        Me.rbVHF2.AutoSize = True
        Me.rbVHF2.Location = New System.Drawing.Point(15, 39)
        Me.rbVHF2.Name = "rbVHF2"
        Me.rbVHF2.Size = New System.Drawing.Size(72, 19)
        Me.rbVHF2.TabIndex = 1
        Me.rbVHF2.TabStop = True
        Me.rbVHF2.Text = "VHF 260"
        Me.rbVHF2.UseVisualStyleBackColor = True
        '
        'rbVHF1
        '
        Me.rbVHF1.AutoSize = True
        Me.rbVHF1.Location = New System.Drawing.Point(15, 16)
        Me.rbVHF1.Name = "rbVHF1"
        Me.rbVHF1.Size = New System.Drawing.Size(72, 19)
        Me.rbVHF1.TabIndex = 0
        Me.rbVHF1.TabStop = True
        Me.rbVHF1.Text = "VHF 160"
        Me.rbVHF1.UseVisualStyleBackColor = True
        '
        'lblSN
        '
        Me.lblSN.AutoSize = True
        Me.lblSN.Location = New System.Drawing.Point(195, 24)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(82, 13)
        Me.lblSN.TabIndex = 61
        Me.lblSN.Text = "SN: 000000000"
        '
        'panSplash
        '
        Me.panSplash.Controls.Add(Me.lblWelcome)
        Me.panSplash.Controls.Add(Me.lblcpyrt)
        Me.panSplash.Controls.Add(Me.TableLayoutPanel5)
        Me.panSplash.Location = New System.Drawing.Point(0, 0)
        Me.panSplash.Name = "panSplash"
        Me.panSplash.Size = New System.Drawing.Size(770, 492)
        Me.panSplash.TabIndex = 64
        '
        'lblWelcome
        '
        Me.lblWelcome.AutoSize = True
        Me.lblWelcome.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcome.Location = New System.Drawing.Point(234, 170)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(334, 96)
        Me.lblWelcome.TabIndex = 62
        Me.lblWelcome.Text = "Welcome to the RALREDOR DTXP-PCPS." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please have the u" & _
    "nit turned on to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "prepare for establishing a serial link" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "when we go to" & _
    " the next screen.  "
        '
        'lblcpyrt
        '
        Me.lblcpyrt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblcpyrt.AutoSize = True
        Me.lblcpyrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcpyrt.Location = New System.Drawing.Point(18, 444)
        Me.lblcpyrt.Name = "lblcpyrt"
        Me.lblcpyrt.Size = New System.Drawing.Size(219, 15)
        Me.lblcpyrt.TabIndex = 63
        Me.lblcpyrt.Text = "(c) 2011 RALREDOR, Inc.  Anytown, USA"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.06189!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 61.93811!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.cmdProgCfg, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.cmdProgRadio, 0, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(455, 27)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(297, 27)
        Me.TableLayoutPanel5.TabIndex = 61
        '
        'cmdProgCfg
        '
        Me.cmdProgCfg.AutoSize = True
        Me.cmdProgCfg.Location = New System.Drawing.Point(113, 0)
        Me.cmdProgCfg.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdProgCfg.Name = "cmdProgCfg"
        Me.cmdProgCfg.Size = New System.Drawing.Size(184, 27)
        Me.cmdProgCfg.TabIndex = 37
        Me.cmdProgCfg.Text = "Programmer Configuration"
        Me.cmdProgCfg.UseVisualStyleBackColor = True
        '
        'cmdProgRadio
        '
        Me.cmdProgRadio.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdProgRadio.AutoSize = True
        Me.cmdProgRadio.Location = New System.Drawing.Point(20, 0)
        Me.cmdProgRadio.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdProgRadio.Name = "cmdProgRadio"
        Me.cmdProgRadio.Size = New System.Drawing.Size(93, 27)
        Me.cmdProgRadio.TabIndex = 36
        Me.cmdProgRadio.Text = "Read Radio"
        Me.cmdProgRadio.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.cmdTX_RX, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdMonitor, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdCommitROM, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdClone, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdReadRadio, 4, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(309, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(461, 27)
        Me.TableLayoutPanel2.TabIndex = 100
        '
        'cmdTX_RX
        '
        Me.cmdTX_RX.AutoSize = True
        Me.cmdTX_RX.Location = New System.Drawing.Point(0, 0)
        Me.cmdTX_RX.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdTX_RX.Name = "cmdTX_RX"
        Me.cmdTX_RX.Size = New System.Drawing.Size(84, 27)
        Me.cmdTX_RX.TabIndex = 36
        Me.cmdTX_RX.Text = "Receiving"
        Me.cmdTX_RX.UseVisualStyleBackColor = True
        '
        'cmdMonitor
        '
        Me.cmdMonitor.AutoSize = True
        Me.cmdMonitor.Location = New System.Drawing.Point(84, 0)
        Me.cmdMonitor.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdMonitor.Name = "cmdMonitor"
        Me.cmdMonitor.Size = New System.Drawing.Size(84, 27)
        Me.cmdMonitor.TabIndex = 37
        Me.cmdMonitor.Text = "Monitor"
        Me.cmdMonitor.UseVisualStyleBackColor = True
        '
        'cmdCommitROM
        '
        Me.cmdCommitROM.AutoSize = True
        Me.cmdCommitROM.Location = New System.Drawing.Point(263, 0)
        Me.cmdCommitROM.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdCommitROM.Name = "cmdCommitROM"
        Me.cmdCommitROM.Size = New System.Drawing.Size(105, 27)
        Me.cmdCommitROM.TabIndex = 40
        Me.cmdCommitROM.Text = "Update Radio"
        Me.cmdCommitROM.UseVisualStyleBackColor = True
        '
        'cmdClone
        '
        Me.cmdClone.AutoSize = True
        Me.cmdClone.Location = New System.Drawing.Point(168, 0)
        Me.cmdClone.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdClone.Name = "cmdClone"
        Me.cmdClone.Size = New System.Drawing.Size(95, 27)
        Me.cmdClone.TabIndex = 41
        Me.cmdClone.Text = "Clone Radio"
        Me.cmdClone.UseVisualStyleBackColor = True
        '
        'cmdReadRadio
        '
        Me.cmdReadRadio.AutoSize = True
        Me.cmdReadRadio.Location = New System.Drawing.Point(368, 0)
        Me.cmdReadRadio.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdReadRadio.Name = "cmdReadRadio"
        Me.cmdReadRadio.Size = New System.Drawing.Size(93, 27)
        Me.cmdReadRadio.TabIndex = 38
        Me.cmdReadRadio.Text = "Read Radio"
        Me.cmdReadRadio.UseVisualStyleBackColor = True
        '
        'RichTextBox3
        '
        Me.RichTextBox3.Location = New System.Drawing.Point(301, 170)
        Me.RichTextBox3.MaxLength = 2
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(36, 21)
        Me.RichTextBox3.TabIndex = 11
        Me.RichTextBox3.Text = ""
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(770, 496)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.lblSN)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.gbterminal)
        Me.Controls.Add(Me.panSplash)
        Me.Controls.Add(Me.gbStatus)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.gbterminal.ResumeLayout(False)
        Me.gbStatus.ResumeLayout(False)
        Me.gbStatus.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.tcMain.ResumeLayout(False)
        Me.tpFrequency.ResumeLayout(False)
        Me.tpFrequency.PerformLayout()
        Me.tpGeneral.ResumeLayout(False)
        Me.tpGeneral.PerformLayout()
        Me.tlpPower.ResumeLayout(False)
        Me.tlpPower.PerformLayout()
        Me.gbCOMNHIPWR.ResumeLayout(False)
        Me.gbCOMNHIPWR.PerformLayout()
        Me.gbCOMNLOPWR.ResumeLayout(False)
        Me.gbCOMNLOPWR.PerformLayout()
        Me.gbAudioInput.ResumeLayout(False)
        Me.gbAudioInput.PerformLayout()
        Me.gbMicGain.ResumeLayout(False)
        Me.gbMicGain.PerformLayout()
        Me.gbTestPin.ResumeLayout(False)
        Me.gbTestPin.PerformLayout()
        Me.gbRedLed.ResumeLayout(False)
        Me.gbRedLed.PerformLayout()
        Me.gbUartRate.ResumeLayout(False)
        Me.gbUartRate.PerformLayout()
        Me.gbGreenLed.ResumeLayout(False)
        Me.gbGreenLed.PerformLayout()
        Me.gbABPinType.ResumeLayout(False)
        Me.gbMonitorPol.ResumeLayout(False)
        Me.gbMonitorPol.PerformLayout()
        Me.gbRXDisc.ResumeLayout(False)
        Me.gbRXDisc.PerformLayout()
        Me.gbAudioPA.ResumeLayout(False)
        Me.gbAudioPA.PerformLayout()
        Me.gbHPF.ResumeLayout(False)
        Me.gbHPF.PerformLayout()
        Me.tpModem.ResumeLayout(False)
        Me.gbFlowCntl.ResumeLayout(False)
        Me.gbFlowCntl.PerformLayout()
        Me.gbModemProtocol.ResumeLayout(False)
        Me.gbModemProtocol.PerformLayout()
        Me.gbStreaming.ResumeLayout(False)
        Me.gbStreaming.PerformLayout()
        Me.gbRalredorProt.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.tpAnalog.ResumeLayout(False)
        Me.gbRXDeEmphasis.ResumeLayout(False)
        Me.gbRXDeEmphasis.PerformLayout()
        Me.gbTXTimeOutTimer.ResumeLayout(False)
        Me.gbTXTimeOutTimer.PerformLayout()
        Me.gbTX_BCLO.ResumeLayout(False)
        Me.gbTX_BCLO.PerformLayout()
        Me.gbTXPreEmphasis.ResumeLayout(False)
        Me.gbTXPreEmphasis.PerformLayout()
        Me.gbAudPAGN.ResumeLayout(False)
        Me.gbAudPAGN.PerformLayout()
        Me.gbRXGN.ResumeLayout(False)
        Me.gbRXGN.PerformLayout()
        Me.gbLoSqSet.ResumeLayout(False)
        Me.gbLoSqSet.PerformLayout()
        Me.gbTXGN.ResumeLayout(False)
        Me.gbTXGN.PerformLayout()
        Me.gbCDLogicLvl.ResumeLayout(False)
        Me.gbCDLogicLvl.PerformLayout()
        Me.gbSQEnabled.ResumeLayout(False)
        Me.gbSQEnabled.PerformLayout()
        Me.gbHiSq.ResumeLayout(False)
        Me.gbHiSq.PerformLayout()
        Me.tpSummary.ResumeLayout(False)
        Me.gbSumPerChVal.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.gbSumRadioID.ResumeLayout(False)
        Me.tlpSumRadioID.ResumeLayout(False)
        Me.tlpSumRadioID.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.gbStreamingSum.ResumeLayout(False)
        Me.gbStreamingSum.PerformLayout()
        Me.gbSumProt.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.gbProtocol2.ResumeLayout(False)
        Me.gbProtocol2.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.gbSumGenSet.ResumeLayout(False)
        Me.tlpSumGenSet.ResumeLayout(False)
        Me.tlpSumGenSet.PerformLayout()
        Me.gbAlignment.ResumeLayout(False)
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.tlpSumAuxGain.ResumeLayout(False)
        Me.tlpSumAuxGain.PerformLayout()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.tlpSumCarDet.ResumeLayout(False)
        Me.tlpSumCarDet.PerformLayout()
        Me.tpRaidoUsg.ResumeLayout(False)
        Me.tpRaidoUsg.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.tpRestoreEE.ResumeLayout(False)
        Me.tpAlignment.ResumeLayout(False)
        Me.tcAlign.ResumeLayout(False)
        Me.tpDevBal.ResumeLayout(False)
        Me.tpDevBal.PerformLayout()
        Me.gbRXFreq.ResumeLayout(False)
        Me.gbRXFreq.PerformLayout()
        Me.gbTXFreq.ResumeLayout(False)
        Me.gbTXFreq.PerformLayout()
        Me.gbModemProtocol2.ResumeLayout(False)
        Me.gbModemProtocol2.PerformLayout()
        Me.tlpDevBal.ResumeLayout(False)
        Me.tlpDevBal.PerformLayout()
        Me.gbRXGain.ResumeLayout(False)
        Me.gbRXGain.PerformLayout()
        Me.gbRXOffset.ResumeLayout(False)
        Me.gbRXOffset.PerformLayout()
        Me.gbAAUBE.ResumeLayout(False)
        Me.gbABALH.ResumeLayout(False)
        Me.gbABALH.PerformLayout()
        Me.gbADEVH.ResumeLayout(False)
        Me.gbADEVH.PerformLayout()
        Me.gbAALBE.ResumeLayout(False)
        Me.gbADEVL.ResumeLayout(False)
        Me.gbADEVL.PerformLayout()
        Me.gbABALL.ResumeLayout(False)
        Me.gbABALL.PerformLayout()
        Me.tpPwrTbl.ResumeLayout(False)
        Me.tpPwrTbl.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvPwrPot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpRSSI.ResumeLayout(False)
        Me.tpRSSI.PerformLayout()
        Me.tpDebug.ResumeLayout(False)
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.panSplash.ResumeLayout(False)
        Me.panSplash.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
