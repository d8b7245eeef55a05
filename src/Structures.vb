Module Structures
    ''' <summary>
    ''' Written and read whole with FilePut/FileGet in Binary mode, so the strings have fixed
    ''' lengths and come back padded with spaces.
    ''' </summary>
    Public Structure IniDataStructure
        Public CurrComPort As Integer
        Public ComSpeed As Integer
        <VBFixedString(10)> Public CurrFingerCode As String
        <VBFixedString(20)> Public ModelName As String
        Public iniCfg1 As Byte
        Public iniCfg2 As Byte
    End Structure
    '
    ''' <summary>
    ''' A Structure needs one field. The files use no member of these two beyond Initialize.
    ''' </summary>
    Public Structure RadioDataStructure
        Public Unused As Byte
    End Structure
    Public Structure Radio2DataStructure
        Public Unused As Byte
        Public Sub Initialize()
        End Sub
    End Structure
    '
    Public Structure Print_Data
        Public P_data() As String
        Public P_font() As Font
        Public P_brush() As Brush
        Public P_x() As Integer
        Public P_y() As Integer
    End Structure
    '
    Public Structure t_ReadOnlys
        Public FREQLOWLIM As Long
        Public FREQHILIM As Long
        Public RADFRQL As String
        Public RADFRQH As String
        Public SERIALN As String
    End Structure
    '
    Public Structure t_ModemPrefs
        Public Protocol As Byte
        Public ModemBaudRate As Byte
        Public ProgBaudRate As Byte
        Public OTABaudRate As Byte
        Public PacketSize As Byte
        Public PreambleSize As Byte
        Public NumSymbolsInFSW As Byte
        Public FSW As String
        Public FlowControl As Byte
        Public RP_SYSTEM_ID As Byte
        Public RP_GROUP_ID As Byte
        Public RP_UNIT_ID As Byte
        Public RP_SUBUNIT_ID As Byte
        Public RP_DD_SYSTEM_ID As Byte
        Public RP_DD_GROUP_ID As Byte
        Public RP_DD_UNIT_ID As Byte
        Public RP_DD_SUBUNIT_ID As Byte
        Public RP_SYSTEM_MASK As Byte
        Public RP_GROUP_MASK As Byte
        Public RP_UNIT_MASK As Byte
        Public RP_SUBUNIT_MASK As Byte
        Public RP_ProtocolCfg As Byte
        Public RP_MsgRtyLim As Byte
        Public RP_TimeOutTime As Byte
        Public RP_DeadCarBefrSymSync As Byte
        Public RP_PartPacketTimeOut As Byte
    End Structure
    '
    Public Structure t_Radio
        ''' <summary>
        ''' Two channels by 18 ASCII digits: 0 to 8 the TX frequency, 9 to 17 the RX frequency.
        ''' </summary>
        Public ChanStruct(,) As Byte
        Public ReadOnlys As t_ReadOnlys
        Public ModemPrefs As t_ModemPrefs
        Public Sub Initialize()
            ReDim ChanStruct(1, 17)
        End Sub
    End Structure
    '
    ''' <summary>
    ''' The per-channel arrays take the channel (0 or 1) as their first index.
    ''' </summary>
    Public Structure t_AlignmentData
        Public ABALL As Integer
        Public ABALH As Integer
        Public ADEVL As Integer
        Public ADEVH As Integer
        Public Data_RX_Gain As Byte
        Public Data_RX_Offset As Byte
        Public TX_FR_REF(,) As Byte
        Public RX_FR_REF(,) As Byte
        Public MODBAL(,) As Byte
        Public DEVIATION(,) As Byte
        Public CustMODBAL() As Byte
        Public CustDEV() As Byte
        Public AuxInGNArray(,) As Byte
        Public AuxOutGNArray(,) As Byte
        Public PWRL(,) As Byte
        Public PWRH(,) As Byte
        Public PowILow(,) As Byte
        Public PowIHi(,) As Byte
        Public CarDetOffSet(,) As Byte
        Public CarDetOnSet(,) As Byte
        Public ChanBandWidth(,) As Byte
        Public COMNLOPWR() As UShort
        Public COMNHIPWR() As UShort
        Public Sub Initialize()
            ReDim TX_FR_REF(1, 1)
            ReDim RX_FR_REF(1, 1)
            ReDim MODBAL(1, 1)
            ReDim DEVIATION(1, 1)
            ReDim CustMODBAL(1)
            ReDim CustDEV(1)
            ReDim AuxInGNArray(1, 3)
            ReDim AuxOutGNArray(1, 3)
            ReDim PWRL(1, 1)
            ReDim PWRH(1, 1)
            ReDim PowILow(1, 1)
            ReDim PowIHi(1, 1)
            ReDim CarDetOffSet(1, 1)
            ReDim CarDetOnSet(1, 1)
            ReDim ChanBandWidth(1, 1)
            ReDim COMNLOPWR(1)
            ReDim COMNHIPWR(1)
        End Sub
    End Structure
    '
    Public RadioData As t_Radio
    Public currAlignmentData As t_AlignmentData
    '
    ''' <summary>
    ''' Columns of FreqCh: TX in 0, RX in 1.
    ''' </summary>
    Public Enum Sec
        Transmit = 0
        Receive = 1
    End Enum
    '
    ''' <summary>
    ''' LED mode codes sent with *41 (red) and *42 (green) and held in RedLedCntl/GreenLedCntl.
    ''' </summary>
    Public Enum eRedLedCntl
        Off = 0
        TX = 1
    End Enum
    Public Enum eGreenLedCntl
        Off = 0
        Power_ON = 1
        CarDet = 2
        RXSynth_Lock = 3
        RXData = 4
    End Enum
    '
    ''' <summary>
    ''' ChangesMade bits. The other files use the literal bits 1 to 32 and 128 to 2048; 64 is the
    ''' one left free.
    ''' </summary>
    Public Enum ChangesMadeVals
        M_PreambleInfo = 64
    End Enum
End Module
