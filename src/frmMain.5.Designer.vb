Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        '
        'gbAlignment
        '
        Me.gbAlignment.Size = New System.Drawing.Size(752, 54)
        Me.gbAlignment.TabIndex = 169
        Me.gbAlignment.TabStop = False
        Me.gbAlignment.Text = "Alignment Settings:"
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.TableLayoutPanel11.ColumnCount = 2
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.lblData_RX_Offset2, 1, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.lblData_RX_Gain3, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.lblData_RX_Gain2, 1, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.lblData_RX_Offset3, 0, 1)
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(579, 15)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 2
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(168, 37)
        Me.TableLayoutPanel11.TabIndex = 192
        '
        'lblData_RX_Offset2
        '
        Me.lblData_RX_Offset2.AutoSize = True
        Me.lblData_RX_Offset2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData_RX_Offset2.Location = New System.Drawing.Point(100, 19)
        Me.lblData_RX_Offset2.Name = "lblData_RX_Offset2"
        Me.lblData_RX_Offset2.Size = New System.Drawing.Size(62, 16)
        Me.lblData_RX_Offset2.TabIndex = 117
        Me.lblData_RX_Offset2.Text = "lblData_RX_Offset2"
        '
        'lblData_RX_Gain3
        '
        Me.lblData_RX_Gain3.AutoSize = True
        Me.lblData_RX_Gain3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData_RX_Gain3.Location = New System.Drawing.Point(5, 2)
        Me.lblData_RX_Gain3.Name = "lblData_RX_Gain3"
        Me.lblData_RX_Gain3.Size = New System.Drawing.Size(82, 15)
        Me.lblData_RX_Gain3.TabIndex = 116
        Me.lblData_RX_Gain3.Text = "Data RX Gain"
        '
        'lblData_RX_Gain2
        '
        Me.lblData_RX_Gain2.AutoSize = True
        Me.lblData_RX_Gain2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData_RX_Gain2.Location = New System.Drawing.Point(100, 2)
        Me.lblData_RX_Gain2.Name = "lblData_RX_Gain2"
        Me.lblData_RX_Gain2.Size = New System.Drawing.Size(62, 15)
        Me.lblData_RX_Gain2.TabIndex = 115
        Me.lblData_RX_Gain2.Text = "lblData_RX_Gain2"
        '
        'lblData_RX_Offset3
        '
        Me.lblData_RX_Offset3.AutoSize = True
        Me.lblData_RX_Offset3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData_RX_Offset3.Location = New System.Drawing.Point(5, 19)
        Me.lblData_RX_Offset3.Name = "lblData_RX_Offset3"
        Me.lblData_RX_Offset3.Size = New System.Drawing.Size(87, 15)
        Me.lblData_RX_Offset3.TabIndex = 118
        Me.lblData_RX_Offset3.Text = "Data RX Offset"
        '
        'tlpSumAuxGain
        '
        Me.tlpSumAuxGain.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.tlpSumAuxGain.ColumnCount = 2
        Me.tlpSumAuxGain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpSumAuxGain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSumAuxGain.Controls.Add(Me.lblTXGN2, 1, 0)
        Me.tlpSumAuxGain.Controls.Add(Me.lblRXGN2, 1, 1)
        Me.tlpSumAuxGain.Controls.Add(Me.lblTXGN3, 0, 0)
        Me.tlpSumAuxGain.Controls.Add(Me.lblRXGN3, 0, 1)
        Me.tlpSumAuxGain.Location = New System.Drawing.Point(189, 15)
        Me.tlpSumAuxGain.Name = "tlpSumAuxGain"
        Me.tlpSumAuxGain.RowCount = 2
        Me.tlpSumAuxGain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSumAuxGain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSumAuxGain.Size = New System.Drawing.Size(177, 37)
        Me.tlpSumAuxGain.TabIndex = 189
        '
        'lblTXGN2
        '
        Me.lblTXGN2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTXGN2.AutoSize = True
        Me.lblTXGN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXGN2.Location = New System.Drawing.Point(130, 2)
        Me.lblTXGN2.Name = "lblTXGN2"
        Me.lblTXGN2.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblTXGN2.Size = New System.Drawing.Size(40, 15)
        Me.lblTXGN2.TabIndex = 103
        Me.lblTXGN2.Text = "lblTXGN2"
        '
        'lblRXGN2
        '
        Me.lblRXGN2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRXGN2.AutoSize = True
        Me.lblRXGN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXGN2.Location = New System.Drawing.Point(130, 19)
        Me.lblRXGN2.Name = "lblRXGN2"
        Me.lblRXGN2.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblRXGN2.Size = New System.Drawing.Size(42, 16)
        Me.lblRXGN2.TabIndex = 105
        Me.lblRXGN2.Text = "lblRXGN2"
        '
        'lblTXGN3
        '
        Me.lblTXGN3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTXGN3.AutoSize = True
        Me.lblTXGN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXGN3.Location = New System.Drawing.Point(5, 2)
        Me.lblTXGN3.Name = "lblTXGN3"
        Me.lblTXGN3.Size = New System.Drawing.Size(106, 15)
        Me.lblTXGN3.TabIndex = 104
        Me.lblTXGN3.Text = "Audio In (TX) Gain"
        '
        'lblRXGN3
        '
        Me.lblRXGN3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRXGN3.AutoSize = True
        Me.lblRXGN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXGN3.Location = New System.Drawing.Point(5, 19)
        Me.lblRXGN3.Name = "lblRXGN3"
        Me.lblRXGN3.Size = New System.Drawing.Size(117, 15)
        Me.lblRXGN3.TabIndex = 106
        Me.lblRXGN3.Text = "Audio Out (RX) Gain"
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.lblRXFreq3, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.lblTXFreq3, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.lblRXFreq2, 1, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.lblTXFreq2, 1, 0)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(6, 15)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(178, 37)
        Me.TableLayoutPanel10.TabIndex = 191
        '
        'lblRXFreq3
        '
        Me.lblRXFreq3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRXFreq3.AutoSize = True
        Me.lblRXFreq3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXFreq3.Location = New System.Drawing.Point(5, 19)
        Me.lblRXFreq3.Name = "lblRXFreq3"
        Me.lblRXFreq3.Size = New System.Drawing.Size(112, 15)
        Me.lblRXFreq3.TabIndex = 114
        Me.lblRXFreq3.Text = "RX Frequency Trim"
        '
        'lblTXFreq3
        '
        Me.lblTXFreq3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTXFreq3.AutoSize = True
        Me.lblTXFreq3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXFreq3.Location = New System.Drawing.Point(5, 2)
        Me.lblTXFreq3.Name = "lblTXFreq3"
        Me.lblTXFreq3.Size = New System.Drawing.Size(110, 15)
        Me.lblTXFreq3.TabIndex = 112
        Me.lblTXFreq3.Text = "TX Frequency Trim"
        '
        'lblRXFreq2
        '
        Me.lblRXFreq2.AutoSize = True
        Me.lblRXFreq2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXFreq2.Location = New System.Drawing.Point(125, 19)
        Me.lblRXFreq2.Name = "lblRXFreq2"
        Me.lblRXFreq2.Size = New System.Drawing.Size(48, 16)
        Me.lblRXFreq2.TabIndex = 113
        Me.lblRXFreq2.Text = "lblRXFreq2"
        '
        'lblTXFreq2
        '
        Me.lblTXFreq2.AutoSize = True
        Me.lblTXFreq2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXFreq2.Location = New System.Drawing.Point(125, 2)
        Me.lblTXFreq2.Name = "lblTXFreq2"
        Me.lblTXFreq2.Size = New System.Drawing.Size(46, 15)
        Me.lblTXFreq2.TabIndex = 111
        Me.lblTXFreq2.Text = "lblTXFreq2"
        '
        'tlpSumCarDet
        '
        Me.tlpSumCarDet.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.tlpSumCarDet.ColumnCount = 2
        Me.tlpSumCarDet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpSumCarDet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSumCarDet.Controls.Add(Me.lblHiSq3, 0, 0)
        Me.tlpSumCarDet.Controls.Add(Me.lblLoSqSet3, 0, 1)
        Me.tlpSumCarDet.Controls.Add(Me.lblHiSq2, 1, 0)
        Me.tlpSumCarDet.Controls.Add(Me.lblLoSqSet2, 1, 1)
        Me.tlpSumCarDet.Location = New System.Drawing.Point(372, 15)
        Me.tlpSumCarDet.Name = "tlpSumCarDet"
        Me.tlpSumCarDet.RowCount = 2
        Me.tlpSumCarDet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSumCarDet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpSumCarDet.Size = New System.Drawing.Size(200, 37)
        Me.tlpSumCarDet.TabIndex = 190
        '
        'lblHiSq3
        '
        Me.lblHiSq3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblHiSq3.AutoSize = True
        Me.lblHiSq3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHiSq3.Location = New System.Drawing.Point(5, 2)
        Me.lblHiSq3.Name = "lblHiSq3"
        Me.lblHiSq3.Size = New System.Drawing.Size(137, 15)
        Me.lblHiSq3.TabIndex = 108
        Me.lblHiSq3.Text = "Carrier Detect On (dbm)"
        '
        'lblLoSqSet3
        '
        Me.lblLoSqSet3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblLoSqSet3.AutoSize = True
        Me.lblLoSqSet3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoSqSet3.Location = New System.Drawing.Point(5, 19)
        Me.lblLoSqSet3.Name = "lblLoSqSet3"
        Me.lblLoSqSet3.Size = New System.Drawing.Size(136, 15)
        Me.lblLoSqSet3.TabIndex = 110
        Me.lblLoSqSet3.Text = "Carrier Detect Off (dbm)"
        '
        'lblHiSq2
        '
        Me.lblHiSq2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblHiSq2.AutoSize = True
        Me.lblHiSq2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHiSq2.Location = New System.Drawing.Point(150, 2)
        Me.lblHiSq2.Name = "lblHiSq2"
        Me.lblHiSq2.Size = New System.Drawing.Size(40, 15)
        Me.lblHiSq2.TabIndex = 107
        Me.lblHiSq2.Text = "lblHiSq2"
        '
        'lblLoSqSet2
        '
        Me.lblLoSqSet2.AutoSize = True
        Me.lblLoSqSet2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoSqSet2.Location = New System.Drawing.Point(150, 19)
        Me.lblLoSqSet2.Name = "lblLoSqSet2"
        Me.lblLoSqSet2.Size = New System.Drawing.Size(42, 16)
        Me.lblLoSqSet2.TabIndex = 109
        Me.lblLoSqSet2.Text = "lblLoSqSet2"
        '
        'tpRaidoUsg
        '
        Me.tpRaidoUsg.Controls.Add(Me.lblTimesTurnOff2)
        Me.tpRaidoUsg.Controls.Add(Me.TableLayoutPanel4)
        Me.tpRaidoUsg.Controls.Add(Me.lblTimesTurnOn2)
        Me.tpRaidoUsg.Controls.Add(Me.lblTimesTurnOff)
        Me.tpRaidoUsg.Controls.Add(Me.lblTimesTurnOn)
        Me.tpRaidoUsg.Location = New System.Drawing.Point(4, 24)
        Me.tpRaidoUsg.Name = "tpRaidoUsg"
        Me.tpRaidoUsg.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRaidoUsg.Size = New System.Drawing.Size(758, 425)
        Me.tpRaidoUsg.TabIndex = 7
        Me.tpRaidoUsg.Text = "Radio Usage"
        Me.tpRaidoUsg.UseVisualStyleBackColor = True
        '
        'lblTimesTurnOff2
        '
        Me.lblTimesTurnOff2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTimesTurnOff2.AutoSize = True
        Me.lblTimesTurnOff2.Location = New System.Drawing.Point(11, 350)
        Me.lblTimesTurnOff2.Name = "lblTimesTurnOff2"
        Me.lblTimesTurnOff2.Size = New System.Drawing.Size(129, 15)
        Me.lblTimesTurnOff2.TabIndex = 22
        Me.lblTimesTurnOff2.Text = "Times Radio Turns Off"
        Me.lblTimesTurnOff2.Visible = False
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel4.Controls.Add(Me.lblRadioOnTime, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTXSynthOOL2, 0, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.lblRadioOnTime2, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblRXSynthOOL2, 0, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTotal_TX_Time, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTOT_Act2, 0, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTXSynthOOL, 1, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTimeOverFBTemp2, 0, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.lblNumofPTTs, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTimeOver752, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.lblMaxTemp, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.lblMinTemp2, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.lblRXSynthOOL, 1, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.lblMaxTemp2, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.lblMinTemp, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.lblNumofPTTs2, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTimeOver75, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTotal_TX_Time2, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTOT_Act, 1, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTimeOverFBTemp, 1, 6)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(7, 6)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 10
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(405, 284)
        Me.TableLayoutPanel4.TabIndex = 23
        '
        'lblRadioOnTime
        '
        Me.lblRadioOnTime.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblRadioOnTime.AutoSize = True
        Me.lblRadioOnTime.Location = New System.Drawing.Point(307, 7)
        Me.lblRadioOnTime.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblRadioOnTime.Name = "lblRadioOnTime"
        Me.lblRadioOnTime.Size = New System.Drawing.Size(97, 15)
        Me.lblRadioOnTime.TabIndex = 1
        Me.lblRadioOnTime.Text = "lblRadioOnTime"
        '
        'lblTXSynthOOL2
        '
        Me.lblTXSynthOOL2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTXSynthOOL2.AutoSize = True
        Me.lblTXSynthOOL2.Location = New System.Drawing.Point(4, 260)
        Me.lblTXSynthOOL2.Name = "lblTXSynthOOL2"
        Me.lblTXSynthOOL2.Size = New System.Drawing.Size(197, 15)
        Me.lblTXSynthOOL2.TabIndex = 18
        Me.lblTXSynthOOL2.Text = "Times TX  Synthesizer Out Of Lock."
        '
        'lblRadioOnTime2
        '
        Me.lblRadioOnTime2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRadioOnTime2.AutoSize = True
        Me.lblRadioOnTime2.Location = New System.Drawing.Point(4, 7)
        Me.lblRadioOnTime2.Name = "lblRadioOnTime2"
        Me.lblRadioOnTime2.Size = New System.Drawing.Size(93, 15)
        Me.lblRadioOnTime2.TabIndex = 0
        Me.lblRadioOnTime2.Text = "Radio On Time:"
        '
        'lblRXSynthOOL2
        '
        Me.lblRXSynthOOL2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRXSynthOOL2.AutoSize = True
        Me.lblRXSynthOOL2.Location = New System.Drawing.Point(4, 231)
        Me.lblRXSynthOOL2.Name = "lblRXSynthOOL2"
        Me.lblRXSynthOOL2.Size = New System.Drawing.Size(199, 15)
        Me.lblRXSynthOOL2.TabIndex = 16
        Me.lblRXSynthOOL2.Text = "Times RX  Synthesizer Out Of Lock."
        '
        'lblTotal_TX_Time
        '
        Me.lblTotal_TX_Time.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTotal_TX_Time.AutoSize = True
        Me.lblTotal_TX_Time.Location = New System.Drawing.Point(300, 35)
        Me.lblTotal_TX_Time.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTotal_TX_Time.Name = "lblTotal_TX_Time"
        Me.lblTotal_TX_Time.Size = New System.Drawing.Size(104, 15)
        Me.lblTotal_TX_Time.TabIndex = 3
        Me.lblTotal_TX_Time.Text = "lblTotal_TX_Time"
        '
        'lblTOT_Act2
        '
        Me.lblTOT_Act2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTOT_Act2.AutoSize = True
        Me.lblTOT_Act2.Location = New System.Drawing.Point(4, 203)
        Me.lblTOT_Act2.Name = "lblTOT_Act2"
        Me.lblTOT_Act2.Size = New System.Drawing.Size(90, 15)
        Me.lblTOT_Act2.TabIndex = 14
        Me.lblTOT_Act2.Text = "TOT Activations"
        '
        'lblTXSynthOOL
        '
        Me.lblTXSynthOOL.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTXSynthOOL.AutoSize = True
        Me.lblTXSynthOOL.Location = New System.Drawing.Point(316, 260)
        Me.lblTXSynthOOL.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTXSynthOOL.Name = "lblTXSynthOOL"
        Me.lblTXSynthOOL.Size = New System.Drawing.Size(88, 15)
        Me.lblTXSynthOOL.TabIndex = 19
        Me.lblTXSynthOOL.Text = "lvlTXSynthOOL"
        '
        'lblTimeOverFBTemp2
        '
        Me.lblTimeOverFBTemp2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTimeOverFBTemp2.AutoSize = True
        Me.lblTimeOverFBTemp2.Location = New System.Drawing.Point(4, 175)
        Me.lblTimeOverFBTemp2.Name = "lblTimeOverFBTemp2"
        Me.lblTimeOverFBTemp2.Size = New System.Drawing.Size(205, 15)
        Me.lblTimeOverFBTemp2.TabIndex = 12
        Me.lblTimeOverFBTemp2.Text = "Time Over PA FoldbackTemperature"
        '
        'lblNumofPTTs
        '
        Me.lblNumofPTTs.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblNumofPTTs.AutoSize = True
        Me.lblNumofPTTs.Location = New System.Drawing.Point(319, 63)
        Me.lblNumofPTTs.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblNumofPTTs.Name = "lblNumofPTTs"
        Me.lblNumofPTTs.Size = New System.Drawing.Size(85, 15)
        Me.lblNumofPTTs.TabIndex = 5
        Me.lblNumofPTTs.Text = "lblNumofPTTs"
        '
        'lblTimeOver752
        '
        Me.lblTimeOver752.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTimeOver752.AutoSize = True
        Me.lblTimeOver752.Location = New System.Drawing.Point(4, 147)
        Me.lblTimeOver752.Name = "lblTimeOver752"
        Me.lblTimeOver752.Size = New System.Drawing.Size(96, 15)
        Me.lblTimeOver752.TabIndex = 10
        Me.lblTimeOver752.Text = "Time Over 75° C"
        '
        'lblMaxTemp
        '
        Me.lblMaxTemp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblMaxTemp.AutoSize = True
        Me.lblMaxTemp.Location = New System.Drawing.Point(328, 91)
        Me.lblMaxTemp.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblMaxTemp.Name = "lblMaxTemp"
        Me.lblMaxTemp.Size = New System.Drawing.Size(76, 15)
        Me.lblMaxTemp.TabIndex = 7
        Me.lblMaxTemp.Text = "lblMaxTemp"
        '
        'lblMinTemp2
        '
        Me.lblMinTemp2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMinTemp2.AutoSize = True
        Me.lblMinTemp2.Location = New System.Drawing.Point(4, 119)
        Me.lblMinTemp2.Name = "lblMinTemp2"
        Me.lblMinTemp2.Size = New System.Drawing.Size(134, 15)
        Me.lblMinTemp2.TabIndex = 8
        Me.lblMinTemp2.Text = "Minimum Temperature"
        '
        'lblRXSynthOOL
        '
        Me.lblRXSynthOOL.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblRXSynthOOL.AutoSize = True
        Me.lblRXSynthOOL.Location = New System.Drawing.Point(314, 231)
        Me.lblRXSynthOOL.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblRXSynthOOL.Name = "lblRXSynthOOL"
        Me.lblRXSynthOOL.Size = New System.Drawing.Size(90, 15)
        Me.lblRXSynthOOL.TabIndex = 17
        Me.lblRXSynthOOL.Text = "lvlRXSynthOOL"
        '
        'lblMaxTemp2
        '
        Me.lblMaxTemp2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMaxTemp2.AutoSize = True
        Me.lblMaxTemp2.Location = New System.Drawing.Point(4, 91)
        Me.lblMaxTemp2.Name = "lblMaxTemp2"
        Me.lblMaxTemp2.Size = New System.Drawing.Size(137, 15)
        Me.lblMaxTemp2.TabIndex = 6
        Me.lblMaxTemp2.Text = "Maximum Temperature"
        '
        'lblMinTemp
        '
        Me.lblMinTemp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblMinTemp.AutoSize = True
        Me.lblMinTemp.Location = New System.Drawing.Point(331, 119)
        Me.lblMinTemp.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblMinTemp.Name = "lblMinTemp"
        Me.lblMinTemp.Size = New System.Drawing.Size(73, 15)
        Me.lblMinTemp.TabIndex = 9
        Me.lblMinTemp.Text = "lblMinTemp"
        '
        'lblNumofPTTs2
        '
        Me.lblNumofPTTs2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblNumofPTTs2.AutoSize = True
        Me.lblNumofPTTs2.Location = New System.Drawing.Point(4, 63)
        Me.lblNumofPTTs2.Name = "lblNumofPTTs2"
        Me.lblNumofPTTs2.Size = New System.Drawing.Size(98, 15)
        Me.lblNumofPTTs2.TabIndex = 4
        Me.lblNumofPTTs2.Text = "Number Of PTTs"
        '
        'lblTimeOver75
        '
        Me.lblTimeOver75.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTimeOver75.AutoSize = True
        Me.lblTimeOver75.Location = New System.Drawing.Point(317, 147)
        Me.lblTimeOver75.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTimeOver75.Name = "lblTimeOver75"
        Me.lblTimeOver75.Size = New System.Drawing.Size(87, 15)
        Me.lblTimeOver75.TabIndex = 11
        Me.lblTimeOver75.Text = "lblTimeOver75"
        '
        'lblTotal_TX_Time2
        '
        Me.lblTotal_TX_Time2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTotal_TX_Time2.AutoSize = True
        Me.lblTotal_TX_Time2.Location = New System.Drawing.Point(4, 35)
        Me.lblTotal_TX_Time2.Name = "lblTotal_TX_Time2"
        Me.lblTotal_TX_Time2.Size = New System.Drawing.Size(83, 15)
        Me.lblTotal_TX_Time2.TabIndex = 2
        Me.lblTotal_TX_Time2.Text = "Total TX Time"
        '
        'lblTOT_Act
        '
        Me.lblTOT_Act.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTOT_Act.AutoSize = True
        Me.lblTOT_Act.Location = New System.Drawing.Point(338, 203)
        Me.lblTOT_Act.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTOT_Act.Name = "lblTOT_Act"
        Me.lblTOT_Act.Size = New System.Drawing.Size(66, 15)
        Me.lblTOT_Act.TabIndex = 15
        Me.lblTOT_Act.Text = "lblTOT_Act"
        '
        'lblTimeOverFBTemp
        '
        Me.lblTimeOverFBTemp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTimeOverFBTemp.AutoSize = True
        Me.lblTimeOverFBTemp.Location = New System.Drawing.Point(284, 175)
        Me.lblTimeOverFBTemp.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTimeOverFBTemp.Name = "lblTimeOverFBTemp"
        Me.lblTimeOverFBTemp.Size = New System.Drawing.Size(120, 15)
        Me.lblTimeOverFBTemp.TabIndex = 13
        Me.lblTimeOverFBTemp.Text = "lblTimeOverFBTemp"
        '
        'lblTimesTurnOn2
        '
        Me.lblTimesTurnOn2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTimesTurnOn2.AutoSize = True
        Me.lblTimesTurnOn2.Location = New System.Drawing.Point(11, 323)
        Me.lblTimesTurnOn2.Name = "lblTimesTurnOn2"
        Me.lblTimesTurnOn2.Size = New System.Drawing.Size(130, 15)
        Me.lblTimesTurnOn2.TabIndex = 20
        Me.lblTimesTurnOn2.Text = "Times Radio Turns On"
        Me.lblTimesTurnOn2.Visible = False
        '
        'lblTimesTurnOff
        '
        Me.lblTimesTurnOff.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTimesTurnOff.AutoSize = True
        Me.lblTimesTurnOff.Location = New System.Drawing.Point(252, 350)
        Me.lblTimesTurnOff.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTimesTurnOff.Name = "lblTimesTurnOff"
        Me.lblTimesTurnOff.Size = New System.Drawing.Size(94, 15)
        Me.lblTimesTurnOff.TabIndex = 23
        Me.lblTimesTurnOff.Text = "lblTimesTurnOff"
        Me.lblTimesTurnOff.Visible = False
        '
        'lblTimesTurnOn
        '
        Me.lblTimesTurnOn.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTimesTurnOn.AutoSize = True
        Me.lblTimesTurnOn.Location = New System.Drawing.Point(251, 323)
        Me.lblTimesTurnOn.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTimesTurnOn.Name = "lblTimesTurnOn"
        Me.lblTimesTurnOn.Size = New System.Drawing.Size(95, 15)
        Me.lblTimesTurnOn.TabIndex = 21
        Me.lblTimesTurnOn.Text = "lblTimesTurnOn"
        Me.lblTimesTurnOn.Visible = False
        '
        'tpRestoreEE
        '
        Me.tpRestoreEE.Controls.Add(Me.rbOldRestore)
        Me.tpRestoreEE.Controls.Add(Me.rbPRestore)
        Me.tpRestoreEE.Controls.Add(Me.rbFRestore)
        Me.tpRestoreEE.Location = New System.Drawing.Point(4, 24)
        Me.tpRestoreEE.Name = "tpRestoreEE"
        Me.tpRestoreEE.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRestoreEE.Size = New System.Drawing.Size(758, 425)
        Me.tpRestoreEE.TabIndex = 4
        Me.tpRestoreEE.Text = "Restore EE"
        Me.tpRestoreEE.ToolTipText = "loads eeprom config file into radio"
        Me.tpRestoreEE.UseVisualStyleBackColor = True
        '
        'rbOldRestore
        '
        Me.rbOldRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbOldRestore.Location = New System.Drawing.Point(246, 216)
        Me.rbOldRestore.Name = "rbOldRestore"
        Me.rbOldRestore.Size = New System.Drawing.Size(313, 117)
        Me.rbOldRestore.TabIndex = 2
        Me.rbOldRestore.Text = "Check this option to restore the Modem Settings from a DTXM-154/454 in the radio." &
    " This EXCLUDES expanded channels, power settings, Audio settings and squelch sett" &
    "ings."
        Me.rbOldRestore.UseVisualStyleBackColor = True
        '
        'rbPRestore
        '
        Me.rbPRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPRestore.Location = New System.Drawing.Point(246, 130)
        Me.rbPRestore.Name = "rbPRestore"
        Me.rbPRestore.Size = New System.Drawing.Size(313, 94)
        Me.rbPRestore.TabIndex = 1
        Me.rbPRestore.Text = "Check this option to restore the EEPROM in the radio. This EXCLUDES power and squ" &
    "elch settings."
        Me.rbPRestore.UseVisualStyleBackColor = True
        '
        'rbFRestore
        '
        Me.rbFRestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFRestore.Location = New System.Drawing.Point(246, 47)
        Me.rbFRestore.Name = "rbFRestore"
        Me.rbFRestore.Size = New System.Drawing.Size(313, 94)
        Me.rbFRestore.TabIndex = 0
        Me.rbFRestore.Text = "Check this option to restore the EEPROM in the radio. This INCLUDES power and sque" &
    "lch settings."
        Me.rbFRestore.UseVisualStyleBackColor = True
        '
        'tpAlignment
        '
        Me.tpAlignment.Controls.Add(Me.tcAlign)
        Me.tpAlignment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpAlignment.Location = New System.Drawing.Point(4, 24)
        Me.tpAlignment.Name = "tpAlignment"
        Me.tpAlignment.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAlignment.Size = New System.Drawing.Size(758, 425)
        Me.tpAlignment.TabIndex = 2
        Me.tpAlignment.Text = "Alignment"
        Me.tpAlignment.UseVisualStyleBackColor = True
        '
        'tcAlign
        '
        Me.tcAlign.Controls.Add(Me.tpDevBal)
        Me.tcAlign.Controls.Add(Me.tpPwrTbl)
        Me.tcAlign.Controls.Add(Me.tpRSSI)
        Me.tcAlign.Location = New System.Drawing.Point(4, 3)
        Me.tcAlign.Name = "tcAlign"
        Me.tcAlign.SelectedIndex = 0
        Me.tcAlign.Size = New System.Drawing.Size(750, 419)
        Me.tcAlign.TabIndex = 102
        '
        'tpDevBal
        '
        Me.tpDevBal.Controls.Add(Me.gbRXFreq)
        Me.tpDevBal.Controls.Add(Me.gbTXFreq)
        Me.tpDevBal.Controls.Add(Me.gbModemProtocol2)
        Me.tpDevBal.Controls.Add(Me.txtDevBalInst)
        Me.tpDevBal.Controls.Add(Me.tlpDevBal)
        Me.tpDevBal.Controls.Add(Me.gbRXGain)
        Me.tpDevBal.Controls.Add(Me.gbRXOffset)
        Me.tpDevBal.Controls.Add(Me.gbAAUBE)
        Me.tpDevBal.Controls.Add(Me.gbAALBE)
        Me.tpDevBal.Controls.Add(Me.cmbSelectChan)
        Me.tpDevBal.Location = New System.Drawing.Point(4, 24)
        Me.tpDevBal.Name = "tpDevBal"
        Me.tpDevBal.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDevBal.Size = New System.Drawing.Size(742, 391)
        Me.tpDevBal.TabIndex = 0
        Me.tpDevBal.Text = "Deviation & Balance"
        Me.tpDevBal.UseVisualStyleBackColor = True
        '
        'gbRXFreq
        '
        Me.gbRXFreq.Controls.Add(Me.hsRXFreq)
        Me.gbRXFreq.Controls.Add(Me.lblRXFreq)
        Me.gbRXFreq.Controls.Add(Me.rtbRXFreq)
        Me.gbRXFreq.Location = New System.Drawing.Point(376, -3)
        Me.gbRXFreq.Name = "gbRXFreq"
        Me.gbRXFreq.Size = New System.Drawing.Size(363, 35)
        Me.gbRXFreq.TabIndex = 104
        Me.gbRXFreq.TabStop = False
        '
        'hsRXFreq
        '
        Me.hsRXFreq.Location = New System.Drawing.Point(137, 14)
        Me.hsRXFreq.Maximum = 209
        Me.hsRXFreq.Minimum = -200
        Me.hsRXFreq.Name = "hsRXFreq"
        Me.hsRXFreq.Size = New System.Drawing.Size(170, 15)
        Me.hsRXFreq.TabIndex = 40
        '
        'lblRXFreq
        '
        Me.lblRXFreq.AutoSize = True
        Me.lblRXFreq.Location = New System.Drawing.Point(3, 13)
        Me.lblRXFreq.Name = "lblRXFreq"
        Me.lblRXFreq.Size = New System.Drawing.Size(112, 15)
        Me.lblRXFreq.TabIndex = 39
        Me.lblRXFreq.Text = "RX Frequency Trim"
        '
        'rtbRXFreq
        '
        Me.rtbRXFreq.Location = New System.Drawing.Point(314, 10)
        Me.rtbRXFreq.MaxLength = 4
        Me.rtbRXFreq.Name = "rtbRXFreq"
        Me.rtbRXFreq.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbRXFreq.Size = New System.Drawing.Size(45, 21)
        Me.rtbRXFreq.TabIndex = 41
        Me.rtbRXFreq.Tag = "D|-200|200|"
        Me.rtbRXFreq.Text = ""
        '
        'gbTXFreq
        '
        Me.gbTXFreq.Controls.Add(Me.lblTXFreq)
        Me.gbTXFreq.Controls.Add(Me.hsTXFreq)
        Me.gbTXFreq.Controls.Add(Me.rtbTXFreq)
        Me.gbTXFreq.Location = New System.Drawing.Point(3, -3)
        Me.gbTXFreq.Name = "gbTXFreq"
        Me.gbTXFreq.Size = New System.Drawing.Size(365, 35)
        Me.gbTXFreq.TabIndex = 105
        Me.gbTXFreq.TabStop = False
        '
        'lblTXFreq
        '
        Me.lblTXFreq.AutoSize = True
        Me.lblTXFreq.Location = New System.Drawing.Point(3, 12)
        Me.lblTXFreq.Name = "lblTXFreq"
        Me.lblTXFreq.Size = New System.Drawing.Size(110, 15)
        Me.lblTXFreq.TabIndex = 0
        Me.lblTXFreq.Text = "TX Frequency Trim"
        '
        'hsTXFreq
        '
        Me.hsTXFreq.Location = New System.Drawing.Point(140, 12)
        Me.hsTXFreq.Maximum = 137
        Me.hsTXFreq.Minimum = -127
        Me.hsTXFreq.Name = "hsTXFreq"
        Me.hsTXFreq.Size = New System.Drawing.Size(170, 15)
        Me.hsTXFreq.TabIndex = 1
        '
        'rtbTXFreq
        '
        Me.rtbTXFreq.Location = New System.Drawing.Point(317, 9)
        Me.rtbTXFreq.MaxLength = 4
        Me.rtbTXFreq.Name = "rtbTXFreq"
        Me.rtbTXFreq.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbTXFreq.Size = New System.Drawing.Size(45, 21)
        Me.rtbTXFreq.TabIndex = 2
        Me.rtbTXFreq.Tag = "D|-127|128|"
        Me.rtbTXFreq.Text = ""
        '
        'gbModemProtocol2
        '
        Me.gbModemProtocol2.Controls.Add(Me.Label11)
        Me.gbModemProtocol2.Controls.Add(Me.rbSQUARE_GEN2)
        Me.gbModemProtocol2.Controls.Add(Me.rbLowLatPro2)
        Me.gbModemProtocol2.Controls.Add(Me.rbBER2)
        Me.gbModemProtocol2.Controls.Add(Me.rbTestPinModePacket2)
        Me.gbModemProtocol2.Controls.Add(Me.rbTXCarrierMode2)
        Me.gbModemProtocol2.Controls.Add(Me.rbRalredorProt2)
        Me.gbModemProtocol2.Controls.Add(Me.rbStrProt2)
        Me.gbModemProtocol2.Location = New System.Drawing.Point(493, 201)
        Me.gbModemProtocol2.Name = "gbModemProtocol2"
        Me.gbModemProtocol2.Size = New System.Drawing.Size(242, 178)
        Me.gbModemProtocol2.TabIndex = 103
        Me.gbModemProtocol2.TabStop = False
        Me.gbModemProtocol2.Text = "Modem Protocol"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 82)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 15)
        Me.Label11.TabIndex = 85
        Me.Label11.Text = "Test Patterns"
        '
        'rbSQUARE_GEN2
        '
        Me.rbSQUARE_GEN2.AutoSize = True
        Me.rbSQUARE_GEN2.Location = New System.Drawing.Point(6, 139)
        Me.rbSQUARE_GEN2.Name = "rbSQUARE_GEN2"
        Me.rbSQUARE_GEN2.Size = New System.Drawing.Size(156, 19)
        Me.rbSQUARE_GEN2.TabIndex = 84
        Me.rbSQUARE_GEN2.TabStop = True
        Me.rbSQUARE_GEN2.Text = "Square Wave Generator"
        Me.rbSQUARE_GEN2.UseVisualStyleBackColor = True
        '
        'rbLowLatPro2
        '
        Me.rbLowLatPro2.AutoSize = True
        Me.rbLowLatPro2.Location = New System.Drawing.Point(6, 20)
        Me.rbLowLatPro2.Name = "rbLowLatPro2"
        Me.rbLowLatPro2.Size = New System.Drawing.Size(211, 19)
        Me.rbLowLatPro2.TabIndex = 4
        Me.rbLowLatPro2.TabStop = True
        Me.rbLowLatPro2.Text = "Low Latency Protocol with no CRC"
        Me.rbLowLatPro2.UseVisualStyleBackColor = True
        '
        'rbBER2
        '
        Me.rbBER2.AutoSize = True
        Me.rbBER2.Location = New System.Drawing.Point(6, 99)
        Me.rbBER2.Name = "rbBER2"
        Me.rbBER2.Size = New System.Drawing.Size(134, 19)
        Me.rbBER2.TabIndex = 3
        Me.rbBER2.TabStop = True
        Me.rbBER2.Text = "Bit Error Rate (BER)"
        Me.rbBER2.UseVisualStyleBackColor = True
        '
        'rbTestPinModePacket2
        '
        Me.rbTestPinModePacket2.AutoSize = True
        Me.rbTestPinModePacket2.Location = New System.Drawing.Point(6, 119)
        Me.rbTestPinModePacket2.Name = "rbTestPinModePacket2"
        Me.rbTestPinModePacket2.Size = New System.Drawing.Size(120, 19)
        Me.rbTestPinModePacket2.TabIndex = 83
        Me.rbTestPinModePacket2.TabStop = True
        Me.rbTestPinModePacket2.Text = "Send Test Packet"
        Me.rbTestPinModePacket2.UseVisualStyleBackColor = True
        '
        'rbTXCarrierMode2
        '
        Me.rbTXCarrierMode2.AutoSize = True
        Me.rbTXCarrierMode2.Location = New System.Drawing.Point(6, 159)
        Me.rbTXCarrierMode2.Name = "rbTXCarrierMode2"
        Me.rbTXCarrierMode2.Size = New System.Drawing.Size(115, 19)
        Me.rbTXCarrierMode2.TabIndex = 78
        Me.rbTXCarrierMode2.TabStop = True
        Me.rbTXCarrierMode2.Text = "TX Carrier Mode"
        Me.rbTXCarrierMode2.UseVisualStyleBackColor = True
        '
        'rbRalredorProt2
        '
        Me.rbRalredorProt2.AutoSize = True
        Me.rbRalredorProt2.Location = New System.Drawing.Point(6, 60)
        Me.rbRalredorProt2.Name = "rbRalredorProt2"
        Me.rbRalredorProt2.Size = New System.Drawing.Size(97, 19)
        Me.rbRalredorProt2.TabIndex = 2
        Me.rbRalredorProt2.TabStop = True
        Me.rbRalredorProt2.Text = "Protocol 2.00"
        Me.rbRalredorProt2.UseVisualStyleBackColor = True
        '
        'rbStrProt2
        '
        Me.rbStrProt2.AutoSize = True
        Me.rbStrProt2.Location = New System.Drawing.Point(6, 40)
        Me.rbStrProt2.Name = "rbStrProt2"
        Me.rbStrProt2.Size = New System.Drawing.Size(167, 19)
        Me.rbStrProt2.TabIndex = 0
        Me.rbStrProt2.TabStop = True
        Me.rbStrProt2.Text = "Virtual Streaming Protocol"
        Me.rbStrProt2.UseVisualStyleBackColor = True
        '
        'txtDevBalInst
        '
        Me.txtDevBalInst.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtDevBalInst.Location = New System.Drawing.Point(6, 280)
        Me.txtDevBalInst.Multiline = True
        Me.txtDevBalInst.Name = "txtDevBalInst"
        Me.txtDevBalInst.ReadOnly = True
        Me.txtDevBalInst.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDevBalInst.Size = New System.Drawing.Size(424, 108)
        Me.txtDevBalInst.TabIndex = 102
        Me.txtDevBalInst.Text = resources.GetString("txtDevBalInst.Text")
        '
        'tlpDevBal
        '
        Me.tlpDevBal.BackColor = System.Drawing.Color.Transparent
        Me.tlpDevBal.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpDevBal.ColumnCount = 3
        Me.tlpDevBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpDevBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpDevBal.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 167.0!))
        Me.tlpDevBal.Controls.Add(Me.Label23, 0, 4)
        Me.tlpDevBal.Controls.Add(Me.Label22, 0, 3)
        Me.tlpDevBal.Controls.Add(Me.Label26, 2, 0)
        Me.tlpDevBal.Controls.Add(Me.rtbMODBALCh1, 1, 4)
        Me.tlpDevBal.Controls.Add(Me.rtbMODBALCh2, 2, 4)
        Me.tlpDevBal.Controls.Add(Me.rtbDevCh1, 1, 3)
        Me.tlpDevBal.Controls.Add(Me.Label28, 1, 0)
        Me.tlpDevBal.Controls.Add(Me.rtbDevCh2, 2, 3)
        Me.tlpDevBal.Controls.Add(Me.Label30, 0, 0)
        Me.tlpDevBal.Location = New System.Drawing.Point(8, 204)
        Me.tlpDevBal.Name = "tlpDevBal"
        Me.tlpDevBal.RowCount = 5
        Me.tlpDevBal.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpDevBal.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpDevBal.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpDevBal.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpDevBal.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpDevBal.Size = New System.Drawing.Size(224, 70)
        Me.tlpDevBal.TabIndex = 80
        Me.tlpDevBal.Tag = "D|0|10000|"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(4, 52)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(52, 15)
        Me.Label23.TabIndex = 78
        Me.Label23.Text = "Balance"
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(4, 26)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(58, 15)
        Me.Label22.TabIndex = 77
        Me.Label22.Text = "Deviation"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(178, 1)
        Me.Label26.Name = "Label26"
        Me.Label26.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label26.Size = New System.Drawing.Size(27, 17)
        Me.Label26.TabIndex = 74
        Me.Label26.Text = "    B"
        '
        'rtbMODBALCh1
        '
        Me.rtbMODBALCh1.Location = New System.Drawing.Point(126, 50)
        Me.rtbMODBALCh1.MaxLength = 3
        Me.rtbMODBALCh1.Name = "rtbMODBALCh1"
        Me.rtbMODBALCh1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbMODBALCh1.Size = New System.Drawing.Size(45, 19)
        Me.rtbMODBALCh1.TabIndex = 56
        Me.rtbMODBALCh1.Tag = "D|0|255|"
        Me.rtbMODBALCh1.Text = "125"
        '
        'rtbMODBALCh2
        '
        Me.rtbMODBALCh2.Location = New System.Drawing.Point(178, 50)
        Me.rtbMODBALCh2.MaxLength = 3
        Me.rtbMODBALCh2.Name = "rtbMODBALCh2"
        Me.rtbMODBALCh2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbMODBALCh2.Size = New System.Drawing.Size(45, 19)
        Me.rtbMODBALCh2.TabIndex = 57
        Me.rtbMODBALCh2.Tag = "D|0|255|"
        Me.rtbMODBALCh2.Text = "125"
        '
        'rtbDevCh1
        '
        Me.rtbDevCh1.Location = New System.Drawing.Point(126, 24)
        Me.rtbDevCh1.MaxLength = 3
        Me.rtbDevCh1.Name = "rtbDevCh1"
        Me.rtbDevCh1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDevCh1.Size = New System.Drawing.Size(45, 19)
        Me.rtbDevCh1.TabIndex = 45
        Me.rtbDevCh1.Tag = "D|0|255|"
        Me.rtbDevCh1.Text = "125"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label28.Location = New System.Drawing.Point(126, 1)
        Me.Label28.Name = "Label28"
        Me.Label28.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label28.Size = New System.Drawing.Size(45, 17)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "     A"
        '
        'rtbDevCh2
        '
        Me.rtbDevCh2.Location = New System.Drawing.Point(178, 24)
        Me.rtbDevCh2.MaxLength = 3
        Me.rtbDevCh2.Name = "rtbDevCh2"
        Me.rtbDevCh2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDevCh2.Size = New System.Drawing.Size(45, 19)
        Me.rtbDevCh2.TabIndex = 46
        Me.rtbDevCh2.Tag = "D|0|255|"
        Me.rtbDevCh2.Text = "125"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label30.Location = New System.Drawing.Point(4, 3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(115, 15)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Per Channel Values"
        '
        'gbRXGain
        '
        Me.gbRXGain.Controls.Add(Me.hsData_RX_Gain)
        Me.gbRXGain.Controls.Add(Me.lblData_RX_Gain)
        Me.gbRXGain.Controls.Add(Me.rtbData_RX_Gain)
        Me.gbRXGain.Location = New System.Drawing.Point(6, 30)
        Me.gbRXGain.Name = "gbRXGain"
        Me.gbRXGain.Size = New System.Drawing.Size(363, 35)
        Me.gbRXGain.TabIndex = 74
        Me.gbRXGain.TabStop = False
        '
        'hsData_RX_Gain
        '
        Me.hsData_RX_Gain.Location = New System.Drawing.Point(137, 14)
    End Sub

End Class
