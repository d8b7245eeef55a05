Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.QuitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadRadioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadFullConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramRadioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangePassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TerminalModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpgradeFirmwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadioPersonalityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelcallMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.PTuneRadioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewAboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblTX_Freq = New System.Windows.Forms.Label()
        Me.gbterminal = New System.Windows.Forms.GroupBox()
        Me.rtbTerminal = New System.Windows.Forms.RichTextBox()
        Me.gbStatus = New System.Windows.Forms.GroupBox()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.lblProg = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.tcMain = New System.Windows.Forms.TabControl()
        Me.tpFrequency = New System.Windows.Forms.TabPage()
        Me.lblFrCh2a = New System.Windows.Forms.Label()
        Me.lblFrCh1a = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rtbRXFreq_2 = New System.Windows.Forms.RichTextBox()
        Me.rtbRXFreq_1 = New System.Windows.Forms.RichTextBox()
        Me.rtbTXFreq_2 = New System.Windows.Forms.RichTextBox()
        Me.rtbTXFreq_1 = New System.Windows.Forms.RichTextBox()
        Me.tpGeneral = New System.Windows.Forms.TabPage()
        Me.tlpPower = New System.Windows.Forms.TableLayoutPanel()
        Me.lblPerChVal2 = New System.Windows.Forms.Label()
        Me.rtbPWRLCh2 = New System.Windows.Forms.RichTextBox()
        Me.lblPWRLCh = New System.Windows.Forms.Label()
        Me.rtbPWRLCh1 = New System.Windows.Forms.RichTextBox()
        Me.lblPerChVal1 = New System.Windows.Forms.Label()
        Me.rtbPWRHCh2 = New System.Windows.Forms.RichTextBox()
        Me.rtbPWRHCh1 = New System.Windows.Forms.RichTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblPerChVal = New System.Windows.Forms.Label()
        Me.gbCOMNHIPWR = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.hsCOMNHIPWR = New System.Windows.Forms.HScrollBar()
        Me.rtbCOMNHIPWR = New System.Windows.Forms.RichTextBox()
        Me.gbCOMNLOPWR = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.hsCOMNLOPWR = New System.Windows.Forms.HScrollBar()
        Me.rtbCOMNLOPWR = New System.Windows.Forms.RichTextBox()
        Me.gbAudioInput = New System.Windows.Forms.GroupBox()
        Me.rbUnmute = New System.Windows.Forms.RadioButton()
        Me.gbMicGain = New System.Windows.Forms.GroupBox()
        Me.rbMicGainLo = New System.Windows.Forms.RadioButton()
        Me.rbMicGainHi = New System.Windows.Forms.RadioButton()
        Me.rbMute = New System.Windows.Forms.RadioButton()
        Me.gbTestPin = New System.Windows.Forms.GroupBox()
        Me.rbPTT_Pol_Lo = New System.Windows.Forms.RadioButton()
        Me.rbPTT_Pol_Hi = New System.Windows.Forms.RadioButton()
        Me.gbRedLed = New System.Windows.Forms.GroupBox()
        Me.rbTX = New System.Windows.Forms.RadioButton()
        Me.rbRdOff = New System.Windows.Forms.RadioButton()
        Me.gbUartRate = New System.Windows.Forms.GroupBox()
        Me.rbUart2400 = New System.Windows.Forms.RadioButton()
        Me.rbUart4800 = New System.Windows.Forms.RadioButton()
        Me.rbUart9600 = New System.Windows.Forms.RadioButton()
        Me.rbUart19200 = New System.Windows.Forms.RadioButton()
        Me.rbUart38400 = New System.Windows.Forms.RadioButton()
        Me.gbGreenLed = New System.Windows.Forms.GroupBox()
        Me.rbRXData = New System.Windows.Forms.RadioButton()
        Me.rbCarDet = New System.Windows.Forms.RadioButton()
        Me.rbPowerOn = New System.Windows.Forms.RadioButton()
        Me.rbGrOFF = New System.Windows.Forms.RadioButton()
        Me.rbRXSynthLock = New System.Windows.Forms.RadioButton()
        Me.gbABPinType = New System.Windows.Forms.GroupBox()
        Me.rbRNET = New System.Windows.Forms.RadioButton()
        Me.rbHiLoPwr = New System.Windows.Forms.RadioButton()
        Me.gbMonitorPol = New System.Windows.Forms.GroupBox()
        Me.rbMonInputPolLo = New System.Windows.Forms.RadioButton()
        Me.rbMonInputPolHi = New System.Windows.Forms.RadioButton()
        Me.gbRXDisc = New System.Windows.Forms.GroupBox()
        Me.rbDiscCoupDC = New System.Windows.Forms.RadioButton()
        Me.rbDiscCoupAC = New System.Windows.Forms.RadioButton()
        Me.gbAudioPA = New System.Windows.Forms.GroupBox()
        Me.rbAudioPAOff = New System.Windows.Forms.RadioButton()
        Me.rbAudioPAOn = New System.Windows.Forms.RadioButton()
        Me.gbHPF = New System.Windows.Forms.GroupBox()
        Me.rbHPF50 = New System.Windows.Forms.RadioButton()
        Me.rbHPF250 = New System.Windows.Forms.RadioButton()
        Me.tpModem = New System.Windows.Forms.TabPage()
        Me.gbFlowCntl = New System.Windows.Forms.GroupBox()
        Me.rbFloCntlXonXoff = New System.Windows.Forms.RadioButton()
        Me.rbFloCntlHw = New System.Windows.Forms.RadioButton()
        Me.rbFloCntlNone = New System.Windows.Forms.RadioButton()
        Me.gbModemProtocol = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.rbSQUARE_GEN = New System.Windows.Forms.RadioButton()
        Me.rbLowLatPro = New System.Windows.Forms.RadioButton()
        Me.rbBER = New System.Windows.Forms.RadioButton()
        Me.rbTestPinModePacket = New System.Windows.Forms.RadioButton()
        Me.rbTXCarrierMode = New System.Windows.Forms.RadioButton()
        Me.rbRalredorProt = New System.Windows.Forms.RadioButton()
        Me.rbStrProt = New System.Windows.Forms.RadioButton()
        Me.gbStreaming = New System.Windows.Forms.GroupBox()
        Me.lblFSW = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_n_Sym_FSW = New System.Windows.Forms.Label()
        Me.cbFSW = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.gbRalredorProt = New System.Windows.Forms.GroupBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.rtbRP_PartPacketTimeOut = New System.Windows.Forms.RichTextBox()
        Me.rtbRP_DeadCarBefrSymSync = New System.Windows.Forms.RichTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.rtbRP_TimeOutTime = New System.Windows.Forms.RichTextBox()
        Me.rtbRP_MsgRtyLim = New System.Windows.Forms.RichTextBox()
        Me.lblRetLim = New System.Windows.Forms.Label()
        Me.lblTimeOutTime = New System.Windows.Forms.Label()
        Me.chkAckReqd = New System.Windows.Forms.CheckBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.rtbRP_SUBUNIT_MASK = New System.Windows.Forms.RichTextBox()
        Me.rtbRP_UNIT_MASK = New System.Windows.Forms.RichTextBox()
        Me.rtbRP_GROUP_MASK = New System.Windows.Forms.RichTextBox()
        Me.rtbRP_SYSTEM_MASK = New System.Windows.Forms.RichTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.rtbRP_DD_SUBUNIT_ID = New System.Windows.Forms.RichTextBox()
        Me.rtbRP_DD_UNIT_ID = New System.Windows.Forms.RichTextBox()
        Me.rtbRP_DD_GROUP_ID = New System.Windows.Forms.RichTextBox()
        Me.rtbRP_DD_SYSTEM_ID = New System.Windows.Forms.RichTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.rtbRP_SUBUNIT_ID = New System.Windows.Forms.RichTextBox()
        Me.rtbRP_UNIT_ID = New System.Windows.Forms.RichTextBox()
        Me.rtbRP_GROUP_ID = New System.Windows.Forms.RichTextBox()
        Me.rtbRP_SYSTEM_ID = New System.Windows.Forms.RichTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tpAnalog = New System.Windows.Forms.TabPage()
        Me.gbRXDeEmphasis = New System.Windows.Forms.GroupBox()
        Me.rbRXFlat = New System.Windows.Forms.RadioButton()
        Me.rbRXDE = New System.Windows.Forms.RadioButton()
        Me.gbTXTimeOutTimer = New System.Windows.Forms.GroupBox()
        Me.rtbTXTimeOut = New System.Windows.Forms.RichTextBox()
        Me.lblTXTimeOut = New System.Windows.Forms.Label()
        Me.rbTXTimerOff = New System.Windows.Forms.RadioButton()
        Me.rbTXTimerOn = New System.Windows.Forms.RadioButton()
        Me.gbTX_BCLO = New System.Windows.Forms.GroupBox()
        Me.rbBCLO_Off = New System.Windows.Forms.RadioButton()
        Me.rbBCLO_On = New System.Windows.Forms.RadioButton()
        Me.gbTXPreEmphasis = New System.Windows.Forms.GroupBox()
        Me.rbTXFlat = New System.Windows.Forms.RadioButton()
        Me.rbTXPre = New System.Windows.Forms.RadioButton()
        Me.gbAudPAGN = New System.Windows.Forms.GroupBox()
        Me.hsAudPAGN = New System.Windows.Forms.HScrollBar()
        Me.lblAudPAGN = New System.Windows.Forms.Label()
        Me.rtbAudPAGN = New System.Windows.Forms.RichTextBox()
        Me.gbRXGN = New System.Windows.Forms.GroupBox()
        Me.hsRXGN = New System.Windows.Forms.HScrollBar()
        Me.lblRXGN = New System.Windows.Forms.Label()
        Me.rtbRXGN = New System.Windows.Forms.RichTextBox()
        Me.gbLoSqSet = New System.Windows.Forms.GroupBox()
        Me.hsLoSqSet = New System.Windows.Forms.HScrollBar()
        Me.lbLoSq = New System.Windows.Forms.Label()
        Me.rtbLoSqSet = New System.Windows.Forms.RichTextBox()
        Me.gbTXGN = New System.Windows.Forms.GroupBox()
        Me.lblTXGN = New System.Windows.Forms.Label()
        Me.hsTXGN = New System.Windows.Forms.HScrollBar()
        Me.rtbTXGN = New System.Windows.Forms.RichTextBox()
        Me.gbCDLogicLvl = New System.Windows.Forms.GroupBox()
        Me.rbCarDetLo = New System.Windows.Forms.RadioButton()
        Me.rbCarDetHi = New System.Windows.Forms.RadioButton()
        Me.gbSQEnabled = New System.Windows.Forms.GroupBox()
        Me.rbSQ_En_Off = New System.Windows.Forms.RadioButton()
        Me.rbSQ_En_On = New System.Windows.Forms.RadioButton()
        Me.gbHiSq = New System.Windows.Forms.GroupBox()
        Me.hsHiSq = New System.Windows.Forms.HScrollBar()
        Me.lblHiSq = New System.Windows.Forms.Label()
        Me.rtbHiSq = New System.Windows.Forms.RichTextBox()
        Me.tpSummary = New System.Windows.Forms.TabPage()
        Me.gbSumPerChVal = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSumPerChVal1 = New System.Windows.Forms.Label()
        Me.lblSumPerChVal2 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblPWRHCh = New System.Windows.Forms.Label()
        Me.lblPWRLCh0 = New System.Windows.Forms.Label()
        Me.lblRXFreq_1 = New System.Windows.Forms.Label()
        Me.lblTXFreq_1 = New System.Windows.Forms.Label()
        Me.lblMODBALCh = New System.Windows.Forms.Label()
        Me.lblDevCh = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblRXFreq_2 = New System.Windows.Forms.Label()
        Me.lblTXFreq_2 = New System.Windows.Forms.Label()
        Me.lblPWRHCh1 = New System.Windows.Forms.Label()
        Me.lblPWRLCh1 = New System.Windows.Forms.Label()
        Me.lblMODBALCh1 = New System.Windows.Forms.Label()
        Me.lblDevCh1 = New System.Windows.Forms.Label()
        Me.lblPWRLCh2 = New System.Windows.Forms.Label()
        Me.lblMODBALCh2 = New System.Windows.Forms.Label()
        Me.lblPWRHCh2 = New System.Windows.Forms.Label()
        Me.lblDevCh2 = New System.Windows.Forms.Label()
        Me.gbSumRadioID = New System.Windows.Forms.GroupBox()
        Me.tlpSumRadioID = New System.Windows.Forms.TableLayoutPanel()
        Me.lblFirmware = New System.Windows.Forms.Label()
        Me.lblConnector = New System.Windows.Forms.Label()
        Me.lblSupplyVolts = New System.Windows.Forms.Label()
        Me.lblIFBandwidth = New System.Windows.Forms.Label()
        Me.lblMaxPow = New System.Windows.Forms.Label()
        Me.lblSN2 = New System.Windows.Forms.Label()
        Me.lblModel2 = New System.Windows.Forms.Label()
        Me.lblFreqRange = New System.Windows.Forms.Label()
        Me.lblFirmware2 = New System.Windows.Forms.Label()
        Me.lblSupplyVolts2 = New System.Windows.Forms.Label()
        Me.lblMaxPow2 = New System.Windows.Forms.Label()
        Me.lblIFBandwidth2 = New System.Windows.Forms.Label()
        Me.lblConnector2 = New System.Windows.Forms.Label()
        Me.lblFreqRange2 = New System.Windows.Forms.Label()
        Me.lblSN3 = New System.Windows.Forms.Label()
        Me.lblModel3 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.gbStreamingSum = New System.Windows.Forms.GroupBox()
        Me.lbl_n_Sym_FSW2 = New System.Windows.Forms.Label()
        Me.lbl_n_Sym_FSW3 = New System.Windows.Forms.Label()
        Me.lblFSW3 = New System.Windows.Forms.Label()
        Me.lblFSW2 = New System.Windows.Forms.Label()
        Me.lblHPF2 = New System.Windows.Forms.Label()
        Me.lblHPF = New System.Windows.Forms.Label()
        Me.lblRX_Desc_Coup = New System.Windows.Forms.Label()
        Me.lblMonInputPol2 = New System.Windows.Forms.Label()
        Me.lblRX_Desc_Coup2 = New System.Windows.Forms.Label()
        Me.lblMonInputPol = New System.Windows.Forms.Label()
        Me.lblMicGain = New System.Windows.Forms.Label()
        Me.lblAPASidetone2 = New System.Windows.Forms.Label()
        Me.lblMicGain2 = New System.Windows.Forms.Label()
        Me.lblAPASidetone = New System.Windows.Forms.Label()
        Me.lblMicMute = New System.Windows.Forms.Label()
        Me.lblMicMute2 = New System.Windows.Forms.Label()
        Me.gbSumProt = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblModemProtocol = New System.Windows.Forms.Label()
        Me.lblModemProtocol2 = New System.Windows.Forms.Label()
        Me.gbProtocol2 = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblRP_PartPacketTimeOut = New System.Windows.Forms.Label()
        Me.lblRP_DeadCarBefrSymSync = New System.Windows.Forms.Label()
        Me.lblRP_TimeOutTime = New System.Windows.Forms.Label()
        Me.lblSStationID2 = New System.Windows.Forms.Label()
        Me.lblRP_TimeOutTime2 = New System.Windows.Forms.Label()
        Me.lblRP_DeadCarBefrSymSync2 = New System.Windows.Forms.Label()
        Me.lblRP_MsgRtyLim = New System.Windows.Forms.Label()
        Me.lblRP_PartPacketTimeOut2 = New System.Windows.Forms.Label()
        Me.lblAckReqd = New System.Windows.Forms.Label()
        Me.lblSStationID = New System.Windows.Forms.Label()
        Me.lblDDStationID2 = New System.Windows.Forms.Label()
        Me.lblDDStationID = New System.Windows.Forms.Label()
        Me.lblMask2 = New System.Windows.Forms.Label()
        Me.lblMask = New System.Windows.Forms.Label()
        Me.lblRP_MsgRtyLim2 = New System.Windows.Forms.Label()
        Me.lblAckReqd2 = New System.Windows.Forms.Label()
        Me.gbSumGenSet = New System.Windows.Forms.GroupBox()
        Me.tlpSumGenSet = New System.Windows.Forms.TableLayoutPanel()
        Me.lblTXPreEmph = New System.Windows.Forms.Label()
        Me.lblRXDeEmph2 = New System.Windows.Forms.Label()
        Me.lblGreenLed = New System.Windows.Forms.Label()
        Me.lblCarDetPolOut = New System.Windows.Forms.Label()
        Me.lblCarDetPolOut2 = New System.Windows.Forms.Label()
        Me.lblFloCntl2 = New System.Windows.Forms.Label()
        Me.BCLO_ = New System.Windows.Forms.Label()
        Me.lblTXTimer2 = New System.Windows.Forms.Label()
        Me.lblSqEn = New System.Windows.Forms.Label()
        Me.lblSqEn2 = New System.Windows.Forms.Label()
        Me.lblTXTimer = New System.Windows.Forms.Label()
        Me.lblRedLed2 = New System.Windows.Forms.Label()
        Me.lblPTT_Pol2 = New System.Windows.Forms.Label()
        Me.lblPTT_Pol = New System.Windows.Forms.Label()
        Me.lblGreenLed2 = New System.Windows.Forms.Label()
        Me.lblFloCntl = New System.Windows.Forms.Label()
        Me.lblRedLed = New System.Windows.Forms.Label()
        Me.lblUart2 = New System.Windows.Forms.Label()
        Me.lblUart = New System.Windows.Forms.Label()
        Me.lblRXDeEmph = New System.Windows.Forms.Label()
        Me.lblTXPreEmph2 = New System.Windows.Forms.Label()
        Me.lblRNET2 = New System.Windows.Forms.Label()
        Me.BCLO_2 = New System.Windows.Forms.Label()
        Me.lblRNET = New System.Windows.Forms.Label()
        Me.gbAlignment = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblData_RX_Offset2 = New System.Windows.Forms.Label()
        Me.lblData_RX_Gain3 = New System.Windows.Forms.Label()
        Me.lblData_RX_Gain2 = New System.Windows.Forms.Label()
        Me.lblData_RX_Offset3 = New System.Windows.Forms.Label()
        Me.tlpSumAuxGain = New System.Windows.Forms.TableLayoutPanel()
        Me.lblTXGN2 = New System.Windows.Forms.Label()
        Me.lblRXGN2 = New System.Windows.Forms.Label()
        Me.lblTXGN3 = New System.Windows.Forms.Label()
        Me.lblRXGN3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblRXFreq3 = New System.Windows.Forms.Label()
        Me.lblTXFreq3 = New System.Windows.Forms.Label()
        Me.lblRXFreq2 = New System.Windows.Forms.Label()
        Me.lblTXFreq2 = New System.Windows.Forms.Label()
        Me.tlpSumCarDet = New System.Windows.Forms.TableLayoutPanel()
        Me.lblHiSq3 = New System.Windows.Forms.Label()
        Me.lblLoSqSet3 = New System.Windows.Forms.Label()
        Me.lblHiSq2 = New System.Windows.Forms.Label()
        Me.lblLoSqSet2 = New System.Windows.Forms.Label()
        Me.tpRaidoUsg = New System.Windows.Forms.TabPage()
        Me.lblTimesTurnOff2 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblRadioOnTime = New System.Windows.Forms.Label()
        Me.lblTXSynthOOL2 = New System.Windows.Forms.Label()
        Me.lblRadioOnTime2 = New System.Windows.Forms.Label()
        Me.lblRXSynthOOL2 = New System.Windows.Forms.Label()
        Me.lblTotal_TX_Time = New System.Windows.Forms.Label()
        Me.lblTOT_Act2 = New System.Windows.Forms.Label()
        Me.lblTXSynthOOL = New System.Windows.Forms.Label()
        Me.lblTimeOverFBTemp2 = New System.Windows.Forms.Label()
        Me.lblNumofPTTs = New System.Windows.Forms.Label()
        Me.lblTimeOver752 = New System.Windows.Forms.Label()
        Me.lblMaxTemp = New System.Windows.Forms.Label()
        Me.lblMinTemp2 = New System.Windows.Forms.Label()
        Me.lblRXSynthOOL = New System.Windows.Forms.Label()
        Me.lblMaxTemp2 = New System.Windows.Forms.Label()
        Me.lblMinTemp = New System.Windows.Forms.Label()
        Me.lblNumofPTTs2 = New System.Windows.Forms.Label()
        Me.lblTimeOver75 = New System.Windows.Forms.Label()
        Me.lblTotal_TX_Time2 = New System.Windows.Forms.Label()
        Me.lblTOT_Act = New System.Windows.Forms.Label()
        Me.lblTimeOverFBTemp = New System.Windows.Forms.Label()
        Me.lblTimesTurnOn2 = New System.Windows.Forms.Label()
        Me.lblTimesTurnOff = New System.Windows.Forms.Label()
        Me.lblTimesTurnOn = New System.Windows.Forms.Label()
        Me.tpRestoreEE = New System.Windows.Forms.TabPage()
        Me.rbOldRestore = New System.Windows.Forms.RadioButton()
        Me.rbPRestore = New System.Windows.Forms.RadioButton()
        Me.rbFRestore = New System.Windows.Forms.RadioButton()
        Me.tpAlignment = New System.Windows.Forms.TabPage()
        Me.tcAlign = New System.Windows.Forms.TabControl()
        Me.tpDevBal = New System.Windows.Forms.TabPage()
        Me.gbRXFreq = New System.Windows.Forms.GroupBox()
        Me.hsRXFreq = New System.Windows.Forms.HScrollBar()
        Me.lblRXFreq = New System.Windows.Forms.Label()
        Me.rtbRXFreq = New System.Windows.Forms.RichTextBox()
        Me.gbTXFreq = New System.Windows.Forms.GroupBox()
        Me.lblTXFreq = New System.Windows.Forms.Label()
        Me.hsTXFreq = New System.Windows.Forms.HScrollBar()
        Me.rtbTXFreq = New System.Windows.Forms.RichTextBox()
        Me.gbModemProtocol2 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.rbSQUARE_GEN2 = New System.Windows.Forms.RadioButton()
        Me.rbLowLatPro2 = New System.Windows.Forms.RadioButton()
        Me.rbBER2 = New System.Windows.Forms.RadioButton()
        Me.rbTestPinModePacket2 = New System.Windows.Forms.RadioButton()
        Me.rbTXCarrierMode2 = New System.Windows.Forms.RadioButton()
        Me.rbRalredorProt2 = New System.Windows.Forms.RadioButton()
        Me.rbStrProt2 = New System.Windows.Forms.RadioButton()
        Me.txtDevBalInst = New System.Windows.Forms.TextBox()
        Me.tlpDevBal = New System.Windows.Forms.TableLayoutPanel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.rtbMODBALCh1 = New System.Windows.Forms.RichTextBox()
        Me.rtbMODBALCh2 = New System.Windows.Forms.RichTextBox()
        Me.rtbDevCh1 = New System.Windows.Forms.RichTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.rtbDevCh2 = New System.Windows.Forms.RichTextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.gbRXGain = New System.Windows.Forms.GroupBox()
        Me.hsData_RX_Gain = New System.Windows.Forms.HScrollBar()
        Me.lblData_RX_Gain = New System.Windows.Forms.Label()
        Me.rtbData_RX_Gain = New System.Windows.Forms.RichTextBox()
        Me.gbRXOffset = New System.Windows.Forms.GroupBox()
        Me.hsData_RX_Offset = New System.Windows.Forms.HScrollBar()
        Me.lblData_RX_Offset = New System.Windows.Forms.Label()
        Me.rtbData_RX_Offset = New System.Windows.Forms.RichTextBox()
        Me.gbAAUBE = New System.Windows.Forms.GroupBox()
        Me.gbABALH = New System.Windows.Forms.GroupBox()
        Me.hsABALH = New System.Windows.Forms.HScrollBar()
        Me.lblABALH = New System.Windows.Forms.Label()
        Me.rtbABALH = New System.Windows.Forms.RichTextBox()
        Me.gbADEVH = New System.Windows.Forms.GroupBox()
        Me.hsADEVH = New System.Windows.Forms.HScrollBar()
        Me.lblADEVH = New System.Windows.Forms.Label()
        Me.rtbADEVH = New System.Windows.Forms.RichTextBox()
        Me.gbAALBE = New System.Windows.Forms.GroupBox()
        Me.gbADEVL = New System.Windows.Forms.GroupBox()
        Me.hsADEVL = New System.Windows.Forms.HScrollBar()
        Me.lblADEVL = New System.Windows.Forms.Label()
        Me.rtbADEVL = New System.Windows.Forms.RichTextBox()
        Me.gbABALL = New System.Windows.Forms.GroupBox()
        Me.hsABALL = New System.Windows.Forms.HScrollBar()
        Me.lblABALL = New System.Windows.Forms.Label()
        Me.rtbABALL = New System.Windows.Forms.RichTextBox()
        Me.cmbSelectChan = New System.Windows.Forms.ComboBox()
        Me.tpPwrTbl = New System.Windows.Forms.TabPage()
        Me.lblalignTemp = New System.Windows.Forms.Label()
        Me.txtPwrTblInst = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rtbPwrTblPot = New System.Windows.Forms.RichTextBox()
        Me.hsPwrTblPot = New System.Windows.Forms.HScrollBar()
        Me.dgvPwrPot = New System.Windows.Forms.DataGridView()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbPwrTblPwrLvl = New System.Windows.Forms.ComboBox()
        Me.cmbPwrTblFreq = New System.Windows.Forms.ComboBox()
        Me.tpRSSI = New System.Windows.Forms.TabPage()
        Me.rtbRX_AlignFreq = New System.Windows.Forms.RichTextBox()
        Me.lblRX_AlignFreq = New System.Windows.Forms.Label()
        Me.rtbCDCalibInst = New System.Windows.Forms.RichTextBox()
        Me.lblCD_CAL_HI = New System.Windows.Forms.Label()
        Me.lblCD_CAL_LOW = New System.Windows.Forms.Label()
        Me.rtbCD_CAL_LOW = New System.Windows.Forms.RichTextBox()
        Me.rtbCD_CAL_HI = New System.Windows.Forms.RichTextBox()
        Me.tpDebug = New System.Windows.Forms.TabPage()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.rb_PreClip_No = New System.Windows.Forms.RadioButton()
        Me.rb_PreClip_Yes = New System.Windows.Forms.RadioButton()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.rtbClipFilt = New System.Windows.Forms.RichTextBox()
        Me.lbl_ClipFilt = New System.Windows.Forms.Label()
        Me.rbClipFilt_B = New System.Windows.Forms.RadioButton()
        Me.rbClipFilt_Other = New System.Windows.Forms.RadioButton()
        Me.rbClipFilt_W = New System.Windows.Forms.RadioButton()
        Me.rbClipFilt_N = New System.Windows.Forms.RadioButton()
        Me.rbClipFilt_S = New System.Windows.Forms.RadioButton()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.txtAFreqHigh = New System.Windows.Forms.TextBox()
        Me.txtAFreqLow = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.txtFREQHILIM = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtFREQLOWLIM = New System.Windows.Forms.TextBox()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.rtbSerNumb = New System.Windows.Forms.RichTextBox()
        Me.cmdProgSerNumb = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.rtbRegulator = New System.Windows.Forms.RichTextBox()
        Me.lbl_Regulator = New System.Windows.Forms.Label()
        Me.rbReg_Other = New System.Windows.Forms.RadioButton()
        Me.rbReg_H = New System.Windows.Forms.RadioButton()
        Me.rbReg_L = New System.Windows.Forms.RadioButton()
        Me.rbReg_I = New System.Windows.Forms.RadioButton()
        Me.rbReg_D = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lbl_Power = New System.Windows.Forms.Label()
        Me.rtbPower = New System.Windows.Forms.RichTextBox()
        Me.rbPwr_Other = New System.Windows.Forms.RadioButton()
        Me.rbPwr_9 = New System.Windows.Forms.RadioButton()
        Me.rbPwr_6 = New System.Windows.Forms.RadioButton()
        Me.rbPwr_3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.lbl_Connector = New System.Windows.Forms.Label()
        Me.rbCon_Other = New System.Windows.Forms.RadioButton()
        Me.rbCon_S = New System.Windows.Forms.RadioButton()
        Me.rtbConnector = New System.Windows.Forms.RichTextBox()
        Me.rbCon_M = New System.Windows.Forms.RadioButton()
        Me.rbCon_B = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rtbSubBand = New System.Windows.Forms.RichTextBox()
        Me.lbl_SubBand = New System.Windows.Forms.Label()
        Me.rbSBOther = New System.Windows.Forms.RadioButton()
        Me.rbSB_0 = New System.Windows.Forms.RadioButton()
        Me.rbSB_M = New System.Windows.Forms.RadioButton()
        Me.rbSB_G = New System.Windows.Forms.RadioButton()
        Me.rbSB_B = New System.Windows.Forms.RadioButton()
        Me.rbSB_A = New System.Windows.Forms.RadioButton()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.lbl_Bandwidth = New System.Windows.Forms.Label()
        Me.rbBW_Other = New System.Windows.Forms.RadioButton()
        Me.rtbBandwidth = New System.Windows.Forms.RichTextBox()
        Me.rbBW_W = New System.Windows.Forms.RadioButton()
        Me.rbBW_N = New System.Windows.Forms.RadioButton()
        Me.rbBW_S = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbUHF4 = New System.Windows.Forms.RadioButton()
        Me.rbUHF3 = New System.Windows.Forms.RadioButton()
        Me.rbVHF2 = New System.Windows.Forms.RadioButton()
        Me.rbVHF1 = New System.Windows.Forms.RadioButton()
        Me.lblSN = New System.Windows.Forms.Label()
        Me.panSplash = New System.Windows.Forms.Panel()
        Me.lblWelcome = New System.Windows.Forms.Label()
        Me.lblcpyrt = New System.Windows.Forms.Label()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdProgCfg = New System.Windows.Forms.Button()
        Me.cmdProgRadio = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdTX_RX = New System.Windows.Forms.Button()
        Me.cmdMonitor = New System.Windows.Forms.Button()
        Me.cmdCommitROM = New System.Windows.Forms.Button()
        Me.cmdClone = New System.Windows.Forms.Button()
        Me.cmdReadRadio = New System.Windows.Forms.Button()
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.gbterminal.SuspendLayout()
        Me.gbStatus.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.tpFrequency.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        Me.tlpPower.SuspendLayout()
        Me.gbCOMNHIPWR.SuspendLayout()
        Me.gbCOMNLOPWR.SuspendLayout()
        Me.gbAudioInput.SuspendLayout()
        Me.gbMicGain.SuspendLayout()
        Me.gbTestPin.SuspendLayout()
        Me.gbRedLed.SuspendLayout()
        Me.gbUartRate.SuspendLayout()
        Me.gbGreenLed.SuspendLayout()
        Me.gbABPinType.SuspendLayout()
        Me.gbMonitorPol.SuspendLayout()
        Me.gbRXDisc.SuspendLayout()
        Me.gbAudioPA.SuspendLayout()
        Me.gbHPF.SuspendLayout()
        Me.tpModem.SuspendLayout()
        Me.gbFlowCntl.SuspendLayout()
        Me.gbModemProtocol.SuspendLayout()
        Me.gbStreaming.SuspendLayout()
        Me.gbRalredorProt.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.tpAnalog.SuspendLayout()
        Me.gbRXDeEmphasis.SuspendLayout()
        Me.gbTXTimeOutTimer.SuspendLayout()
        Me.gbTX_BCLO.SuspendLayout()
        Me.gbTXPreEmphasis.SuspendLayout()
        Me.gbAudPAGN.SuspendLayout()
        Me.gbRXGN.SuspendLayout()
        Me.gbLoSqSet.SuspendLayout()
        Me.gbTXGN.SuspendLayout()
        Me.gbCDLogicLvl.SuspendLayout()
        Me.gbSQEnabled.SuspendLayout()
        Me.gbHiSq.SuspendLayout()
        Me.tpSummary.SuspendLayout()
        Me.gbSumPerChVal.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.gbSumRadioID.SuspendLayout()
        Me.tlpSumRadioID.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.gbStreamingSum.SuspendLayout()
        Me.gbSumProt.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.gbProtocol2.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.gbSumGenSet.SuspendLayout()
        Me.tlpSumGenSet.SuspendLayout()
        Me.gbAlignment.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        Me.tlpSumAuxGain.SuspendLayout()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.tlpSumCarDet.SuspendLayout()
        Me.tpRaidoUsg.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.tpRestoreEE.SuspendLayout()
        Me.tpAlignment.SuspendLayout()
        Me.tcAlign.SuspendLayout()
        Me.tpDevBal.SuspendLayout()
        Me.gbRXFreq.SuspendLayout()
        Me.gbTXFreq.SuspendLayout()
        Me.gbModemProtocol2.SuspendLayout()
        Me.tlpDevBal.SuspendLayout()
        Me.gbRXGain.SuspendLayout()
        Me.gbRXOffset.SuspendLayout()
        Me.gbAAUBE.SuspendLayout()
        Me.gbABALH.SuspendLayout()
        Me.gbADEVH.SuspendLayout()
        Me.gbAALBE.SuspendLayout()
        Me.gbADEVL.SuspendLayout()
        Me.gbABALL.SuspendLayout()
        Me.tpPwrTbl.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvPwrPot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpRSSI.SuspendLayout()
        Me.tpDebug.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.panSplash.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AllowDrop = True
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.RadioToolStripMenuItem, Me.EditToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(770, 24)
        Me.MenuStrip1.TabIndex = 29
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFileToolStripMenuItem, Me.SaveFileToolStripMenuItem, Me.ToolStripMenuItem1, Me.PrintToolStripMenuItem, Me.ToolStripMenuItem2, Me.QuitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OpenFileToolStripMenuItem
        '
        Me.OpenFileToolStripMenuItem.Name = "OpenFileToolStripMenuItem"
        Me.OpenFileToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.OpenFileToolStripMenuItem.Text = "&Restore EE from File"
        '
        'SaveFileToolStripMenuItem
        '
        Me.SaveFileToolStripMenuItem.Name = "SaveFileToolStripMenuItem"
        Me.SaveFileToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.SaveFileToolStripMenuItem.Text = "&Save EE to File"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(168, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(168, 6)
        '
        'QuitToolStripMenuItem
        '
        Me.QuitToolStripMenuItem.Name = "QuitToolStripMenuItem"
        Me.QuitToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.QuitToolStripMenuItem.Text = "&Quit"
        '
        'RadioToolStripMenuItem
        '
        Me.RadioToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadRadioToolStripMenuItem, Me.ReadFullConfigToolStripMenuItem, Me.ProgramRadioToolStripMenuItem, Me.ChangePassword, Me.ToolStripMenuItem3, Me.TerminalModeToolStripMenuItem, Me.UpgradeFirmwareToolStripMenuItem, Me.ToolStripSeparator2})
        Me.RadioToolStripMenuItem.Name = "RadioToolStripMenuItem"
        Me.RadioToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.RadioToolStripMenuItem.Text = "&Radio"
        '
        'ReadRadioToolStripMenuItem
        '
        Me.ReadRadioToolStripMenuItem.Name = "ReadRadioToolStripMenuItem"
        Me.ReadRadioToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ReadRadioToolStripMenuItem.Text = "&Read Radio"
        '
        'ReadFullConfigToolStripMenuItem
        '
        Me.ReadFullConfigToolStripMenuItem.Name = "ReadFullConfigToolStripMenuItem"
        Me.ReadFullConfigToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.ReadFullConfigToolStripMenuItem.ShowShortcutKeys = False
        Me.ReadFullConfigToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ReadFullConfigToolStripMenuItem.Text = "Read Full Config"
        '
        'ProgramRadioToolStripMenuItem
        '
        Me.ProgramRadioToolStripMenuItem.Enabled = False
        Me.ProgramRadioToolStripMenuItem.Name = "ProgramRadioToolStripMenuItem"
        Me.ProgramRadioToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ProgramRadioToolStripMenuItem.Text = "&Program Radio"
        Me.ProgramRadioToolStripMenuItem.Visible = False
        '
        'ChangePassword
        '
        Me.ChangePassword.Name = "ChangePassword"
        Me.ChangePassword.Size = New System.Drawing.Size(162, 22)
        Me.ChangePassword.Text = "Change Password"
        Me.ChangePassword.Visible = False
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(159, 6)
        '
        'TerminalModeToolStripMenuItem
        '
        Me.TerminalModeToolStripMenuItem.Name = "TerminalModeToolStripMenuItem"
        Me.TerminalModeToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.TerminalModeToolStripMenuItem.Text = "&Terminal Mode"
        '
        'UpgradeFirmwareToolStripMenuItem
        '
        Me.UpgradeFirmwareToolStripMenuItem.Name = "UpgradeFirmwareToolStripMenuItem"
        Me.UpgradeFirmwareToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.UpgradeFirmwareToolStripMenuItem.Text = "&Upgrade Firmware"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(159, 6)
        Me.ToolStripSeparator2.Visible = False
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RadioPersonalityToolStripMenuItem, Me.ProgramIDToolStripMenuItem, Me.SelcallMenuItem, Me.ToolStripMenuItem4, Me.PTuneRadioToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        Me.EditToolStripMenuItem.Visible = False
        '
        'RadioPersonalityToolStripMenuItem
        '
        Me.RadioPersonalityToolStripMenuItem.Enabled = False
        Me.RadioPersonalityToolStripMenuItem.Name = "RadioPersonalityToolStripMenuItem"
        Me.RadioPersonalityToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.RadioPersonalityToolStripMenuItem.Text = "&Radio Personality"
        Me.RadioPersonalityToolStripMenuItem.Visible = False
        '
        'ProgramIDToolStripMenuItem
        '
        Me.ProgramIDToolStripMenuItem.Enabled = False
        Me.ProgramIDToolStripMenuItem.Name = "ProgramIDToolStripMenuItem"
        Me.ProgramIDToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ProgramIDToolStripMenuItem.Text = "&Program ID"
        '
        'SelcallMenuItem
        '
        Me.SelcallMenuItem.Enabled = False
        Me.SelcallMenuItem.Name = "SelcallMenuItem"
        Me.SelcallMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SelcallMenuItem.Text = "&Selcall  Frequency Table"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(186, 6)
        '
        'PTuneRadioToolStripMenuItem
        '
        Me.PTuneRadioToolStripMenuItem.Enabled = False
        Me.PTuneRadioToolStripMenuItem.Name = "PTuneRadioToolStripMenuItem"
        Me.PTuneRadioToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.PTuneRadioToolStripMenuItem.Text = "&Tune Radio"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewHelpToolStripMenuItem, Me.ToolStripSeparator1, Me.ViewAboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ViewHelpToolStripMenuItem
        '
        Me.ViewHelpToolStripMenuItem.Name = "ViewHelpToolStripMenuItem"
        Me.ViewHelpToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.ViewHelpToolStripMenuItem.Text = "&View Help"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(117, 6)
        '
        'ViewAboutToolStripMenuItem
        '
        Me.ViewAboutToolStripMenuItem.Name = "ViewAboutToolStripMenuItem"
        Me.ViewAboutToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.ViewAboutToolStripMenuItem.Text = "&About"
        '
        'lblTX_Freq
        '
        Me.lblTX_Freq.AutoSize = True
        Me.lblTX_Freq.Location = New System.Drawing.Point(179, 33)
        Me.lblTX_Freq.Name = "lblTX_Freq"
        Me.lblTX_Freq.Size = New System.Drawing.Size(167, 20)
        Me.lblTX_Freq.TabIndex = 1
        Me.lblTX_Freq.Text = "Transmit Frequency"
        '
        'gbterminal
        '
        Me.gbterminal.Controls.Add(Me.rtbTerminal)
        Me.gbterminal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbterminal.Location = New System.Drawing.Point(1, 39)
        Me.gbterminal.Name = "gbterminal"
        Me.gbterminal.Size = New System.Drawing.Size(765, 453)
        Me.gbterminal.TabIndex = 39
        Me.gbterminal.TabStop = False
        Me.gbterminal.Text = "Terminal"
        '
        'rtbTerminal
        '
        Me.rtbTerminal.DetectUrls = False
        Me.rtbTerminal.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTerminal.HideSelection = False
        Me.rtbTerminal.Location = New System.Drawing.Point(4, 19)
        Me.rtbTerminal.Name = "rtbTerminal"
        Me.rtbTerminal.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedBoth
        Me.rtbTerminal.Size = New System.Drawing.Size(758, 430)
        Me.rtbTerminal.TabIndex = 38
        Me.rtbTerminal.Text = ""
        '
        'gbStatus
        '
        Me.gbStatus.Controls.Add(Me.ProgressBar2)
        Me.gbStatus.Controls.Add(Me.lblProg)
        Me.gbStatus.Controls.Add(Me.ProgressBar1)
        Me.gbStatus.Location = New System.Drawing.Point(4, 336)
        Me.gbStatus.Name = "gbStatus"
        Me.gbStatus.Size = New System.Drawing.Size(764, 154)
        Me.gbStatus.TabIndex = 41
        Me.gbStatus.TabStop = False
        Me.gbStatus.Visible = False
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(217, 46)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(340, 19)
        Me.ProgressBar2.TabIndex = 2
        Me.ProgressBar2.Visible = False
        '
        'lblProg
        '
        Me.lblProg.AutoSize = True
        Me.lblProg.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProg.Location = New System.Drawing.Point(36, 58)
        Me.lblProg.Name = "lblProg"
        Me.lblProg.Size = New System.Drawing.Size(105, 18)
        Me.lblProg.TabIndex = 1
        Me.lblProg.Text = "Reading Radio"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(107, 86)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(551, 42)
        Me.ProgressBar1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(406, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Receive Frequency"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(312, 815)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 45
        Me.TableLayoutPanel1.Visible = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(66, 22)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(66, 22)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(2, 24)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(39, 13)
        Me.lblModel.TabIndex = 48
        Me.lblModel.Text = "Model:"
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 38400
        Me.SerialPort1.DtrEnable = True
        Me.SerialPort1.PortName = "COM3"
        Me.SerialPort1.ReadBufferSize = 170000
        Me.SerialPort1.RtsEnable = True
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tpFrequency)
        Me.tcMain.Controls.Add(Me.tpGeneral)
        Me.tcMain.Controls.Add(Me.tpModem)
        Me.tcMain.Controls.Add(Me.tpAnalog)
        Me.tcMain.Controls.Add(Me.tpSummary)
        Me.tcMain.Controls.Add(Me.tpRaidoUsg)
        Me.tcMain.Controls.Add(Me.tpRestoreEE)
        Me.tcMain.Controls.Add(Me.tpAlignment)
        Me.tcMain.Controls.Add(Me.tpDebug)
        Me.tcMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcMain.Location = New System.Drawing.Point(1, 39)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(766, 453)
        Me.tcMain.TabIndex = 53
        '
        'tpFrequency
        '
        Me.tpFrequency.Controls.Add(Me.lblFrCh2a)
        Me.tpFrequency.Controls.Add(Me.lblFrCh1a)
        Me.tpFrequency.Controls.Add(Me.Label4)
        Me.tpFrequency.Controls.Add(Me.Label1)
        Me.tpFrequency.Controls.Add(Me.lblTX_Freq)
        Me.tpFrequency.Controls.Add(Me.rtbRXFreq_2)
        Me.tpFrequency.Controls.Add(Me.rtbRXFreq_1)
        Me.tpFrequency.Controls.Add(Me.rtbTXFreq_2)
        Me.tpFrequency.Controls.Add(Me.rtbTXFreq_1)
        Me.tpFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpFrequency.Location = New System.Drawing.Point(4, 24)
        Me.tpFrequency.Name = "tpFrequency"
        Me.tpFrequency.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFrequency.Size = New System.Drawing.Size(758, 425)
        Me.tpFrequency.TabIndex = 0
        Me.tpFrequency.Text = "Frequency"
        Me.tpFrequency.UseVisualStyleBackColor = True
        '
        'lblFrCh2a
        '
        Me.lblFrCh2a.AutoSize = True
        Me.lblFrCh2a.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh2a.Location = New System.Drawing.Point(121, 110)
        Me.lblFrCh2a.Name = "lblFrCh2a"
        Me.lblFrCh2a.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblFrCh2a.Size = New System.Drawing.Size(20, 22)
        Me.lblFrCh2a.TabIndex = 99
        Me.lblFrCh2a.Text = "B"
        '
        'lblFrCh1a
        '
        Me.lblFrCh1a.AutoSize = True
        Me.lblFrCh1a.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrCh1a.Location = New System.Drawing.Point(121, 78)
        Me.lblFrCh1a.Name = "lblFrCh1a"
        Me.lblFrCh1a.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblFrCh1a.Size = New System.Drawing.Size(20, 22)
        Me.lblFrCh1a.TabIndex = 98
        Me.lblFrCh1a.Text = "A"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(89, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(72, 22)
        Me.Label4.TabIndex = 97
        Me.Label4.Text = " Channel"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub
End Class
