Imports System.IO.File
Imports System.IO.Path
Imports System.IO
Imports System.Math
Imports System.IO.Ports
''' <summary>
''' Module members exist once per process, so every form reads and writes the same values.
''' </summary>
Module Globals
    '
    Public Enum ModeProtocols As Byte
        ''' <summary>
        ''' The Old_ members share the Byte range with the newer set, so values collide:
        ''' Old_MODE_RALREDOR_2_00 = 2 equals MODE_BER = 2. A byte read back cannot be decoded by
        ''' value alone, and ToString may return either name.
        ''' </summary>
        Old_MODE_RALREDOR_2_00 = 2
        Old_MODE_RX_BER = &H80
        Old_MODE_TX_BER = &H81
        Old_MODE_NORMAL_SYNC = &H82
        Old_MODE_FAST_SYNC_3 = &H83
        Old_MODE_TX_CARRIER = &H84
        Old_MODE_TONE_GEN = &HA0

        MODE_LOWLATPRO = 0
        MODE_VSP = 1
        MODE_BER = 2
        MODE_RALREDOR_2_00 = 3
        MODE_TX_PACKET_GEN = 4
        MODE_SQUARE_GEN = 5
        MODE_TX_CARRIER = 6
        MODE_voice_ptt = 7
        MODE_low_latency_test = 8
        MODE_vsp_test = 9
        MODE_ralredor_v2_test = 10
        MODE_nxdn = 11
        MODE_1200Hz = 12
        MODE_2400Hz = 13

    End Enum
    '
    Public Enum Modem_Baud_Rate As Byte
        ''' <summary>
        ''' Old_BR_9600 = 0 has the same value as BR_38400 = 0, so the same byte means 9600 in one
        ''' set and 38400 in the other. Old_BR_19200 uses &amp;HFF (255), the top of the Byte range.
        ''' </summary>
        Old_BR_19200 = &HFF
        Old_BR_9600 = 0
        Old_BR_4800 = 1
        Old_BR_2400 = 2

        ''' <summary>
        ''' Each code halves the rate, so the rate is 38400 / 2^code. For example, code 3 gives
        ''' 38400 / 8 = 4800.
        ''' </summary>
        BR_38400 = 0
        BR_19200 = 1
        BR_9600 = 2
        BR_4800 = 3
        BR_2400 = 4
    End Enum
    '
    Public Enum FlowCntlModes As Byte
        ''' <summary>
        ''' Old_MODE_XON_XOFF = 0 has the same value as MODE_FC_NONE = 0, so one stored byte names
        ''' different flow control depending on which set is used.
        ''' </summary>
        Old_MODE_CTS_RTS = &HFF
        Old_MODE_XON_XOFF = 0
        Old_MODE_FC_NONE = 1
        '
        MODE_FC_NONE = 0
        MODE_CTS_RTS = 1
        MODE_XON_XOFF = 2
    End Enum
    Public Const Narrow = 1                         'Narrow Band Radio
    Public Const Wide = 0                           'Wide Band Radio
    '
    Public Const START_OF_DATA = &H0                'Start of Data Table
    ''' <summary>
    ''' &amp;H1800 is 6144, the same as the upper bound of inBuf and outBuf, so it is the last valid
    ''' index there and not one past the end.
    ''' </summary>
    Public Const END_OF_DATA = &H1800               ' End of Data Table
    '
    Public Const BD_PW = "wally"           'Bootloader Password
    '
    Public MemMapId As Integer
    Public ModelName As String
    Public AudioModel As Boolean = True
    Public VHFmodel As Boolean
    Public ModelDescription As String
    Public Model As String
    Public FileName As String
    Public LastPW As String
    Public StoredPW As String
    Public debugEn As Boolean = False
    Public ChanIndex As Integer
    Public OldValue As String
    Public AdjRXFreq As Boolean                     'Set by IniData.cfg
    Public FreqToolTipText As String                'Set by IniData.cfg
    Public IniData As Structures.IniDataStructure
    Public TempIniData As Structures.IniDataStructure          'Set by IniData.cfg
    Public SourceRadio As Structures.RadioDataStructure        'Data Structure that contains All Current SST454PC file data
    Public DestRadio As Structures.Radio2DataStructure         'Data Structure that converts Current DTXM2PC channel data
    Public SourceRadio2 As Structures.Radio2DataStructure
    Public P_Data As Structures.Print_Data
    Public CustModBAL As Byte
    Public CustDev As Byte
    Public fwrev As Single
    Public AlignEn As Boolean = True                        'Enable/Disable Align Tab
    Public UsageEn As Boolean = False                       'Enable/Disable readout of System Usage data
    Public ReadFileOnly As Boolean = False
    Public LastChannel As Integer
    '
    Public EEString As String
    Public CD_CAL_LOW As Single
    Public CD_CAL_HI As Single

    Public address As Integer
    Public EndofSRecord As Integer
    Public EndofPLRecord As Integer
    '
    'Radio ID
    Public Const SST454 As Integer = 1
    Public Const RTX454 As Integer = 2
    Public Const JMX444 As Integer = 3
    Public Const JMX141 As Integer = 4
    'Added new definitions 9/12/06
    Public Const SST444 As Integer = 5
    Public Const SST444D As Integer = 6
    Public Const JMX141D As Integer = 7
    ''' <summary>
    ''' The IDs are not contiguous; 8 and 10 to 13 are not assigned here.
    ''' </summary>
    Public Const PBS446D As Integer = 9
    Public Const JMX141X As Integer = 14
    Public Const SST444X As Integer = 15
    Public Const PBS446X As Integer = 16
    'Added 2/6/2010 for RQX456 and RQX457
    Public Const RQX456 As Integer = 18
    Public Const RQX457 As Integer = 20
    '
    Public Const RQT151_451 As Integer = 32 'Added For RQT151_451
    ''' <summary>
    ''' Every radio ID constant is at most 32, so each fits this Byte.
    ''' </summary>
    Public RadioType As Byte                                          'Model Number of Radio
    '
    Public Const SZ_MODEM_DATA_STRUCT = 752 '&H02F0                  'Total size of code sec structure (All_Modem_Data)
    Public Const SZ_All_MODEM_DATA_STRUCT = 168008                  'Total size of code sec data   - Added 7/26/2006
    ''' <summary>
    ''' 80 is &amp;H50. The channel offsets below go up to EE_ChanBandWidthOffset at &amp;H4E (78),
    ''' which leaves two bytes before the end.
    ''' </summary>
    Public Const SZ_CHANNEL_STRUCT = 80 '&H0050                      'Total size of Modem Eeprom data stucture
    '
    Public SearchResult As Integer
    Public Reading As Boolean

    Public outBufCtr As Integer
    Public MyFileName As String
    Public Echo As String
    Public Echo2 As String
    Public CompLocation As String
    Public comavail As Boolean
    Public CurrComPort As Integer
    Public CurrFingerCode As String
    Public ComSpeed As Integer
    Public BootInProcess As Boolean = False
    Public startup As Boolean = True
    '
    Public iniCfg1 As Byte
    Public iniCfg2 As Byte

    Public ProgBar1Num As Integer

    ''' <summary>
    ''' The power tables cover 6 frequencies (0 to 5) by 14 levels (0 to 13). PwrTblPot(5, 13) holds
    ''' 6 x 14 = 84 pot values, one for each frequency and level pair.
    ''' </summary>
    Public PwrTblFreq(5) As String
    Public PwrTblPwrLvl(13) As Double
    Public PwrTblPot(5, 13) As Integer
    '
    Public inBuf(6144) As Byte
    Public outBuf(6144) As Byte
    '
    Public Srec_image(45000, 3) As Byte
    Public EEModelNum(6) As Byte
    Public JMX141QcTbl(52) As Byte
    '
    Public AvComPorts(256) As String
    '
    Public OpenFileDialog1 As New OpenFileDialog
    Public SaveFileDialog1 As New SaveFileDialog
    '
    Public MyPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DTXM2_PCPS"
    ''' <summary>
    ''' SpecialFolder.Personal is the user's Documents folder.
    ''' </summary>
    Public MyDocumentsPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\DTXM2_PCPS"
    '
    Public Splash As Boolean = True
    Public HighPower As Boolean = False
    '
    REM changes for High/Low Power
    Public PwrTblFreqIndex As Short                 'Variable used to track index change for power type change
    Public PwrTblPwrLvlIndex As Short
    Public LastFreq As Short
    Public LastPower As Short
    Public tcAlignIndex As Short                    'Variable used to track tc algn TabControl index change
    ''' <summary>
    ''' Zero means no changes are pending. Any other value is the count of changes.
    ''' </summary>
    Public ChangesMade As Integer = 0               'Number of data changes made (0 = no changes)
    '
    Public Const TX = -1
    Public Const RX = 0
    Public Const UHF_BAND = 1
    Public Const VHF_BAND = 0
    '
    Public Const NTABS = 14
    Public Const NTABS2 = 32
    Public Const NTABS3 = 25
    Public Const NTABS4 = 55
    '
    'Radio EE Offsets
    Public EEFlag1_0 As Byte
    ''' <summary>
    ''' Bit n of the controller byte has mask 2^n: bit0 &amp;H01, bit1 &amp;H02, bit4 &amp;H10, bit7
    ''' &amp;H80. For example, &amp;H91 has bits 0, 4 and 7 set.
    ''' </summary>
    Public RNET_Enabled As Boolean                                          'ctlr Byte0, bit0
    Public CTSPol As Boolean                                                'ctlr Byte0, bit1
    Public RXDef_En As Boolean                                              'ctlr Byte0, bit4
    Public Audio_PA_En As Boolean                                           'ctlr Byte0, bit7
    '
    Public EEFlag1_1 As Byte
    ''' <summary>
    ''' Same bit numbering. For example, &amp;H30 has bit4 and bit5 set.
    ''' </summary>
    Public TX_PreEmph_En As Boolean                                         'ctlr Byte1, bit0
    Public RX_SQ_En As Boolean                                              'ctlr Byte1, bit1
    Public BCLO_En As Boolean                                               'ctlr Byte1, bit2
    Public CarDetPolOut As Boolean                                          'ctlr Byte1, bit3
    Public PTT_Pol As Boolean                                               'ctlr Byte1, bit4
    Public TX_Aud_In_Mute_En As Boolean                                     'ctlr Byte1, bit5
    Public RX_Aud_Out_Mute_En As Boolean                                    'ctlr Byte1, bit6
    Public SyncMethod As Boolean                                            'ctlr Byte1, bit7
    '
    Public AckAftTX As Boolean                                              'ctlr Byte3, bit5
    '
    Public TestPinMode As Byte
    '
    Public CSN_HiLo_Power As Boolean
    Public full_restore As Boolean
    Public Restore As Boolean
    '
    Public TX_TimeOut As UInt16
    '
    Public RedLedCntl As UInt16
    Public GreenLedCntl As UInt16
    '
    'System Usage Info
    Public RadioOnTime As String
    Public Total_TX_Time As String
    Public NumofPTTs As String
    Public MaxTemp As String
    Public MinTemp As String
    Public TimeOver75 As String
    Public TimeOverFBTemp As String
    Public TOT_Act As String
    Public RXSynthOOL As String
    Public TXSynthOOL As String
    Public TimesTurnOn As String
    Public TimesTurnOff As String


    'Commands for Newer Models (RP and RS)
    '"0004"
    Public Const cmd_Reset = "*00" & vbCr                   'Reset (cold boot restart) DTXM via serial command
    '"0005"
    Public Const cmd_En_Ram = "*01" & vbCr                  'Enable Ram Corner / Work in RAM
    '"0006"
    Public Const cmd_Wrt_RAM_wRst = "*02"                   'Send Program Data to Flash in RAM with Reset
    '"0007"
    Public Const cmd_Update_EE = "*04" & vbCr               'Updates the EEPROM
    '"0008"
    Public Const cmd_Rd_RAM = "*05"                         'Display data stored in RAM
    '"0009"
    Public Const cmd_Rd_Firm = "*06" & vbCr                 'Display bootloader and software version '*06'
    '
    Public Const cmd_Rd_Model = "*07" & vbCr                'Display Radio Model '*07'
    '
    '"0010"
    Public Const cmd_Dmp_EE_Term = "*08" & vbCr             'Dumps all EEPROM data, formatted for PC viewing
    '
    Public Const cmd_Dmp_All_Term = "*08" & vbCr
    '"0011"
    Public Const cmd_Wrt_Freq = "*09"                       'Set the frequency
    '"0012"
    Public Const cmd_Aux_Out_Lvl = "*10"                    'Set the speaker out level (Aux Out Level) - (Audio volume)
    '"0013"
    Public Const cmd_CD_On = "*11"                          'Force CD ON (Carrier detect on 0-5 V)
    '"0014"
    Public Const cmd_CD_Off = "*12"                         'Force CD OFF (Carrier detect off 0-5 V)
    '"0015"
    Public Const cmd_KEY_PTT = "*13" & vbCr                 'Key the Transmitter via the serial command
    '"0016"
    Public Const cmd_UN_KEY_PTT = "*14" & vbCr              'Unkey Transmitter via the serial command
    '"0017"
    Public Const cmd_Aux_In_Lvl = "*15"                     'Set microphone line input gain
    '"0018"(It is one command with Neg Trim)
    Public Const cmd_Pos_Freq_Trm = "*16+"                  'Adjust the frequency trim with positive values
    ''' <summary>
    ''' *16+ and *16- are one command, *16, and the sign picks the trim direction. Like the other
    ''' commands without a trailing vbCr, this is only a prefix, and the value and vbCr still have
    ''' to follow.
    ''' </summary>
    Public Const cmd_Neg_Freq_Trm = "*16-"                  'Adjust the frequency trim with negative values
    '"0019"
    Public Const cmd_Hi_Power = "*17"                       'Sets the hi power
    '"0020"
    Public Const cmd_Lo_Power = "*18"                       'Sets the lo power
    '
    Public Const cmd_Bal = "*19"                            'Sets the mod bal (Modulation Balance)
    '
    Public Const cmd_Dev = "*20"                            'Sets the deviation (Modulation Deviation)
    '"0021"
    Public Const cmd_En_Tmp_Ram = "*21" & vbCr                'Enable temporary Ram Corner
    '"0022"
    Public Const cmd_Algn_BAL_Lo = "*24"                    'Aligns the 300 Hz lo value for mod bal. (BAL)
    '"0023"
    Public Const cmd_Algn_BAL_Hi = "*26"                    'Aligns the 3kHz hi value for mod bal. (BAL)
    '"0024"
    Public Const cmd_Algn_Dev_Lo = "*27"                    'Aligns the 300 Hz lo value for deviation. (DEV)
    '"0025"
    Public Const cmd_Algn_Dev_Hi = "*29"                    'Aligns the 3 kHz hi value for deviation. (DEV)
    '"0031"
    Public Const cmd_Set_Red_LED = "*41"                    'Set Red LED to specified value to "blink"
    '"0032"
    Public Const cmd_Set_Grn_LED = "*42"                    'Set Green LED to specified value to "blink"
    '"0033"
    Public Const cmd_CD_Hi_Cal_Pnt = "*44"                  'Set Carrier Detector hi. (Calibration Procedure)
    '"0034"
    Public Const cmd_CD_Lo_Cal_Pnt = "*45"                  'Set Carrier Detector lo. (Calibration Procedure)
    '"0035"
    Public Const cmd_Set_Pwr_Pot = "*46"                    'Set the Power Pot (Calibration Procedure)
    '"0036"
    Public Const cmd_Wrt_RAM_woRst = "*47"                  'Send Program Data to Non-Flash toRAM without a Reset
    '"0037"
    Public Const cmd_Set_Norm_SQ = "*480" & vbCr            'Squelch Mode to Normal (NSQL) Tunning
    '"0038"
    Public Const cmd_Set_Open_SQ = "*481" & vbCr            'Squelch Mode to Open (OPEN) Tunning
    '"0039"
    Public Const cmd_Wrt_RAM_w = "*53"                      'Write to RAM without reset
    '"0045"
    Public Const cmd_Set_Freq_Idx = "*60"                   'Set Freq table for a specific index for Power calibration procedures
    '"0046"
    Public Const cmd_Set_Pwr_Idx = "*61"                    'Set Power table index for Power calibration procedures
    '"0047"
    Public Const cmd_Set_Pwr_Ary_Val = "*65"                'Set Power Table array to specific value by table index
    '"0048"
    Public Const cmd_Wr_Pwr_Val = "*68"                     'Write Power Table array Values to the EEPROM
    '
    Public Const cmd_Bootloader = "*77"                     'Enter Bootloader Commands
    '
    '"0049"
    Public Const cmd_Dmp_RadioUsage = "*89" & vbCr          'Dumps system usage status for PC viewing
    '"0050"
    Public Const cmd_Radio_Status = "*96" & vbCr
    '"0051"
    Public Const cmd_Dmp_Debug_Term = "*97" & vbCr          'Debug System Dump command
    '
    Public Const StROMFlags = &H0      'Flash Control bytes    
    Public Const StROMFlags1 = &H2      'Flash Control bytes
    Public Const ROMRedLedCntl = &H4      'Red Led Control
    ''' <summary>
    ''' Red at &amp;H4 and green at &amp;H6 are two bytes apart, the width of the UInt16 RedLedCntl
    ''' and GreenLedCntl.
    ''' </summary>
    Public Const ROMGreenLedCntl = &H6      'Green Led Control
    Public Const EETXTOUT = &H16        ' Tx time out timer val 
    Public Const EEFREQLOW = &H18       'EE address Low value first three bytes (frequency range)
    ''' <summary>
    ''' &amp;H18 to &amp;H1C leaves four bytes for each limit, and only the first three hold the
    ''' frequency.
    ''' </summary>
    Public Const EEFREQHI = &H1C        'EE address High value first three bytes
    '
    Public Const EEModelBand = "004E"
    ''' <summary>
    ''' Unlike the numeric offsets, these addresses are four-digit hex text. They must be parsed as
    ''' base 16, so "004F" is 79, while Val("004F") stops at the letter and gives 4.
    ''' </summary>
    Public Const EEModelSubBand = "004F"
    Public Const EEModelConn = "0050"
    Public Const EEModelChBw = "0051"
    Public Const EEModelMaxPwr_Reg = "0052"
    Public Const EEModelReg = "0053"
    '
    Public Const AFREQ1 = &H2C          'allocated freq range for 1.5ppm .150 for 500ppm
    ''' <summary>
    ''' The AFREQ entries are three bytes apart: &amp;H2C, &amp;H2F, &amp;H32.
    ''' </summary>
    Public Const AFREQ2 = &H2F          'allocated freq range for 1.5ppm .150 for 500ppm
    Public Const AFREQ3 = &H32          'allocated freq range for 1.5ppm .150 for 500ppm
    Public Const EE_ABAL = &H36         'bal allocated values
    Public Const EE_ABAH = &H3A
    Public Const EE_ADEVL = &H3C
    Public Const EE_ADEVH = &H40
    '
    Public Const EEChanStart = &H88     ' locaton of the start of the eeprom datatable
    '
    'Channel Structure Offsets
    Public Const EE_TXFreqTrimOffset = &H30  '48
    Public Const EE_RXFreqTrimOffset = &H32   '50
    Public Const EE_ModBalOffset = &H34
    Public Const EE_DeviationOffset = &H36
    Public Const EE_AuxInGainOffset = &H38
    Public Const EE_AuxOutGainOffset = &H3C
    Public Const EE_AfPaGainOffset = &H40 '64
    Public Const EE_PowLowOffset = &H42 '66
    Public Const EE_PowHiOffset = &H44  '68
    Public Const EE_PowILowOffset = &H46         '70
    Public Const EE_PowIHiOffset = &H48          '72
    Public Const EE_CarDetOffOffset = &H4C       '76
    ''' <summary>
    ''' In memory, carrier detect on (&amp;H4A) comes before carrier detect off (&amp;H4C), even
    ''' though the declarations list them the other way round.
    ''' </summary>
    Public Const EE_CarDetOnOffset = &H4A        '74
    Public Const EE_ChanBandWidthOffset = &H4E '78
    '
    Public Const Ram_Password = &H128  '296
    '
    Public Const EE_PwrTblPwrLvl = &H21A '538
    Public Const EE_PwrTblPot = &H234    '564
    Public Const EE_PwrTblFreq = &H278   ' 632
    '
    Public Const Ram_COMNLOPWR = &H28C  '652
    Public Const Ram_COMNHIPWR = &H28E
    Public TempRamChan As Byte = 0
    '
    Public Const Ram_CD_CAL_LOW = &H2B0  '688
    ''' <summary>
    ''' The two calibration points are four bytes apart, the size of the Single values CD_CAL_LOW
    ''' and CD_CAL_HI.
    ''' </summary>
    Public Const Ram_CD_CAL_HI = &H2B4  '692
    '
    Public Const Ram_protocol = &H2BC  '700
    ''' <summary>
    ''' This byte holds a Modem_Baud_Rate code. The byte at 700 just before it holds a ModeProtocols
    ''' code.
    ''' </summary>
    Public Const Ram_modem_baud_rate = &H2BD  '701
    Public Const Ram_pgmr_baud_rate = &H2BE  '702
    Public Const Ram_ota_baud_rate = &H2BF  '703
    Public Const Ram_packet_total_size = &H2C0  '704
    Public Const Ram_preamble_size = &H2C1  '705
    ''' <summary>
    ''' The sync word spans 706 to 711, six bytes, because the next field starts at 712.
    ''' </summary>
    Public Const Ram_FSW = &H2C2  '706
    Public Const Ram_n_FSW_sym = &H2C8  '712
    Public Const Ram_n_err_tol = &H2C9  '713
    Public Const Ram_preamble_pattern = &H2CA  '714
    Public Const Ram_tail_size = &H2CB  '715
    Public Const Ram_tail_pattern = &H2CC  '716
    ''' <summary>
    ''' This byte holds a FlowCntlModes code.
    ''' </summary>
    Public Const Ram_Flow_Control = &H2CD  '717
    Public Const Ram_Data_RX_gain = &H2CE  '718
    Public Const Ram_Data_RX_offset = &H2CF  '719
    Public Const Ram_RP_SYSTEM_ID = &H2D0  '720
    Public Const Ram_RP_GROUP_ID = &H2D1  '721
    Public Const Ram_RP_UNIT_ID = &H2D2  '722
    Public Const Ram_RP_SUBUNIT_ID = &H2D3  '723
    Public Const Ram_RP_DD_SYSTEM_ID = &H2D6  '726
    Public Const Ram_RP_DD_GROUP_ID = &H2D7  '727
    Public Const Ram_RP_DD_UNIT_ID = &H2D8  '728
    Public Const Ram_RP_DD_SUBUNIT_ID = &H2D9  '729
    Public Const Ram_RP_SYSTEM_MASK = &H2E2  '738
    Public Const Ram_RP_GROUP_MASK = &H2E3  '739
    Public Const Ram_RP_UNIT_MASK = &H2E4  '740
    Public Const Ram_RP_SUBUNIT_MASK = &H2E5  '741
    Public Const Ram_RP_ProtocolCfg = &H2E6  '742
    Public Const Ram_RP_MsgRtyLim = &H2E8  '744
    ''' <summary>
    ''' Listed out of order, but the address 743 sits between Ram_RP_ProtocolCfg (742) and
    ''' Ram_RP_MsgRtyLim (744).
    ''' </summary>
    Public Const Ram_RP_TimeOutTime = &H2E7                      '743
    Public Const Ram_RP_DeadCarBefrSymSync = &H2E9  '745
    Public Const Ram_RP_PartPacketTimeOut = &H2EA  '746
    '
    'Codeplug Constants
    Public Const EEFLAG1 = &H0
    Public Const EEFLAG2 = &H1
    Public Const EEFLAG3 = &H2
    Public Const EEFLAG5 = &H11
    ''' <summary>
    ''' These codeplug offsets are also three bytes apart (&amp;H13, &amp;H16, &amp;H19). The
    ''' trailing underscore keeps the names apart from the constants with the same name above.
    ''' </summary>
    Public Const AFREQ1_ = &H13                            ' allocated freq range for 1.5ppm .150 for 500ppm
    Public Const AFREQ2_ = &H16                            ' allocated freq range for 1.5ppm .150 for 500ppm
    Public Const AFREQ3_ = &H19                            ' allocated freq range for 1.5ppm .150 for 500ppm
    Public Const EE_ABAL_ = &H1C                           ' bal allocated values
    Public Const EE_ADEV_ = &H1F
    Public Const SNUM = &H27
    Public Const TxFreqArray = &H56
    ''' <summary>
    ''' TxFreqArray (&amp;H56) to RxFreqArray (&amp;H9E) is 72 bytes, and RxFreqArray to
    ''' EE_TXFrequencyTrim_ (&amp;HE6) is another 72.
    ''' </summary>
    Public Const RxFreqArray = &H9E
    Public Const EE_TXFrequencyTrim_ = &HE6
    Public Const EE_RXFrequencyTrim_ = &HEE
    ''' <summary>
    ''' The trim, gain, power and squelch arrays are spaced 8 bytes apart, except EE_Deviation_
    ''' (&amp;HFE) to EE_TXGain (&amp;H10E), which is 16.
    ''' </summary>
    Public Const EE_ModBalTrim_ = &HF6
    Public Const EE_Deviation_ = &HFE
    Public Const EE_TXGain = &H10E
    Public Const EE_RXGain = &H116
    Public Const EE_AudioPAGain = &H11E
    Public Const EE_HiPower = &H126
    Public Const EE_LowPower = &H12E
    Public Const EE_LowSqSet = &H136
    Public Const EE_UpSqSet = &H13E
    Public Const EETXTOUTArray = &H146
    Public Const EEMODE1 = &H156
    Public Const EEMODE3 = &H15A
    Public Const EEMODE5 = &H15C
    Public Const EETIMOUT1 = &H15D
    Public Const RP_SYSTEM_ID = &H15E
    Public Const RP_GROUP_ID = &H15F
    Public Const RP_UNIT_ID = &H160
    Public Const RP_SUBUNIT_ID = &H161
    Public Const RP_DD_SYSTEM_ID = &H164
    Public Const RP_DD_GROUP_ID = &H165
    Public Const RP_DD_UNIT_ID = &H166
    Public Const RP_DD_SUBUNIT_ID = &H167
    Public Const DCARRIER = &H170
    Public Const RP_RETRY_LIMIT = &H175
    Public Const RP_MODE = &H177
    Public Const RP_TIMOUT = &H178
    Public Const RP_SYSTEM_MASK = &H179
    Public Const RP_GROUP_MASK = &H17A
    Public Const RP_UNIT_MASK = &H17B
    Public Const RP_SUBUNIT_MASK = &H17C
    Public Const BAUD_RATE = &H17D
    '
    Public Const Tonestr = "123456789"
    '
    'Codeplug Constants for Things too Little for a Table
    Public Const IDstr = "0123456789"
    ''' <summary>
    ''' IDstr2 to IDstr4 add "." and/or "-" to the ten digits.
    ''' </summary>
    Public Const IDstr2 = "0123456789."
    Public Const IDstr3 = "0123456789-"
    Public Const IDstr4 = "0123456789.-"
    ''' <summary>
    ''' A character's position in HEXstr is its value. For example, "B" is at zero-based index 11.
    ''' </summary>
    Public Const HEXstr = "0123456789ABCDEF"
    Public AFreqHigh As Long
    Public AFreqLow As Long
    Public AFreqMid As Long
    Public FreqCh(8, 2) As Long
    '
    'Messagebox Text Parameters
    Public msgtext As String = ""
    Public msgtitle As String = ""
    Public Password As String
    Public Init As Boolean = False
    Public SaveDataErrorCheck As String = ""
End Module
