Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'lblFreqRange
        '
        Me.lblFreqRange.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblFreqRange.Size = New System.Drawing.Size(87, 15)
        Me.lblFreqRange.TabIndex = 68
        Me.lblFreqRange.Text = "lblFreqRange"
        '
        'lblFirmware2
        '
        Me.lblFirmware2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFirmware2.AutoSize = True
        Me.lblFirmware2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmware2.Location = New System.Drawing.Point(5, 121)
        Me.lblFirmware2.Name = "lblFirmware2"
        Me.lblFirmware2.Size = New System.Drawing.Size(103, 15)
        Me.lblFirmware2.TabIndex = 154
        Me.lblFirmware2.Text = "Firmware Version"
        '
        'lblSupplyVolts2
        '
        Me.lblSupplyVolts2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSupplyVolts2.AutoSize = True
        Me.lblSupplyVolts2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupplyVolts2.Location = New System.Drawing.Point(5, 104)
        Me.lblSupplyVolts2.Name = "lblSupplyVolts2"
        Me.lblSupplyVolts2.Size = New System.Drawing.Size(88, 15)
        Me.lblSupplyVolts2.TabIndex = 72
        Me.lblSupplyVolts2.Text = "Supply Voltage"
        '
        'lblMaxPow2
        '
        Me.lblMaxPow2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMaxPow2.AutoSize = True
        Me.lblMaxPow2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxPow2.Location = New System.Drawing.Point(5, 87)
        Me.lblMaxPow2.Name = "lblMaxPow2"
        Me.lblMaxPow2.Size = New System.Drawing.Size(101, 15)
        Me.lblMaxPow2.TabIndex = 74
        Me.lblMaxPow2.Text = "Maximum Power"
        '
        'lblIFBandwidth2
        '
        Me.lblIFBandwidth2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblIFBandwidth2.AutoSize = True
        Me.lblIFBandwidth2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIFBandwidth2.Location = New System.Drawing.Point(5, 70)
        Me.lblIFBandwidth2.Name = "lblIFBandwidth2"
        Me.lblIFBandwidth2.Size = New System.Drawing.Size(78, 15)
        Me.lblIFBandwidth2.TabIndex = 76
        Me.lblIFBandwidth2.Text = "IF Bandwidth"
        '
        'lblConnector2
        '
        Me.lblConnector2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblConnector2.AutoSize = True
        Me.lblConnector2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnector2.Location = New System.Drawing.Point(5, 53)
        Me.lblConnector2.Name = "lblConnector2"
        Me.lblConnector2.Size = New System.Drawing.Size(82, 15)
        Me.lblConnector2.TabIndex = 67
        Me.lblConnector2.Text = "RF Connector"
        '
        'lblFreqRange2
        '
        Me.lblFreqRange2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFreqRange2.AutoSize = True
        Me.lblFreqRange2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreqRange2.Location = New System.Drawing.Point(5, 36)
        Me.lblFreqRange2.Name = "lblFreqRange2"
        Me.lblFreqRange2.Size = New System.Drawing.Size(104, 15)
        Me.lblFreqRange2.TabIndex = 64
        Me.lblFreqRange2.Text = "Frequency Range"
        '
        'lblSN3
        '
        Me.lblSN3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSN3.AutoSize = True
        Me.lblSN3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSN3.Location = New System.Drawing.Point(5, 19)
        Me.lblSN3.Name = "lblSN3"
        Me.lblSN3.Size = New System.Drawing.Size(87, 15)
        Me.lblSN3.TabIndex = 63
        Me.lblSN3.Text = "Serial Number"
        '
        'lblModel3
        '
        Me.lblModel3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblModel3.AutoSize = True
        Me.lblModel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModel3.Location = New System.Drawing.Point(5, 2)
        Me.lblModel3.Name = "lblModel3"
        Me.lblModel3.Size = New System.Drawing.Size(42, 15)
        Me.lblModel3.TabIndex = 50
        Me.lblModel3.Text = "Model"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.gbStreamingSum)
        Me.GroupBox6.Controls.Add(Me.lblHPF2)
        Me.GroupBox6.Controls.Add(Me.lblHPF)
        Me.GroupBox6.Controls.Add(Me.lblRX_Desc_Coup)
        Me.GroupBox6.Controls.Add(Me.lblMonInputPol2)
        Me.GroupBox6.Controls.Add(Me.lblRX_Desc_Coup2)
        Me.GroupBox6.Controls.Add(Me.lblMonInputPol)
        Me.GroupBox6.Controls.Add(Me.lblMicGain)
        Me.GroupBox6.Controls.Add(Me.lblAPASidetone2)
        Me.GroupBox6.Controls.Add(Me.lblMicGain2)
        Me.GroupBox6.Controls.Add(Me.lblAPASidetone)
        Me.GroupBox6.Controls.Add(Me.lblMicMute)
        Me.GroupBox6.Controls.Add(Me.lblMicMute2)
        Me.GroupBox6.Location = New System.Drawing.Point(745, 107)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(360, 177)
        Me.GroupBox6.TabIndex = 182
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "GroupBox6"
        Me.GroupBox6.Visible = False
        '
        'gbStreamingSum
        '
        Me.gbStreamingSum.Controls.Add(Me.lbl_n_Sym_FSW2)
        Me.gbStreamingSum.Controls.Add(Me.lbl_n_Sym_FSW3)
        Me.gbStreamingSum.Controls.Add(Me.lblFSW3)
        Me.gbStreamingSum.Controls.Add(Me.lblFSW2)
        Me.gbStreamingSum.Location = New System.Drawing.Point(248, 31)
        Me.gbStreamingSum.Name = "gbStreamingSum"
        Me.gbStreamingSum.Size = New System.Drawing.Size(271, 71)
        Me.gbStreamingSum.TabIndex = 167
        Me.gbStreamingSum.TabStop = False
        Me.gbStreamingSum.Text = "Streaming"
        Me.gbStreamingSum.Visible = False
        '
        'lbl_n_Sym_FSW2
        '
        Me.lbl_n_Sym_FSW2.AutoSize = True
        Me.lbl_n_Sym_FSW2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_n_Sym_FSW2.Location = New System.Drawing.Point(145, 39)
        Me.lbl_n_Sym_FSW2.Name = "lbl_n_Sym_FSW2"
        Me.lbl_n_Sym_FSW2.Size = New System.Drawing.Size(91, 13)
        Me.lbl_n_Sym_FSW2.TabIndex = 165
        Me.lbl_n_Sym_FSW2.Text = "lbl_n_Sym_FSW2"
        '
        'lbl_n_Sym_FSW3
        '
        Me.lbl_n_Sym_FSW3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_n_Sym_FSW3.Location = New System.Drawing.Point(2, 31)
        Me.lbl_n_Sym_FSW3.Name = "lbl_n_Sym_FSW3"
        Me.lbl_n_Sym_FSW3.Size = New System.Drawing.Size(154, 35)
        Me.lbl_n_Sym_FSW3.TabIndex = 166
        Me.lbl_n_Sym_FSW3.Text = "Number of symbols in Frame Sync Word"
        '
        'lblFSW3
        '
        Me.lblFSW3.AutoSize = True
        Me.lblFSW3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFSW3.Location = New System.Drawing.Point(145, 18)
        Me.lblFSW3.Name = "lblFSW3"
        Me.lblFSW3.Size = New System.Drawing.Size(47, 13)
        Me.lblFSW3.TabIndex = 163
        Me.lblFSW3.Text = "lblFSW3"
        '
        'lblFSW2
        '
        Me.lblFSW2.AutoSize = True
        Me.lblFSW2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFSW2.Location = New System.Drawing.Point(2, 18)
        Me.lblFSW2.Name = "lblFSW2"
        Me.lblFSW2.Size = New System.Drawing.Size(92, 13)
        Me.lblFSW2.TabIndex = 164
        Me.lblFSW2.Text = "Frame Sync Word"
        '
        'lblHPF2
        '
        Me.lblHPF2.AutoSize = True
        Me.lblHPF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHPF2.Location = New System.Drawing.Point(8, 18)
        Me.lblHPF2.Name = "lblHPF2"
        Me.lblHPF2.Size = New System.Drawing.Size(80, 13)
        Me.lblHPF2.TabIndex = 173
        Me.lblHPF2.Text = "High Pass Filter"
        Me.lblHPF2.Visible = False
        '
        'lblHPF
        '
        Me.lblHPF.AutoSize = True
        Me.lblHPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHPF.Location = New System.Drawing.Point(143, 18)
        Me.lblHPF.Name = "lblHPF"
        Me.lblHPF.Size = New System.Drawing.Size(38, 13)
        Me.lblHPF.TabIndex = 172
        Me.lblHPF.Text = "lblHPF"
        Me.lblHPF.Visible = False
        '
        'lblRX_Desc_Coup
        '
        Me.lblRX_Desc_Coup.AutoSize = True
        Me.lblRX_Desc_Coup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRX_Desc_Coup.Location = New System.Drawing.Point(143, 31)
        Me.lblRX_Desc_Coup.Name = "lblRX_Desc_Coup"
        Me.lblRX_Desc_Coup.Size = New System.Drawing.Size(63, 13)
        Me.lblRX_Desc_Coup.TabIndex = 97
        Me.lblRX_Desc_Coup.Text = "lblRX_Desc"
        Me.lblRX_Desc_Coup.Visible = False
        '
        'lblMonInputPol2
        '
        Me.lblMonInputPol2.AutoSize = True
        Me.lblMonInputPol2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonInputPol2.Location = New System.Drawing.Point(7, 67)
        Me.lblMonInputPol2.Name = "lblMonInputPol2"
        Me.lblMonInputPol2.Size = New System.Drawing.Size(79, 13)
        Me.lblMonInputPol2.TabIndex = 181
        Me.lblMonInputPol2.Text = "Monitor Polarity"
        Me.lblMonInputPol2.Visible = False
        '
        'lblRX_Desc_Coup2
        '
        Me.lblRX_Desc_Coup2.AutoSize = True
        Me.lblRX_Desc_Coup2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRX_Desc_Coup2.Location = New System.Drawing.Point(8, 31)
        Me.lblRX_Desc_Coup2.Name = "lblRX_Desc_Coup2"
        Me.lblRX_Desc_Coup2.Size = New System.Drawing.Size(129, 13)
        Me.lblRX_Desc_Coup2.TabIndex = 98
        Me.lblRX_Desc_Coup2.Text = "RX Discriminator Coupling"
        Me.lblRX_Desc_Coup2.Visible = False
        '
        'lblMonInputPol
        '
        Me.lblMonInputPol.AutoSize = True
        Me.lblMonInputPol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonInputPol.Location = New System.Drawing.Point(142, 67)
        Me.lblMonInputPol.Name = "lblMonInputPol"
        Me.lblMonInputPol.Size = New System.Drawing.Size(77, 13)
        Me.lblMonInputPol.TabIndex = 180
        Me.lblMonInputPol.Text = "lblMonInputPol"
        Me.lblMonInputPol.Visible = False
        '
        'lblMicGain
        '
        Me.lblMicGain.AutoSize = True
        Me.lblMicGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMicGain.Location = New System.Drawing.Point(143, 97)
        Me.lblMicGain.Name = "lblMicGain"
        Me.lblMicGain.Size = New System.Drawing.Size(56, 13)
        Me.lblMicGain.TabIndex = 174
        Me.lblMicGain.Text = "lblMicGain"
        Me.lblMicGain.Visible = False
        '
        'lblAPASidetone2
        '
        Me.lblAPASidetone2.AutoSize = True
        Me.lblAPASidetone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPASidetone2.Location = New System.Drawing.Point(8, 48)
        Me.lblAPASidetone2.Name = "lblAPASidetone2"
        Me.lblAPASidetone2.Size = New System.Drawing.Size(76, 13)
        Me.lblAPASidetone2.TabIndex = 179
        Me.lblAPASidetone2.Text = "Audio PA Gain"
        Me.lblAPASidetone2.Visible = False
        '
        'lblMicGain2
        '
        Me.lblMicGain2.AutoSize = True
        Me.lblMicGain2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMicGain2.Location = New System.Drawing.Point(8, 97)
        Me.lblMicGain2.Name = "lblMicGain2"
        Me.lblMicGain2.Size = New System.Drawing.Size(88, 13)
        Me.lblMicGain2.TabIndex = 175
        Me.lblMicGain2.Text = "Microphone Gain"
        Me.lblMicGain2.Visible = False
        '
        'lblAPASidetone
        '
        Me.lblAPASidetone.AutoSize = True
        Me.lblAPASidetone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAPASidetone.Location = New System.Drawing.Point(143, 48)
        Me.lblAPASidetone.Name = "lblAPASidetone"
        Me.lblAPASidetone.Size = New System.Drawing.Size(80, 13)
        Me.lblAPASidetone.TabIndex = 178
        Me.lblAPASidetone.Text = "lblAPASidetone"
        Me.lblAPASidetone.Visible = False
        '
        'lblMicMute
        '
        Me.lblMicMute.AutoSize = True
        Me.lblMicMute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMicMute.Location = New System.Drawing.Point(143, 84)
        Me.lblMicMute.Name = "lblMicMute"
        Me.lblMicMute.Size = New System.Drawing.Size(58, 13)
        Me.lblMicMute.TabIndex = 176
        Me.lblMicMute.Text = "lblMicMute"
        Me.lblMicMute.Visible = False
        '
        'lblMicMute2
        '
        Me.lblMicMute2.AutoSize = True
        Me.lblMicMute2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMicMute2.Location = New System.Drawing.Point(8, 84)
        Me.lblMicMute2.Name = "lblMicMute2"
        Me.lblMicMute2.Size = New System.Drawing.Size(61, 13)
        Me.lblMicMute2.TabIndex = 177
        Me.lblMicMute2.Text = "Audio Input"
        Me.lblMicMute2.Visible = False
        '
        'gbSumProt
        '
        Me.gbSumProt.Controls.Add(Me.TableLayoutPanel6)
        Me.gbSumProt.Location = New System.Drawing.Point(329, 138)
        Me.gbSumProt.Name = "gbSumProt"
        Me.gbSumProt.Size = New System.Drawing.Size(288, 33)
        Me.gbSumProt.TabIndex = 189
        Me.gbSumProt.TabStop = False
        Me.gbSumProt.Text = "Protocol"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.86014!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.13986!))
        Me.TableLayoutPanel6.Controls.Add(Me.lblModemProtocol, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.lblModemProtocol2, 0, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 13)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(288, 20)
        Me.TableLayoutPanel6.TabIndex = 187
        '
        'lblModemProtocol
        '
        Me.lblModemProtocol.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblModemProtocol.AutoSize = True
        Me.lblModemProtocol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModemProtocol.Location = New System.Drawing.Point(119, 2)
        Me.lblModemProtocol.Name = "lblModemProtocol"
        Me.lblModemProtocol.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblModemProtocol.Size = New System.Drawing.Size(113, 15)
        Me.lblModemProtocol.TabIndex = 165
        Me.lblModemProtocol.Text = "lblModemProtocol"
        '
        'lblModemProtocol2
        '
        Me.lblModemProtocol2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblModemProtocol2.AutoSize = True
        Me.lblModemProtocol2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModemProtocol2.Location = New System.Drawing.Point(5, 2)
        Me.lblModemProtocol2.Name = "lblModemProtocol2"
        Me.lblModemProtocol2.Size = New System.Drawing.Size(98, 15)
        Me.lblModemProtocol2.TabIndex = 166
        Me.lblModemProtocol2.Text = "Modem Protocol"
        '
        'gbProtocol2
        '
        Me.gbProtocol2.Controls.Add(Me.Label33)
        Me.gbProtocol2.Controls.Add(Me.TableLayoutPanel7)
        Me.gbProtocol2.Location = New System.Drawing.Point(329, 173)
        Me.gbProtocol2.Name = "gbProtocol2"
        Me.gbProtocol2.Size = New System.Drawing.Size(288, 155)
        Me.gbProtocol2.TabIndex = 168
        Me.gbProtocol2.TabStop = False
        Me.gbProtocol2.Text = "Ralredor 2.00"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(6, 73)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(0, 13)
        Me.Label33.TabIndex = 172
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.TableLayoutPanel7.ColumnCount = 2
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 338.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.lblRP_PartPacketTimeOut, 1, 7)
        Me.TableLayoutPanel7.Controls.Add(Me.lblRP_DeadCarBefrSymSync, 1, 6)
        Me.TableLayoutPanel7.Controls.Add(Me.lblRP_TimeOutTime, 1, 5)
        Me.TableLayoutPanel7.Controls.Add(Me.lblSStationID2, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.lblRP_TimeOutTime2, 0, 5)
        Me.TableLayoutPanel7.Controls.Add(Me.lblRP_DeadCarBefrSymSync2, 0, 6)
        Me.TableLayoutPanel7.Controls.Add(Me.lblRP_MsgRtyLim, 1, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.lblRP_PartPacketTimeOut2, 0, 7)
        Me.TableLayoutPanel7.Controls.Add(Me.lblAckReqd, 1, 3)
        Me.TableLayoutPanel7.Controls.Add(Me.lblSStationID, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.lblDDStationID2, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.lblDDStationID, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.lblMask2, 0, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.lblMask, 1, 2)
        Me.TableLayoutPanel7.Controls.Add(Me.lblRP_MsgRtyLim2, 0, 4)
        Me.TableLayoutPanel7.Controls.Add(Me.lblAckReqd2, 0, 3)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(0, 14)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 8
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(288, 141)
        Me.TableLayoutPanel7.TabIndex = 189
        '
        'lblRP_PartPacketTimeOut
        '
        Me.lblRP_PartPacketTimeOut.AutoSize = True
        Me.lblRP_PartPacketTimeOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRP_PartPacketTimeOut.Location = New System.Drawing.Point(180, 121)
        Me.lblRP_PartPacketTimeOut.Name = "lblRP_PartPacketTimeOut"
        Me.lblRP_PartPacketTimeOut.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblRP_PartPacketTimeOut.Size = New System.Drawing.Size(155, 15)
        Me.lblRP_PartPacketTimeOut.TabIndex = 179
        Me.lblRP_PartPacketTimeOut.Text = "lblRP_PartPacketTimeOut"
        '
        'lblRP_DeadCarBefrSymSync
        '
        Me.lblRP_DeadCarBefrSymSync.AutoSize = True
        Me.lblRP_DeadCarBefrSymSync.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRP_DeadCarBefrSymSync.Location = New System.Drawing.Point(180, 104)
        Me.lblRP_DeadCarBefrSymSync.Name = "lblRP_DeadCarBefrSymSync"
        Me.lblRP_DeadCarBefrSymSync.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblRP_DeadCarBefrSymSync.Size = New System.Drawing.Size(170, 15)
        Me.lblRP_DeadCarBefrSymSync.TabIndex = 181
        Me.lblRP_DeadCarBefrSymSync.Text = "lblRP_DeadCarBefrSymSync"
        '
        'lblRP_TimeOutTime
        '
        Me.lblRP_TimeOutTime.AutoSize = True
        Me.lblRP_TimeOutTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRP_TimeOutTime.Location = New System.Drawing.Point(180, 87)
        Me.lblRP_TimeOutTime.Name = "lblRP_TimeOutTime"
        Me.lblRP_TimeOutTime.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblRP_TimeOutTime.Size = New System.Drawing.Size(124, 15)
        Me.lblRP_TimeOutTime.TabIndex = 183
        Me.lblRP_TimeOutTime.Text = "lblRP_TimeOutTime"
        '
        'lblSStationID2
        '
        Me.lblSStationID2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSStationID2.AutoSize = True
        Me.lblSStationID2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSStationID2.Location = New System.Drawing.Point(5, 2)
        Me.lblSStationID2.Name = "lblSStationID2"
        Me.lblSStationID2.Size = New System.Drawing.Size(102, 15)
        Me.lblSStationID2.TabIndex = 162
        Me.lblSStationID2.Text = "Source Station ID"
        '
        'lblRP_TimeOutTime2
        '
        Me.lblRP_TimeOutTime2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRP_TimeOutTime2.AutoSize = True
        Me.lblRP_TimeOutTime2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRP_TimeOutTime2.Location = New System.Drawing.Point(5, 87)
        Me.lblRP_TimeOutTime2.Name = "lblRP_TimeOutTime2"
        Me.lblRP_TimeOutTime2.Size = New System.Drawing.Size(88, 15)
        Me.lblRP_TimeOutTime2.TabIndex = 184
        Me.lblRP_TimeOutTime2.Text = "Time Out Time"
        '
        'lblRP_DeadCarBefrSymSync2
        '
        Me.lblRP_DeadCarBefrSymSync2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRP_DeadCarBefrSymSync2.AutoSize = True
        Me.lblRP_DeadCarBefrSymSync2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRP_DeadCarBefrSymSync2.Location = New System.Drawing.Point(5, 104)
        Me.lblRP_DeadCarBefrSymSync2.Name = "lblRP_DeadCarBefrSymSync2"
        Me.lblRP_DeadCarBefrSymSync2.Size = New System.Drawing.Size(148, 15)
        Me.lblRP_DeadCarBefrSymSync2.TabIndex = 182
        Me.lblRP_DeadCarBefrSymSync2.Text = "Dead Carrier Before Sync."
        '
        'lblRP_MsgRtyLim
        '
        Me.lblRP_MsgRtyLim.AutoSize = True
        Me.lblRP_MsgRtyLim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRP_MsgRtyLim.Location = New System.Drawing.Point(180, 70)
        Me.lblRP_MsgRtyLim.Name = "lblRP_MsgRtyLim"
        Me.lblRP_MsgRtyLim.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblRP_MsgRtyLim.Size = New System.Drawing.Size(111, 15)
        Me.lblRP_MsgRtyLim.TabIndex = 175
        Me.lblRP_MsgRtyLim.Text = "lblRP_MsgRtyLim"
        '
        'lblRP_PartPacketTimeOut2
        '
        Me.lblRP_PartPacketTimeOut2.AutoSize = True
        Me.lblRP_PartPacketTimeOut2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRP_PartPacketTimeOut2.Location = New System.Drawing.Point(5, 121)
        Me.lblRP_PartPacketTimeOut2.Name = "lblRP_PartPacketTimeOut2"
        Me.lblRP_PartPacketTimeOut2.Size = New System.Drawing.Size(135, 15)
        Me.lblRP_PartPacketTimeOut2.TabIndex = 180
        Me.lblRP_PartPacketTimeOut2.Text = "Partial Packet Time Out"
        '
        'lblAckReqd
        '
        Me.lblAckReqd.AutoSize = True
        Me.lblAckReqd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAckReqd.Location = New System.Drawing.Point(180, 53)
        Me.lblAckReqd.Name = "lblAckReqd"
        Me.lblAckReqd.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblAckReqd.Size = New System.Drawing.Size(74, 15)
        Me.lblAckReqd.TabIndex = 173
        Me.lblAckReqd.Text = "lblAckReqd"
        '
        'lblSStationID
        '
        Me.lblSStationID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSStationID.AutoSize = True
        Me.lblSStationID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSStationID.Location = New System.Drawing.Point(180, 2)
        Me.lblSStationID.Name = "lblSStationID"
        Me.lblSStationID.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblSStationID.Size = New System.Drawing.Size(83, 15)
        Me.lblSStationID.TabIndex = 161
        Me.lblSStationID.Text = "lblSStationID"
        '
        'lblDDStationID2
        '
        Me.lblDDStationID2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDDStationID2.AutoSize = True
        Me.lblDDStationID2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDDStationID2.Location = New System.Drawing.Point(5, 19)
        Me.lblDDStationID2.Name = "lblDDStationID2"
        Me.lblDDStationID2.Size = New System.Drawing.Size(167, 15)
        Me.lblDDStationID2.TabIndex = 168
        Me.lblDDStationID2.Text = "Default Destination Station ID"
        '
        'lblDDStationID
        '
        Me.lblDDStationID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDDStationID.AutoSize = True
        Me.lblDDStationID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDDStationID.Location = New System.Drawing.Point(180, 19)
        Me.lblDDStationID.Name = "lblDDStationID"
        Me.lblDDStationID.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblDDStationID.Size = New System.Drawing.Size(93, 15)
        Me.lblDDStationID.TabIndex = 167
        Me.lblDDStationID.Text = "lblDDStationID"
        '
        'lblMask2
        '
        Me.lblMask2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMask2.AutoSize = True
        Me.lblMask2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMask2.Location = New System.Drawing.Point(5, 36)
        Me.lblMask2.Name = "lblMask2"
        Me.lblMask2.Size = New System.Drawing.Size(37, 15)
        Me.lblMask2.TabIndex = 166
        Me.lblMask2.Text = "Mask"
        '
        'lblMask
        '
        Me.lblMask.AutoSize = True
        Me.lblMask.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMask.Location = New System.Drawing.Point(180, 36)
        Me.lblMask.Name = "lblMask"
        Me.lblMask.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblMask.Size = New System.Drawing.Size(55, 15)
        Me.lblMask.TabIndex = 165
        Me.lblMask.Text = "lblMask"
        '
        'lblRP_MsgRtyLim2
        '
        Me.lblRP_MsgRtyLim2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRP_MsgRtyLim2.AutoSize = True
        Me.lblRP_MsgRtyLim2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRP_MsgRtyLim2.Location = New System.Drawing.Point(5, 70)
        Me.lblRP_MsgRtyLim2.Name = "lblRP_MsgRtyLim2"
        Me.lblRP_MsgRtyLim2.Size = New System.Drawing.Size(119, 15)
        Me.lblRP_MsgRtyLim2.TabIndex = 176
        Me.lblRP_MsgRtyLim2.Text = "Message Retry Limit"
        '
        'lblAckReqd2
        '
        Me.lblAckReqd2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblAckReqd2.AutoSize = True
        Me.lblAckReqd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAckReqd2.Location = New System.Drawing.Point(5, 53)
        Me.lblAckReqd2.Name = "lblAckReqd2"
        Me.lblAckReqd2.Size = New System.Drawing.Size(146, 15)
        Me.lblAckReqd2.TabIndex = 174
        Me.lblAckReqd2.Text = "Acknowledgment after TX"
        '
        'gbSumGenSet
        '
        Me.gbSumGenSet.Controls.Add(Me.tlpSumGenSet)
        Me.gbSumGenSet.Location = New System.Drawing.Point(3, 149)
        Me.gbSumGenSet.Name = "gbSumGenSet"
        Me.gbSumGenSet.Size = New System.Drawing.Size(320, 221)
        Me.gbSumGenSet.TabIndex = 191
        Me.gbSumGenSet.TabStop = False
        Me.gbSumGenSet.Text = "General Settings:"
        '
        'tlpSumGenSet
        '
        Me.tlpSumGenSet.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.tlpSumGenSet.ColumnCount = 2
        Me.tlpSumGenSet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpSumGenSet.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpSumGenSet.Controls.Add(Me.lblTXPreEmph, 1, 10)
        Me.tlpSumGenSet.Controls.Add(Me.lblRXDeEmph2, 0, 11)
        Me.tlpSumGenSet.Controls.Add(Me.lblGreenLed, 1, 5)
        Me.tlpSumGenSet.Controls.Add(Me.lblCarDetPolOut, 1, 9)
        Me.tlpSumGenSet.Controls.Add(Me.lblCarDetPolOut2, 0, 9)
        Me.tlpSumGenSet.Controls.Add(Me.lblFloCntl2, 0, 4)
        Me.tlpSumGenSet.Controls.Add(Me.BCLO_, 1, 1)
        Me.tlpSumGenSet.Controls.Add(Me.lblTXTimer2, 0, 2)
        Me.tlpSumGenSet.Controls.Add(Me.lblSqEn, 1, 8)
        Me.tlpSumGenSet.Controls.Add(Me.lblSqEn2, 0, 8)
        Me.tlpSumGenSet.Controls.Add(Me.lblTXTimer, 1, 2)
        Me.tlpSumGenSet.Controls.Add(Me.lblRedLed2, 0, 6)
        Me.tlpSumGenSet.Controls.Add(Me.lblPTT_Pol2, 0, 3)
        Me.tlpSumGenSet.Controls.Add(Me.lblPTT_Pol, 1, 3)
        Me.tlpSumGenSet.Controls.Add(Me.lblGreenLed2, 0, 5)
        Me.tlpSumGenSet.Controls.Add(Me.lblFloCntl, 1, 4)
        Me.tlpSumGenSet.Controls.Add(Me.lblRedLed, 1, 6)
        Me.tlpSumGenSet.Controls.Add(Me.lblUart2, 0, 7)
        Me.tlpSumGenSet.Controls.Add(Me.lblUart, 1, 7)
        Me.tlpSumGenSet.Controls.Add(Me.lblRXDeEmph, 1, 11)
        Me.tlpSumGenSet.Controls.Add(Me.lblTXPreEmph2, 0, 10)
        Me.tlpSumGenSet.Controls.Add(Me.lblRNET2, 0, 0)
        Me.tlpSumGenSet.Controls.Add(Me.BCLO_2, 0, 1)
        Me.tlpSumGenSet.Controls.Add(Me.lblRNET, 1, 0)
        Me.tlpSumGenSet.Location = New System.Drawing.Point(0, 15)
        Me.tlpSumGenSet.Name = "tlpSumGenSet"
        Me.tlpSumGenSet.RowCount = 12
        Me.tlpSumGenSet.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumGenSet.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumGenSet.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumGenSet.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumGenSet.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumGenSet.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumGenSet.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumGenSet.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumGenSet.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumGenSet.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumGenSet.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpSumGenSet.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpSumGenSet.Size = New System.Drawing.Size(320, 206)
        Me.tlpSumGenSet.TabIndex = 183
        '
        'lblTXPreEmph
        '
        Me.lblTXPreEmph.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTXPreEmph.AutoSize = True
        Me.lblTXPreEmph.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXPreEmph.Location = New System.Drawing.Point(159, 172)
        Me.lblTXPreEmph.Name = "lblTXPreEmph"
        Me.lblTXPreEmph.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblTXPreEmph.Size = New System.Drawing.Size(92, 15)
        Me.lblTXPreEmph.TabIndex = 82
        Me.lblTXPreEmph.Text = "lblTXPreEmph"
        '
        'lblRXDeEmph2
        '
        Me.lblRXDeEmph2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRXDeEmph2.AutoSize = True
        Me.lblRXDeEmph2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXDeEmph2.Location = New System.Drawing.Point(5, 189)
        Me.lblRXDeEmph2.Name = "lblRXDeEmph2"
        Me.lblRXDeEmph2.Size = New System.Drawing.Size(101, 15)
        Me.lblRXDeEmph2.TabIndex = 90
        Me.lblRXDeEmph2.Text = "RX De-emphasis"
        '
        'lblGreenLed
        '
        Me.lblGreenLed.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblGreenLed.AutoSize = True
        Me.lblGreenLed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGreenLed.Location = New System.Drawing.Point(159, 87)
        Me.lblGreenLed.Name = "lblGreenLed"
        Me.lblGreenLed.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblGreenLed.Size = New System.Drawing.Size(80, 15)
        Me.lblGreenLed.TabIndex = 117
        Me.lblGreenLed.Text = "lblGreenLed"
        '
        'lblCarDetPolOut
        '
        Me.lblCarDetPolOut.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCarDetPolOut.AutoSize = True
        Me.lblCarDetPolOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCarDetPolOut.Location = New System.Drawing.Point(159, 155)
        Me.lblCarDetPolOut.Name = "lblCarDetPolOut"
        Me.lblCarDetPolOut.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblCarDetPolOut.Size = New System.Drawing.Size(100, 15)
        Me.lblCarDetPolOut.TabIndex = 94
        Me.lblCarDetPolOut.Text = "lblCarDetPolOut"
        '
        'lblCarDetPolOut2
        '
        Me.lblCarDetPolOut2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblCarDetPolOut2.AutoSize = True
        Me.lblCarDetPolOut2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCarDetPolOut2.Location = New System.Drawing.Point(5, 155)
        Me.lblCarDetPolOut2.Name = "lblCarDetPolOut2"
        Me.lblCarDetPolOut2.Size = New System.Drawing.Size(128, 15)
        Me.lblCarDetPolOut2.TabIndex = 95
        Me.lblCarDetPolOut2.Text = "CD Output Logic Level"
        '
        'lblFloCntl2
        '
        Me.lblFloCntl2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFloCntl2.AutoSize = True
        Me.lblFloCntl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFloCntl2.Location = New System.Drawing.Point(5, 70)
        Me.lblFloCntl2.Name = "lblFloCntl2"
        Me.lblFloCntl2.Size = New System.Drawing.Size(75, 15)
        Me.lblFloCntl2.TabIndex = 156
        Me.lblFloCntl2.Text = "Flow Control"
        '
        'BCLO_
        '
        Me.BCLO_.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.BCLO_.AutoSize = True
        Me.BCLO_.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCLO_.Location = New System.Drawing.Point(159, 19)
        Me.BCLO_.Name = "BCLO_"
        Me.BCLO_.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.BCLO_.Size = New System.Drawing.Size(51, 15)
        Me.BCLO_.TabIndex = 85
        Me.BCLO_.Text = "BCLO_"
        '
        'lblTXTimer2
        '
        Me.lblTXTimer2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTXTimer2.AutoSize = True
        Me.lblTXTimer2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXTimer2.Location = New System.Drawing.Point(5, 36)
        Me.lblTXTimer2.Name = "lblTXTimer2"
        Me.lblTXTimer2.Size = New System.Drawing.Size(105, 15)
        Me.lblTXTimer2.TabIndex = 100
        Me.lblTXTimer2.Text = "TX Timeout Timer"
        '
        'lblSqEn
        '
        Me.lblSqEn.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSqEn.AutoSize = True
        Me.lblSqEn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSqEn.Location = New System.Drawing.Point(159, 138)
        Me.lblSqEn.Name = "lblSqEn"
        Me.lblSqEn.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblSqEn.Size = New System.Drawing.Size(55, 15)
        Me.lblSqEn.TabIndex = 91
        Me.lblSqEn.Text = "lblSqEn"
        '
        'lblSqEn2
        '
        Me.lblSqEn2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSqEn2.AutoSize = True
        Me.lblSqEn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSqEn2.Location = New System.Drawing.Point(5, 138)
        Me.lblSqEn2.Name = "lblSqEn2"
        Me.lblSqEn2.Size = New System.Drawing.Size(94, 15)
        Me.lblSqEn2.TabIndex = 92
        Me.lblSqEn2.Text = "Squelch Enable"
        '
        'lblTXTimer
        '
        Me.lblTXTimer.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTXTimer.AutoSize = True
        Me.lblTXTimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXTimer.Location = New System.Drawing.Point(159, 36)
        Me.lblTXTimer.Name = "lblTXTimer"
        Me.lblTXTimer.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblTXTimer.Size = New System.Drawing.Size(72, 15)
        Me.lblTXTimer.TabIndex = 99
        Me.lblTXTimer.Text = "lblTXTimer"
        '
        'lblRedLed2
        '
        Me.lblRedLed2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRedLed2.AutoSize = True
        Me.lblRedLed2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRedLed2.Location = New System.Drawing.Point(5, 104)
        Me.lblRedLed2.Name = "lblRedLed2"
        Me.lblRedLed2.Size = New System.Drawing.Size(57, 15)
        Me.lblRedLed2.TabIndex = 148
        Me.lblRedLed2.Text = "Red LED"
        '
        'lblPTT_Pol2
        '
        Me.lblPTT_Pol2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPTT_Pol2.AutoSize = True
        Me.lblPTT_Pol2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPTT_Pol2.Location = New System.Drawing.Point(5, 53)
        Me.lblPTT_Pol2.Name = "lblPTT_Pol2"
        Me.lblPTT_Pol2.Size = New System.Drawing.Size(146, 15)
        Me.lblPTT_Pol2.TabIndex = 102
        Me.lblPTT_Pol2.Text = "Test Pin Input Logic Level"
        '
        'lblPTT_Pol
        '
        Me.lblPTT_Pol.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPTT_Pol.AutoSize = True
        Me.lblPTT_Pol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPTT_Pol.Location = New System.Drawing.Point(159, 53)
        Me.lblPTT_Pol.Name = "lblPTT_Pol"
        Me.lblPTT_Pol.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblPTT_Pol.Size = New System.Drawing.Size(72, 15)
        Me.lblPTT_Pol.TabIndex = 101
        Me.lblPTT_Pol.Text = "lblPTT_Pol"
        '
        'lblGreenLed2
        '
        Me.lblGreenLed2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblGreenLed2.AutoSize = True
        Me.lblGreenLed2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGreenLed2.Location = New System.Drawing.Point(5, 87)
        Me.lblGreenLed2.Name = "lblGreenLed2"
        Me.lblGreenLed2.Size = New System.Drawing.Size(68, 15)
        Me.lblGreenLed2.TabIndex = 118
        Me.lblGreenLed2.Text = "Green LED"
        '
        'lblFloCntl
        '
        Me.lblFloCntl.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFloCntl.AutoSize = True
        Me.lblFloCntl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFloCntl.Location = New System.Drawing.Point(159, 70)
        Me.lblFloCntl.Name = "lblFloCntl"
        Me.lblFloCntl.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblFloCntl.Size = New System.Drawing.Size(63, 15)
        Me.lblFloCntl.TabIndex = 155
        Me.lblFloCntl.Text = "lblFloCntl"
        '
        'lblRedLed
        '
        Me.lblRedLed.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRedLed.AutoSize = True
        Me.lblRedLed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRedLed.Location = New System.Drawing.Point(159, 104)
        Me.lblRedLed.Name = "lblRedLed"
        Me.lblRedLed.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblRedLed.Size = New System.Drawing.Size(69, 15)
        Me.lblRedLed.TabIndex = 147
        Me.lblRedLed.Text = "lblRedLed"
        '
        'lblUart2
        '
        Me.lblUart2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblUart2.AutoSize = True
        Me.lblUart2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUart2.Location = New System.Drawing.Point(5, 121)
        Me.lblUart2.Name = "lblUart2"
        Me.lblUart2.Size = New System.Drawing.Size(88, 15)
        Me.lblUart2.TabIndex = 158
        Me.lblUart2.Text = "Data Uart Rate"
        '
        'lblUart
        '
        Me.lblUart.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblUart.AutoSize = True
        Me.lblUart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUart.Location = New System.Drawing.Point(159, 121)
        Me.lblUart.Name = "lblUart"
        Me.lblUart.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblUart.Size = New System.Drawing.Size(48, 15)
        Me.lblUart.TabIndex = 157
        Me.lblUart.Text = "lblUart"
        '
        'lblRXDeEmph
        '
        Me.lblRXDeEmph.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRXDeEmph.AutoSize = True
        Me.lblRXDeEmph.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRXDeEmph.Location = New System.Drawing.Point(159, 189)
        Me.lblRXDeEmph.Name = "lblRXDeEmph"
        Me.lblRXDeEmph.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblRXDeEmph.Size = New System.Drawing.Size(91, 15)
        Me.lblRXDeEmph.TabIndex = 89
        Me.lblRXDeEmph.Text = "lblRXDeEmph"
        '
        'lblTXPreEmph2
        '
        Me.lblTXPreEmph2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTXPreEmph2.AutoSize = True
        Me.lblTXPreEmph2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXPreEmph2.Location = New System.Drawing.Point(5, 172)
        Me.lblTXPreEmph2.Name = "lblTXPreEmph2"
        Me.lblTXPreEmph2.Size = New System.Drawing.Size(102, 15)
        Me.lblTXPreEmph2.TabIndex = 83
        Me.lblTXPreEmph2.Text = "TX Pre-emphasis"
        '
        'lblRNET2
        '
        Me.lblRNET2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRNET2.AutoSize = True
        Me.lblRNET2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRNET2.Location = New System.Drawing.Point(5, 2)
        Me.lblRNET2.Name = "lblRNET2"
        Me.lblRNET2.Size = New System.Drawing.Size(88, 15)
        Me.lblRNET2.TabIndex = 78
        Me.lblRNET2.Text = "A/B Input           "
        '
        'BCLO_2
        '
        Me.BCLO_2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.BCLO_2.AutoSize = True
        Me.BCLO_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCLO_2.Location = New System.Drawing.Point(5, 19)
        Me.BCLO_2.Name = "BCLO_2"
        Me.BCLO_2.Size = New System.Drawing.Size(146, 15)
        Me.BCLO_2.TabIndex = 86
        Me.BCLO_2.Text = "Busy Channel TX Lockout"
        '
        'lblRNET
        '
        Me.lblRNET.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRNET.AutoSize = True
        Me.lblRNET.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRNET.Location = New System.Drawing.Point(159, 2)
        Me.lblRNET.Name = "lblRNET"
        Me.lblRNET.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblRNET.Size = New System.Drawing.Size(58, 15)
        Me.lblRNET.TabIndex = 77
        Me.lblRNET.Text = "lblRNET"
        '
        'gbAlignment
        '
        Me.gbAlignment.Controls.Add(Me.TableLayoutPanel11)
        Me.gbAlignment.Controls.Add(Me.tlpSumAuxGain)
        Me.gbAlignment.Controls.Add(Me.TableLayoutPanel10)
        Me.gbAlignment.Controls.Add(Me.tlpSumCarDet)
        Me.gbAlignment.Location = New System.Drawing.Point(3, 372)
        Me.gbAlignment.Name = "gbAlignment"
    End Sub
End Class
