''' <summary>
''' Converts between a byte image of the radio's settings and the program's settings, and runs the
''' serial exchange with the radio that produces and uses that image. InBuftoRadioData unpacks a
''' byte buffer into RadioData, currAlignmentData and many module-level globals. RadioDataToOutbuf
''' works the other way: it starts from a copy of inBuf and overlays the edited values, so inBuf
''' must already hold an image read from the radio. ListenForcfgData fills inBuf from the *08 dump.
''' SendCmd and SendChar are the only serial paths, and both leave the reply text in the shared Echo
''' string that every reader here parses. PingRadio must drop CTS (program mode) before a command,
''' and SendCmd, Read_FWVer, Read_Model and the SendCmd19/20 pair call it themselves when CTS is
''' still held.
''' </summary>
Module Comm
	''' <summary>
	''' Always returns True, because both error labels resume. Most 16-bit fields are high byte
	''' first, while the two frequency limits are low byte first, and several pairs are stored with
	''' their bytes swapped; RadioDataToOutbuf repeats each of those swaps so that a field it writes
	''' back keeps the order it was read in.
	''' </summary>
	Function InBuftoRadioData(ByRef RadioData As t_Radio, ByRef inbuf() As Byte) As Boolean
		' An error anywhere under L1 resumes at the next statement, so a bad index or conversion
		' leaves only that one target at its old value and parsing goes on.
		On Error GoTo L1
		Dim i As Integer
		Dim j As Integer
		InBuftoRadioData = True
		
		' The first flag byte sits at index 1 and the second at index 0. RadioDataToOutbuf writes
		' them back to the same indexes. Each flag is one bit tested with And, and IIf turns any
		' nonzero result into True.
		EEFlag1_0 = inbuf(1)
		RNET_Enabled = IIf(EEFlag1_0 And 1, True, False)
		CTSPol = IIf(EEFlag1_0 And 8, True, False)
		RXDef_En = IIf(EEFlag1_0 And 16, True, False)
		
		EEFlag1_1 = inbuf(0)
		TX_PreEmph_En = IIf(EEFlag1_1 And 1, True, False)
		RX_SQ_En = IIf(EEFlag1_1 And 2, True, False)
		' BCLO_En and the two mute flags are inverted: a set bit gives False. For example,
		' EEFlag1_1 = &H44 (bits 4 and 64) gives BCLO_En False, TX_Aud_In_Mute_En False and
		' RX_Aud_Out_Mute_En True.
		BCLO_En = IIf(EEFlag1_1 And 4, False, True)
		CarDetPolOut = IIf(EEFlag1_1 And 8, True, False)
		PTT_Pol = IIf(EEFlag1_1 And 16, True, False)
		TX_Aud_In_Mute_En = IIf(EEFlag1_1 And 64, False, True)
		RX_Aud_Out_Mute_En = IIf(EEFlag1_1 And 128, False, True)
		
        ' High byte first: inbuf(4) = &H01 and inbuf(5) = &H2C give 300.
        RedLedCntl = inbuf(4) * &H100 + inbuf(5)
        GreenLedCntl = inbuf(6) * &H100 + inbuf(7)
		TX_TimeOut = inbuf(22) * 256 + inbuf(23)
		
		On Error GoTo L0
		' Low byte first, with the lowest byte at 24. Bytes &H40, &H78, &H7D, &H01 give 16777216 +
		' 125*65536 + 120*256 + 64 = 25000000. The Double constants keep a top byte of 128 or more
		' from overflowing Integer arithmetic.
		RadioData.ReadOnlys.FREQLOWLIM = inbuf(27) * 16777216.0 + inbuf(26) * 65536.0 + inbuf(25) * 256 + inbuf(24)
		RadioData.ReadOnlys.FREQHILIM = inbuf(31) * 16777216.0 + inbuf(30) * 65536.0 + inbuf(29) * 256 + inbuf(28)
		
		' Three ASCII digit bytes are joined and passed through CLng, so leading zeros are lost
		' ("045" becomes 45). A non-digit byte makes CLng raise, which sends control to L0. A dot
		' goes after the third digit only when the number has more than three digits.
		AFreqLow = CLng(Chr(inbuf(44)) & Chr(inbuf(45)) & Chr(inbuf(46)))
		If Mid(AFreqLow, 4) = "" Then
			RadioData.ReadOnlys.RADFRQL = Mid(AFreqLow, 1, 3)
		Else
			RadioData.ReadOnlys.RADFRQL = Mid(AFreqLow, 1, 3) & "." & Mid(AFreqLow, 4)
		End If
		
		AFreqHigh = CLng(Chr(inbuf(50)) & Chr(inbuf(51)) & Chr(inbuf(52)))
		If Mid(AFreqHigh, 4) = "" Then
			RadioData.ReadOnlys.RADFRQH = Mid(AFreqHigh, 1, 3)
		Else
			RadioData.ReadOnlys.RADFRQH = Mid(AFreqHigh, 1, 3) & "." & Mid(AFreqHigh, 4)
		End If
		
		' Errors go back to the silent-resume handler.
		On Error GoTo L1
		' The four alignment words are high byte first at fixed offsets. Bytes 56-57 and 62-63 are
		' not read here.
		currAlignmentData.ABALL = inbuf(54) * 256 + inbuf(55)
		currAlignmentData.ABALH = inbuf(58) * 256 + inbuf(59)
		currAlignmentData.ADEVL = inbuf(60) * 256 + inbuf(61)
		currAlignmentData.ADEVH = inbuf(64) * 256 + inbuf(65)
		
		' The serial text takes the bytes in the order 85, 84, 87, 86, which swaps the bytes
		' inside each 16-bit word. Each byte goes through formattedHex with width 2. This value is
		' never written back.
		RadioData.ReadOnlys.SERIALN = formattedHex(inbuf(85), 2)
		RadioData.ReadOnlys.SERIALN = RadioData.ReadOnlys.SERIALN & formattedHex(inbuf(84), 2)
		RadioData.ReadOnlys.SERIALN = RadioData.ReadOnlys.SERIALN & formattedHex(inbuf(87), 2)
		RadioData.ReadOnlys.SERIALN = RadioData.ReadOnlys.SERIALN & formattedHex(inbuf(86), 2)
		' There are two channel records, each SZ_CHANNEL_STRUCT bytes long, starting at
		' EEChanStart, and every offset below is counted from the start of the record. Bytes 0-8
		' and 9-17 hold the TX and RX frequency digits that FreqSetting writes.
		For i = 0 To 1
			Dim addr As Integer = i * SZ_CHANNEL_STRUCT + EEChanStart
			For j = 0 To 8
				RadioData.ChanStruct(i, j) = inbuf(addr + j)
			Next 
			For j = 9 To 17
				RadioData.ChanStruct(i, j) = inbuf(addr + j) 'RX Freq
			Next 
			' The two-byte alignment values are kept as raw byte pairs in their stored order and
			' are not combined into a number.
			currAlignmentData.TX_FR_REF(i, 0) = inbuf(addr + 48) 'TX_FR_REF
            currAlignmentData.TX_FR_REF(i, 1) = inbuf(addr + 48 + 1) 'TX_FR_REF
            currAlignmentData.RX_FR_REF(i, 0) = inbuf(addr + 50) 'RX_FR_REF        
            currAlignmentData.RX_FR_REF(i, 1) = inbuf(addr + 50 + 1) 'RX_FR_REF        
            currAlignmentData.MODBAL(i, 0) = inbuf(addr + 52) 'Mod Bal
            currAlignmentData.MODBAL(i, 1) = inbuf(addr + 52 + 1) 'Mod Bal
            ' CustMODBAL and CustDEV copy only the first byte of their pair.
            currAlignmentData.CustMODBAL(i) = inbuf(addr + 52) 'Mod Bal
            currAlignmentData.DEVIATION(i, 0) = inbuf(addr + 54) 'Deviation
            currAlignmentData.DEVIATION(i, 1) = inbuf(addr + 54 + 1) 'Deviation
            currAlignmentData.CustDEV(i) = inbuf(addr + 54) 'Deviation
            currAlignmentData.AuxInGNArray(i, 0) = inbuf(addr + 56) 'Aux In Gain
            currAlignmentData.AuxInGNArray(i, 1) = inbuf(addr + 56 + 1) 'Aux In Gain
            ' The last two bytes of each four-byte aux gain are swapped: element 2 comes from
            ' offset 59 and element 3 from offset 58.
            currAlignmentData.AuxInGNArray(i, 2) = inbuf(addr + 56 + 3) 'Aux In Gain
            currAlignmentData.AuxInGNArray(i, 3) = inbuf(addr + 56 + 2) 'Aux In Gain
            currAlignmentData.AuxOutGNArray(i, 0) = inbuf(addr + 60) 'Aux Out Gain
            currAlignmentData.AuxOutGNArray(i, 1) = inbuf(addr + 60 + 1) 'Aux Out Gain
            currAlignmentData.AuxOutGNArray(i, 2) = inbuf(addr + 60 + 3) 'Aux Out Gain
            currAlignmentData.AuxOutGNArray(i, 3) = inbuf(addr + 60 + 2) 'Aux Out Gain
            currAlignmentData.PWRL(i, 0) = inbuf(addr + 66) 'Power Low
            currAlignmentData.PWRL(i, 1) = inbuf(addr + 66 + 1) 'Power Low
            currAlignmentData.PWRH(i, 0) = inbuf(addr + 68) 'Power High
            currAlignmentData.PWRH(i, 1) = inbuf(addr + 68 + 1) 'Power High
            currAlignmentData.PowILow(i, 0) = inbuf(addr + 70) 'Current Low
            currAlignmentData.PowILow(i, 1) = inbuf(addr + 70 + 1) 'Current Low
            currAlignmentData.PowIHi(i, 0) = inbuf(addr + 72) 'Current High
            currAlignmentData.PowIHi(i, 1) = inbuf(addr + 72 + 1) 'Current High
            ' Carrier-detect off is read from offset 76 and on from offset 74, the reverse of
            ' their order in memory.
            currAlignmentData.CarDetOffSet(i, 0) = inbuf(addr + 76)
            currAlignmentData.CarDetOffSet(i, 1) = inbuf(addr + 76 + 1)
            currAlignmentData.CarDetOnSet(i, 0) = inbuf(addr + 74)
            currAlignmentData.CarDetOnSet(i, 1) = inbuf(addr + 74 + 1)
            ' RadioDataToOutbuf writes no ChanBandWidth, PowILow or PowIHi bytes, so those offsets
            ' go back out as they were read.
            currAlignmentData.ChanBandWidth(i, 0) = inbuf(addr + 78) ' Channel Bandwidth
            currAlignmentData.ChanBandWidth(i, 1) = inbuf(addr + 78 + 1) ' Channel Bandwidth
        Next
        StoredPW = ""
        ' Clearing first means any level whose stored word is zero stays 0 instead of keeping a
        ' value from an earlier read.
        Array.Clear(PwrTblPwrLvl, 0, 13)
        ' Level 0 is read high byte first from 538-539.
        PwrTblPwrLvl(0) = inbuf(538) * 256 + inbuf(539) 'get the Power level setting of the primary programmer pot.  It is allways pot 0
		For i = 1 To 12
            Dim addr As Integer = EE_PwrTblPwrLvl + i * 2
            ' val is built low byte first, but it only serves the zero test, which has the same
            ' result in either byte order. The stored value is high byte first: bytes &H01, &H02
            ' give 258. Levels 1-12 come from offsets EE_PwrTblPwrLvl+2 through +24.
            Dim val As Integer = inbuf(addr + 1) * &H100 + inbuf(addr)
            If val <> 0 Then
                PwrTblPwrLvl(i) = inbuf(addr) * &H100 + inbuf(addr + 1) 'There are 12 levels wich are entered each time the 'Auto Power Set'
                'button is executed
            End If
        Next
        Array.Clear(PwrTblPot, 0, 70)
		' Each pot's 13 level settings lie in one block of 13 bytes, so pot i starts at
		' EE_PwrTblPot + 13*i.
		For i = 0 To 4
            Dim addr As Integer = EE_PwrTblPot + i * 13
			'There are 5 pots and results need to be stored for each pot
			For j = 0 To 12 'Tehre are 13 Power levels being tested
                PwrTblPot(i, j) = inbuf(addr + j) ' Pot setting
            Next
        Next
        Array.Clear(PwrTblFreq, 0, 5)
		For i = 0 To 4
            ' Each of the five frequencies is four bytes, high byte first.
            Dim addr As Integer = EE_PwrTblFreq + i * 4
            PwrTblFreq(i) = inbuf(addr + 0) * &H1000000 + inbuf(addr + 1) * &H10000 + inbuf(addr + 2) * &H100 + inbuf(addr + 3)
        Next

		' Element 0 comes from the higher address, 653, and element 1 from 652; the same holds for
		' COMNHIPWR.
		currAlignmentData.COMNLOPWR(0) = inbuf(653) 'NB Low power data
		currAlignmentData.COMNLOPWR(1) = inbuf(652)
		
		currAlignmentData.COMNHIPWR(0) = inbuf(655) 'Wide Low Power Byte 1 and Byte 0
		currAlignmentData.COMNHIPWR(1) = inbuf(654)
		
		' The carrier-detect calibration words are high byte first.
		CD_CAL_LOW = inbuf(688) * &H100 + inbuf(689)
		CD_CAL_HI = inbuf(692) * &H100 + inbuf(693)
		
		' Each modem preference is a single byte at its own Ram_ offset.
		RadioData.ModemPrefs.Protocol = inbuf(Ram_protocol)
		RadioData.ModemPrefs.ModemBaudRate = inbuf(Ram_modem_baud_rate)
		RadioData.ModemPrefs.ProgBaudRate = inbuf(Ram_pgmr_baud_rate)
		RadioData.ModemPrefs.OTABaudRate = inbuf(Ram_ota_baud_rate)
		RadioData.ModemPrefs.PacketSize = inbuf(Ram_packet_total_size)
		RadioData.ModemPrefs.PreambleSize = inbuf(Ram_preamble_size)
		RadioData.ModemPrefs.NumSymbolsInFSW = inbuf(Ram_n_FSW_sym)
		' 1 byte gets lost in processing minus the last therfore -3.  there are two symbols per byte and one byte was lost so /2-1.
		' use this method in parsing the other way 2 symbols at a time not one and work the other way. Funnky thing is when we convert
		' a for-Next statement to 2 symbols at a time it doesn't work right and has to be modified to deal with one symbol.
		
		RadioData.ModemPrefs.FSW = ""
		' / is floating division here. Eight symbols give 4 Mod 2 = 0, so the second branch runs;
		' six symbols give 3 Mod 2 = 1, and five give 2.5 Mod 2 = 0.5, so both take this branch. j
		' is an Integer, so the quotient is rounded when it is assigned.
		If (RadioData.ModemPrefs.NumSymbolsInFSW / 2) Mod 2 > 0 Then ' See if we pick up an extra nibble by dividing by 2
			' and take the mod 2 of the value.
            j = RadioData.ModemPrefs.NumSymbolsInFSW / 4 + Ram_FSW - 1
            ' In this branch the byte at Ram_FSW is converted with Hex and no padding. The bytes
            ' from offset 707 up to j are then each put in front of the text built so far.
            RadioData.ModemPrefs.FSW = Hex(inbuf(Ram_FSW))
            For i = 707 To j
                RadioData.ModemPrefs.FSW = formattedHex(inbuf(i), 2) & RadioData.ModemPrefs.FSW
            Next i
        Else
            ' Eight symbols give j = Ram_FSW + 1. The byte at Ram_FSW is formatted first and the
            ' byte at Ram_FSW+1 is put in front of it, so &H12 at Ram_FSW and &H34 at Ram_FSW+1
            ' give the text of &H34 followed by that of &H12.
            j = RadioData.ModemPrefs.NumSymbolsInFSW / 4 + Ram_FSW - 1
            For i = Ram_FSW To j
                RadioData.ModemPrefs.FSW = formattedHex(inbuf(i), 2) & RadioData.ModemPrefs.FSW
            Next i
        End If
		RadioData.ModemPrefs.FlowControl = inbuf(Ram_Flow_Control)
		
		currAlignmentData.Data_RX_Gain = inbuf(Ram_Data_RX_gain)
		currAlignmentData.Data_RX_Offset = inbuf(Ram_Data_RX_offset)
		
		RadioData.ModemPrefs.RP_SYSTEM_ID = inbuf(Ram_RP_SYSTEM_ID)
		RadioData.ModemPrefs.RP_GROUP_ID = inbuf(Ram_RP_GROUP_ID)
		RadioData.ModemPrefs.RP_UNIT_ID = inbuf(Ram_RP_UNIT_ID)
		RadioData.ModemPrefs.RP_SUBUNIT_ID = inbuf(Ram_RP_SUBUNIT_ID)
		
		RadioData.ModemPrefs.RP_DD_SYSTEM_ID = inbuf(Ram_RP_DD_SYSTEM_ID)
		RadioData.ModemPrefs.RP_DD_GROUP_ID = inbuf(Ram_RP_DD_GROUP_ID)
		RadioData.ModemPrefs.RP_DD_UNIT_ID = inbuf(Ram_RP_DD_UNIT_ID)
		RadioData.ModemPrefs.RP_DD_SUBUNIT_ID = inbuf(Ram_RP_DD_SUBUNIT_ID)
		
		RadioData.ModemPrefs.RP_SYSTEM_MASK = inbuf(Ram_RP_SYSTEM_MASK)
		RadioData.ModemPrefs.RP_GROUP_MASK = inbuf(Ram_RP_GROUP_MASK)
		RadioData.ModemPrefs.RP_UNIT_MASK = inbuf(Ram_RP_UNIT_MASK)
		RadioData.ModemPrefs.RP_SUBUNIT_MASK = inbuf(Ram_RP_SUBUNIT_MASK)
		
		RadioData.ModemPrefs.RP_ProtocolCfg = inbuf(Ram_RP_ProtocolCfg)
		' Bits 1 and 2 of RP_ProtocolCfg become SyncMethod and AckAftTX.
		SyncMethod = IIf(RadioData.ModemPrefs.RP_ProtocolCfg And 1, True, False)
		AckAftTX = IIf(RadioData.ModemPrefs.RP_ProtocolCfg And 2, True, False)
		RadioData.ModemPrefs.RP_MsgRtyLim = inbuf(Ram_RP_MsgRtyLim)
		RadioData.ModemPrefs.RP_TimeOutTime = inbuf(Ram_RP_TimeOutTime)
		RadioData.ModemPrefs.RP_DeadCarBefrSymSync = inbuf(Ram_RP_DeadCarBefrSymSync)
		RadioData.ModemPrefs.RP_PartPacketTimeOut = inbuf(Ram_RP_PartPacketTimeOut)
		
		InBuftoRadioData = True
		Exit Function
' Reached only when the limits or band text fail to convert. The band text is derived again, and
' each limit becomes that text with six zeros appended, so "450" gives 450000000. Resume Next then
' continues after the statement that failed.
L0: 
		AFreqLow = CLng(Chr(inbuf(44)) & Chr(inbuf(45)) & Chr(inbuf(46)))
		If Mid(AFreqLow, 4) = "" Then
			RadioData.ReadOnlys.RADFRQL = Mid(AFreqLow, 1, 3)
		Else
			RadioData.ReadOnlys.RADFRQL = Mid(AFreqLow, 1, 3) & "." & Mid(AFreqLow, 4)
		End If
		AFreqHigh = CLng(Chr(inbuf(50)) & Chr(inbuf(51)) & Chr(inbuf(52)))
		If Mid(AFreqHigh, 4) = "" Then
			RadioData.ReadOnlys.RADFRQH = Mid(AFreqHigh, 1, 3)
		Else
			RadioData.ReadOnlys.RADFRQH = Mid(AFreqHigh, 1, 3) & "." & Mid(AFreqHigh, 4)
		End If
		
		RadioData.ReadOnlys.FREQLOWLIM = RadioData.ReadOnlys.RADFRQL & "000000"
		RadioData.ReadOnlys.FREQHILIM = RadioData.ReadOnlys.RADFRQH & "000000"
		Resume Next
		
' Any other failure skips just the statement that raised.
L1: Resume Next
		
	End Function
	
	''' <summary>
	''' The result is the text of a Boolean: "True" only when no section raised. inBuf is copied in
	''' first, so any byte not overlaid below keeps the value read from the radio. Before each
	''' section k records which section it is, so that the L0 handler can name the section in
	''' SaveDataErrorCheck and Resume Next can carry on writing the remaining fields.
	''' </summary>
	Public Function RadioDataToOutbuf(ByVal RadioData As t_Radio, ByVal RadioType As Byte, ByVal ModelName As String, ByVal fwrev As Single, ByVal MemMapId As Integer) As String
		Dim i As Integer
		Dim j As Integer
		Dim ii As Integer
		Dim k As Integer = 0
		On Error GoTo L0
		
		' CStr(False) gives "False", which stays the result if any section fails.
		RadioDataToOutbuf = CStr(False)
		SaveDataErrorCheck = ""
		
		' Copies indexes 0 through 6144, so both buffers must be at least 6145 bytes long.
		For j = 0 To 6144
            outBuf(j) = inBuf(j)
        Next
		
		k = 1
		' The flags go back to the same swapped indexes they were read from.
		outBuf(1) = EEFlag1_0
		outBuf(0) = EEFlag1_1
		
		k = 2
        ' The high byte is taken with And &HFF00 and \ 256, and the low byte with And 255: 300
        ' gives 1 and 44.
        outBuf(4) = (RedLedCntl And &HFF00) \ 256
        outBuf(5) = RedLedCntl And 255
        outBuf(6) = (GreenLedCntl And &HFF00) \ 256
        outBuf(7) = GreenLedCntl And 255
		k = 3
        outBuf(22) = (TX_TimeOut And &HFF00) \ 256
        outBuf(23) = TX_TimeOut And &HFF
		
		k = 4
		
        outBuf(54) = (currAlignmentData.ABALL And &HFF00) \ 256
        outBuf(55) = currAlignmentData.ABALL And 255
        outBuf(58) = (currAlignmentData.ABALH And &HFF00) \ 256
        outBuf(59) = currAlignmentData.ABALH And 255
        outBuf(60) = (currAlignmentData.ADEVL And &HFF00) \ 256
        outBuf(61) = currAlignmentData.ADEVL And 255
        outBuf(64) = (currAlignmentData.ADEVH And &HFF00) \ 256
        outBuf(65) = currAlignmentData.ADEVH And 255
		
		k = 5
		' This mirrors the reader's channel layout for two records. CustMODBAL, CustDEV,
		' ChanBandWidth and the current values are not written.
		For i = 0 To 1
            Dim addr As Integer = i * SZ_CHANNEL_STRUCT + EEChanStart
			For j = 0 To 8
                outBuf(addr + j) = RadioData.ChanStruct(i, j)
            Next
			For j = 9 To 17
                outBuf(addr + j) = RadioData.ChanStruct(i, j) 'RX Freq
            Next
			outBuf(addr + 48) = currAlignmentData.TX_FR_REF(i, 0) 'TX_FR_REF
			outBuf(addr + (48 + 1)) = currAlignmentData.TX_FR_REF(i, 1) 'TX_FR_REF
			
			outBuf(addr + 50) = currAlignmentData.RX_FR_REF(i, 0) 'RX_FR_REF
			outBuf(addr + (50 + 1)) = currAlignmentData.RX_FR_REF(i, 1) 'RX_FR_REF
			
			outBuf(addr + 52) = currAlignmentData.MODBAL(i, 0) 'Mod Bal
			outBuf(addr + (52 + 1)) = currAlignmentData.MODBAL(i, 1) 'Mod Bal
			
			outBuf(addr + 54) = currAlignmentData.DEVIATION(i, 0) 'Deviation
			outBuf(addr + (54 + 1)) = currAlignmentData.DEVIATION(i, 1) 'Deviation
			
			outBuf(addr + 56) = currAlignmentData.AuxInGNArray(i, 0) 'Aux In Gain
			outBuf(addr + (56 + 1)) = currAlignmentData.AuxInGNArray(i, 1) 'Aux In Gain
			' The aux gain elements 2 and 3 go to offsets 59 and 58, matching the swap in the
			' reader.
			outBuf(addr + (56 + 3)) = currAlignmentData.AuxInGNArray(i, 2) 'Aux In Gain
			outBuf(addr + (56 + 2)) = currAlignmentData.AuxInGNArray(i, 3) 'Aux In Gain
			
			outBuf(addr + 60) = currAlignmentData.AuxOutGNArray(i, 0) 'Aux Out Gain
			outBuf(addr + (60 + 1)) = currAlignmentData.AuxOutGNArray(i, 1) 'Aux Out Gain
			outBuf(addr + (60 + 3)) = currAlignmentData.AuxOutGNArray(i, 2) 'Aux Out Gain
			outBuf(addr + (60 + 2)) = currAlignmentData.AuxOutGNArray(i, 3) 'Aux Out Gain
			
			outBuf(addr + 66) = currAlignmentData.PWRL(i, 0) 'Power Low
			outBuf(addr + (66 + 1)) = currAlignmentData.PWRL(i, 1) 'Power Low
			
			outBuf(addr + 68) = currAlignmentData.PWRH(i, 0) 'Power High
			outBuf(addr + (68 + 1)) = currAlignmentData.PWRH(i, 1) 'Power High
			
			outBuf(addr + (76)) = currAlignmentData.CarDetOffSet(i, 0)
			outBuf(addr + (76 + 1)) = currAlignmentData.CarDetOffSet(i, 1)
			
			outBuf(addr + (74)) = currAlignmentData.CarDetOnSet(i, 0)
			outBuf(addr + (74 + 1)) = currAlignmentData.CarDetOnSet(i, 1)
		Next
		
		
		k = 6
		outBuf(652) = currAlignmentData.COMNLOPWR(0) 'NB Low power data
		outBuf(653) = currAlignmentData.COMNLOPWR(1)
		outBuf(654) = currAlignmentData.COMNHIPWR(0) 'Wide Low Power Byte 1 and Byte 0
		outBuf(655) = currAlignmentData.COMNHIPWR(1)
		' Carrier-detect calibration and the RP fields below are written only when AudioModel is
		' set; otherwise outBuf keeps the bytes copied from inBuf.
		If AudioModel Then
			k = 7
            outBuf(688) = ((CD_CAL_LOW And &HFF00&) \ 256)
            outBuf(689) = CD_CAL_LOW And 255
            outBuf(692) = ((CD_CAL_HI And &HFF00&) \ 256)
            outBuf(693) = CD_CAL_HI And 255
		End If
		
		k = 8
		outBuf(Ram_protocol) = RadioData.ModemPrefs.Protocol
		outBuf(Ram_modem_baud_rate) = RadioData.ModemPrefs.ModemBaudRate
		outBuf(Ram_pgmr_baud_rate) = RadioData.ModemPrefs.ProgBaudRate
		outBuf(Ram_ota_baud_rate) = RadioData.ModemPrefs.OTABaudRate
		outBuf(Ram_packet_total_size) = RadioData.ModemPrefs.PacketSize
		outBuf(Ram_preamble_size) = RadioData.ModemPrefs.PreambleSize
		outBuf(Ram_n_FSW_sym) = RadioData.ModemPrefs.NumSymbolsInFSW
		' 1 byte gets lost in processing minus the last therfore -3.  there are two symbols per byte and one byte was lost so /2-1.
		' convert the nibbles 2 at a time not one and work the other way. This has to be modified to deal with one symbol. This is
        ' in the Save FSW button command.
        j = RadioData.ModemPrefs.NumSymbolsInFSW / 4
        If j = Int(j) Then
            i = (Int(j) - 1)
        Else
            i = j
        End If
        i = i + Ram_FSW
        j = (j * 2) - 1
        For ii = Ram_FSW To i
            outBuf(ii) = hex2num(Mid(RadioData.ModemPrefs.FSW, j, 2))
            j = j - 2 ' Get the higher order nibble first
        Next

		outBuf(Ram_Flow_Control) = RadioData.ModemPrefs.FlowControl
		
		k = 9
		outBuf(Ram_Data_RX_gain) = currAlignmentData.Data_RX_Gain
		outBuf(Ram_Data_RX_offset) = currAlignmentData.Data_RX_Offset
		If AudioModel Then
			k = 10
			outBuf(Ram_RP_SYSTEM_ID) = RadioData.ModemPrefs.RP_SYSTEM_ID
			outBuf(Ram_RP_GROUP_ID) = RadioData.ModemPrefs.RP_GROUP_ID
			outBuf(Ram_RP_UNIT_ID) = RadioData.ModemPrefs.RP_UNIT_ID
			outBuf(Ram_RP_SUBUNIT_ID) = RadioData.ModemPrefs.RP_SUBUNIT_ID
			
			outBuf(Ram_RP_DD_SYSTEM_ID) = RadioData.ModemPrefs.RP_DD_SYSTEM_ID
			outBuf(Ram_RP_DD_GROUP_ID) = RadioData.ModemPrefs.RP_DD_GROUP_ID
			outBuf(Ram_RP_DD_UNIT_ID) = RadioData.ModemPrefs.RP_DD_UNIT_ID
			outBuf(Ram_RP_DD_SUBUNIT_ID) = RadioData.ModemPrefs.RP_DD_SUBUNIT_ID
			
			outBuf(Ram_RP_SYSTEM_MASK) = RadioData.ModemPrefs.RP_SYSTEM_MASK
			outBuf(Ram_RP_GROUP_MASK) = RadioData.ModemPrefs.RP_GROUP_MASK
			outBuf(Ram_RP_UNIT_MASK) = RadioData.ModemPrefs.RP_UNIT_MASK
			outBuf(Ram_RP_SUBUNIT_MASK) = RadioData.ModemPrefs.RP_SUBUNIT_MASK
			
			outBuf(Ram_RP_ProtocolCfg) = RadioData.ModemPrefs.RP_ProtocolCfg
			outBuf(Ram_RP_MsgRtyLim) = RadioData.ModemPrefs.RP_MsgRtyLim
			outBuf(Ram_RP_TimeOutTime) = RadioData.ModemPrefs.RP_TimeOutTime
			outBuf(Ram_RP_DeadCarBefrSymSync) = RadioData.ModemPrefs.RP_DeadCarBefrSymSync
			outBuf(Ram_RP_PartPacketTimeOut) = RadioData.ModemPrefs.RP_PartPacketTimeOut
		End If
		
		' If any section failed, the result stays "False" and the message gains a prompt asking
		' the user to continue or cancel.
		If SaveDataErrorCheck = "" Then
			RadioDataToOutbuf = CStr(True)
		Else
			SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & vbCrLf & "Press ""OK"" to continue or ""Cancel"" to exit."
		End If
		
		Exit Function
' The first failure writes the header. Each later failure adds its section name only when InStr
' does not already find that name, so a section is listed once however many of its statements
' fail.
L0: 
		If SaveDataErrorCheck = "" Then
			SaveDataErrorCheck = "The following errors occurred while saving the form data:" & vbCrLf
		End If
		Select Case k
			Case 1
				If InStr(SaveDataErrorCheck, "Setting 1") = 0 Then
					SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Setting 1"
				End If
			Case 2
				If SaveDataErrorCheck = "" Then
					SaveDataErrorCheck = "Led's"
				ElseIf InStr(SaveDataErrorCheck, "Led's") = 0 Then 
					SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Led's"
				End If
			Case 3
				If SaveDataErrorCheck = "" Then
					SaveDataErrorCheck = "TX Timeout Timer"
				ElseIf InStr(SaveDataErrorCheck, "TX Timeout Timer") = 0 Then 
					SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "TX Timeout Timer"
				End If
			Case 4
				If SaveDataErrorCheck = "" Then
					SaveDataErrorCheck = "Auto Alignment Deviation/Balance Values"
				ElseIf InStr(SaveDataErrorCheck, "Auto Alignment Deviation/Balance Values") = 0 Then 
					SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Auto Alignment Deviation/Balance Values"
				End If
			Case 5
				If SaveDataErrorCheck = "" Then
					SaveDataErrorCheck = "Per Channel Values"
				ElseIf InStr(SaveDataErrorCheck, "Per Channel Values") = 0 Then 
					SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Per Channel Values"
				End If
			Case 6
				If SaveDataErrorCheck = "" Then
					SaveDataErrorCheck = "High/Low Power Values"
				ElseIf InStr(SaveDataErrorCheck, "High/Low Power Values") = 0 Then 
					SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "High/Low Power Values"
				End If
			Case 7
				If SaveDataErrorCheck = "" Then
					SaveDataErrorCheck = "Carrier Detect Calibration"
				ElseIf InStr(SaveDataErrorCheck, "Carrier Detect Calibration") = 0 Then 
					SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Carrier Detect Calibration"
				End If
			Case 8
				If SaveDataErrorCheck = "" Then
					SaveDataErrorCheck = "Protocol"
				ElseIf InStr(SaveDataErrorCheck, "Protocol") = 0 Then 
					SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Protocol"
				End If
			Case 9
				If SaveDataErrorCheck = "" Then
					SaveDataErrorCheck = "Data RX Gain"
				ElseIf InStr(SaveDataErrorCheck, "Data RX Gain") = 0 Then 
					SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Data RX Gain"
				End If
			Case 10
				If SaveDataErrorCheck = "" Then
					SaveDataErrorCheck = "Ralredor Protocol 2.00"
				ElseIf InStr(SaveDataErrorCheck, "Ralredor Protocol 2.00") = 0 Then 
					SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Ralredor Protocol 2.00"
				End If
			Case Else
				If SaveDataErrorCheck = "" Then
					SaveDataErrorCheck = "Unknown Error"
				ElseIf InStr(SaveDataErrorCheck, "Unknown Error") = 0 Then 
					SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Unknown Error"
				End If
		End Select
		' Resumes after the statement that raised, so the rest of that section is still written.
		Resume Next
		
	End Function
	
	''' <summary>
	''' The progress bar is set to 50 once the dump arrives and to 75 before returning True. When
	''' UsageEn is set, a second command also fills the usage statistics.
	''' </summary>
	Function ListenForcfgData() As Boolean
		On Error Resume Next
		' The *08 reply must reach 752 characters within 19 seconds and is stored pair-swapped in
		' inBuf. A short or late reply returns False and leaves inBuf as it was.
		If Not SendCmd(cmd_Dmp_EE_Term, SZ_MODEM_DATA_STRUCT, 19) Then Return False
		frmMain.ProgressBar1.Value = 50
		frmMain.Refresh()
		Dim i As Short
		' i advances by 2 on each pass (once inside the loop, once by Next). Reply characters 1
		' and 2 go to inBuf(1) and inBuf(0), characters 3 and 4 to inBuf(3) and inBuf(2), and so
		' on. Each byte is the character code and is not hex-decoded: "AB" gives inBuf(0) =
		' Asc("B").
		For i = 0 To Len(Echo) - 1
            If i + 1 <= Len(Echo) Then inBuf(i + 1) = Asc(Mid(Echo, i + 1, 1))
            If i + 2 <= Len(Echo) Then inBuf(i) = Asc(Mid(Echo, i + 2, 1))
            i = i + 1
        Next

        ' The default texts are set before the request and set again when the reply is short, so
        ' the usage fields are never left empty.
        If UsageEn Then
            RadioOnTime = "13:25:15"
            Total_TX_Time = "32:12"
            NumofPTTs = "65"
            MaxTemp = "44"
            MinTemp = "-2"
            TimeOver75 = "1:04"
            TimeOverFBTemp = "32"
            TOT_Act = "15"
            RXSynthOOL = "0"
            TXSynthOOL = "0"

            ' The result of SendCmd is not checked; only the reply length of at least 160 decides
            ' whether the reply is parsed.
            SendCmd(cmd_Dmp_RadioUsage, 160, 3)
            If Len(Echo) >= 160 Then
                ' Each value is 8 hex characters, and the fields start 13 characters apart from
                ' position 7 (7, 20, 33, ...). Time fields are counts of seconds: 3725 gives "1
                ' hours, 2 minutes, 5 seconds".
                RadioOnTime = FormatTimeSpan(System.TimeSpan.FromSeconds(hex2numDbl((Mid(Echo, 6 + 1, 8)))))
                Total_TX_Time = FormatTimeSpan(System.TimeSpan.FromSeconds(hex2numDbl(Mid(Echo, 6 + 13 + 1, 8))))
                NumofPTTs = hex2numDbl(Mid(Echo, 6 + 26 + 1, 8))
                MaxTemp = hex2numDbl(Mid(Echo, 6 + 39 + 1, 8))
                MinTemp = hex2numDbl(Mid(Echo, 6 + 52 + 1, 8))
                TimeOver75 = FormatTimeSpan(System.TimeSpan.FromSeconds(hex2numDbl(Mid(Echo, 6 + 65 + 1, 8))))
                TimeOverFBTemp = FormatTimeSpan(System.TimeSpan.FromSeconds(hex2numDbl(Mid(Echo, 6 + 78 + 1, 8))))
                TOT_Act = hex2numDbl(Mid(Echo, 6 + 91 + 1, 8))
                RXSynthOOL = hex2numDbl(Mid(Echo, 6 + 104 + 1, 8))
                TXSynthOOL = hex2numDbl(Mid(Echo, 6 + 117 + 1, 8))
            Else
                RadioOnTime = "13:25:15"
                Total_TX_Time = "32:12"
                NumofPTTs = "65"
                MaxTemp = "44"
                MinTemp = "-2"
                TimeOver75 = "1:04"
                TimeOverFBTemp = "32"
                TOT_Act = "15"
                RXSynthOOL = "0"
                TXSynthOOL = "0"
            End If
        End If
		
        frmMain.ProgressBar1.Value = 75
        frmMain.Refresh()
        Return True
	End Function
	
	''' <summary>
	''' Sends the debug dump with a 300-second wait and leaves the raw reply in Echo. Nothing is
	''' parsed here.
	''' </summary>
	Function ListenForAllData() As Boolean
		On Error Resume Next
		If Not SendCmd(cmd_Dmp_Debug_Term, SZ_All_MODEM_DATA_STRUCT, 300) Then Return False
		frmMain.ProgressBar1.Value = 50
		frmMain.Refresh()
		
        frmMain.Refresh()
        Return True
    End Function

    ''' <summary>
    ''' Lists the nonzero days, hours and minutes, removing each part from the span once it is
    ''' listed, then the seconds. 90061 seconds gives "1 days, 1 hours, 1 minutes, 1 seconds". A
    ''' zero or negative span gives "0". When whole_seconds is False, the remaining TotalSeconds,
    ''' fraction included, is always appended, even when it is zero.
    ''' </summary>
    Private Function FormatTimeSpan(ByVal time_span As System.TimeSpan, Optional ByVal whole_seconds As Boolean = True) As String
        Dim result As String = ""

        If time_span.Days > 0 Then
            result = result & ", " & time_span.Days.ToString & " days"
            time_span = time_span.Subtract(New System.TimeSpan(time_span.Days, 0, 0, 0))
        End If

        If time_span.Hours > 0 Then
            result = result & ", " & time_span.Hours.ToString & " hours"
            time_span = time_span.Subtract(New System.TimeSpan(0, time_span.Hours, 0, 0))
        End If

        If time_span.Minutes > 0 Then
            result = result & ", " & time_span.Minutes.ToString & " minutes"
            time_span = time_span.Subtract(New TimeSpan(0, 0, time_span.Minutes, 0))
        End If

        If whole_seconds Then
            If time_span.Seconds > 0 Then
                result = result & ", " & time_span.Seconds.ToString & " seconds"
            End If
        Else
            result = result & ", " & time_span.TotalSeconds.ToString & " seconds"
        End If

        If result.Length > 0 Then
            ' Substring(2) removes the ", " that starts the first part.
            result = result.Substring(2)
        Else
            result = "0"
        End If

        Return result
    End Function

    ''' <summary>
    ''' When CTS is already low, nothing is sent and the result is True. Otherwise a carriage return
    ''' and the reset command are sent, and the loop waits up to 2 seconds for CTS to assert,
    ''' calling DoEvents so that the form stays responsive.
    ''' </summary>
    Function Reset() As Boolean
		Dim TimeNow As Double
		Dim TimeUp As Double
        Dim returnbool As Boolean = True

        frmMain.Cursor = Cursors.WaitCursor

        frmMain.gbAALBE.Enabled = False 'Auto Alignment Lower Frequency Limit
        frmMain.gbAAUBE.Enabled = False 'Auto Alignment Upper Frequency Limit

        TempRamChan = 0

        If Not frmMain.SerialPort1.CtsHolding Then
            frmMain.lblProg.Text = "Resetting Radio"
            frmMain.Refresh()
            SendChar(vbCr, 50)
            SendChar(cmd_Reset, 50)
            TimeUp = Microsoft.VisualBasic.DateAndTime.Timer
            Do
                System.Windows.Forms.Application.DoEvents()
                TimeNow = Microsoft.VisualBasic.DateAndTime.Timer
            Loop Until frmMain.SerialPort1.CtsHolding Or TimeNow > TimeUp + 2
            ' False means CTS never asserted within the wait.
            If Not frmMain.SerialPort1.CtsHolding Then
                returnbool = False
            End If
        End If

        TimeUp = Microsoft.VisualBasic.DateAndTime.Timer
        Return returnbool
    End Function
	
	
	''' <summary>
	''' True only when the ping, the firmware read and the model read all succeed in that order.
	''' Each successful read adds 5 to the progress bar.
	''' </summary>
	Function ListenForModel(ByRef RType As Byte, ByRef Name As String, ByRef Rev As Single, ByRef mem_map_id As Integer) As Boolean
		Dim ReturnBool As Boolean = False
		If Not PingRadio() Then Return ReturnBool
		If Not Read_FWVer() Then GoTo L0
		frmMain.ProgressBar1.Value = frmMain.ProgressBar1.Value + 5
		frmMain.Refresh()
		If Not Read_Model() Then GoTo L0
		frmMain.ProgressBar1.Value = frmMain.ProgressBar1.Value + 5
		frmMain.Refresh()
		ReturnBool = True
		
L0: 
		Return ReturnBool
		
	End Function
	
	''' <summary>
	''' After a one-second pause, sends "$" six times at about 150 ms intervals, then up to eleven
	''' more while CTS stays high, stopping as soon as it drops. CTS low means program mode.
	''' </summary>
	Function PingRadio() As Boolean
		Dim i As Integer
		
		Dim ReturnBool As Boolean = False
		msgtitle = "Communication Error"
		msgtext = "Modem is not entering program mode."
		Threading.Thread.Sleep(1000)
		
		'Respond to serial monitor voting in
		For i = 0 To 5
			SendChar("$", 50)
			Threading.Thread.Sleep(100)
		Next 
		
		
		For i = 0 To 10
			If frmMain.SerialPort1.CtsHolding Then SendChar("$", 15)
			Threading.Thread.Sleep(100)
			If Not frmMain.SerialPort1.CtsHolding Then Exit For
		Next 
		
		' On success the error texts are cleared. On failure they keep the communication message
		' for the caller to show.
		If Not frmMain.SerialPort1.CtsHolding Then
			msgtitle = ""
			msgtext = ""
			
			ReturnBool = True
		End If
		PingRadio = ReturnBool
	End Function '(PingRadio) function
	
	''' <summary>
	''' The reply must be longer than 6 characters, and fwrev takes the 4 characters from position
	''' 7. The SendCmd result is ignored, so only the reply length decides.
	''' </summary>
	Function Read_FWVer() As Boolean
		'Get firmware version
		On Error GoTo L0
		Read_FWVer = False
		If frmMain.SerialPort1.CtsHolding Then
			If Not PingRadio() Then Exit Function
		End If
		msgtitle = "Communication Error"
		msgtext = "Modem is not reading firmware version."
		SendCmd(cmd_Rd_Firm, 10, 2)
		If Len(Echo) > 6 Then
			fwrev = Mid(Echo, 7, 4)
			Read_FWVer = True
			msgtitle = ""
			msgtext = ""
		End If
		Exit Function
L0: 
		
	End Function
	
	
	''' <summary>
	''' Three reads of two bytes each fill EEModelNum(0) to (5), and FindModel then turns them into
	''' the model text. Every SendCmd must succeed or the result is False.
	''' </summary>
	Function Read_Model() As Boolean ' Reads internal part number in program memory
		If frmMain.SerialPort1.CtsHolding Then
			If Not PingRadio() Then
				Return False
			End If
		End If
		msgtitle = ""
		msgtext = ""

        If Not SendCmd("*05004E" & vbCr, 8, 2) Then Return False
		'EE read of 04E
        EEModelNum(0) = hex2num(Mid(Echo, Len(Echo) - 6, 2))
        EEModelNum(1) = hex2num(Mid(Echo, Len(Echo) - 4, 2))

        If Not SendCmd("*050050" & vbCr, 8, 2) Then Return False
		'EE read of 050
        EEModelNum(2) = hex2num(Mid(Echo, Len(Echo) - 6, 2))
        EEModelNum(3) = hex2num(Mid(Echo, Len(Echo) - 4, 2))

        If Not SendCmd("*050052" & vbCr, 8, 2) Then Return False
		'EE read of 052
        EEModelNum(4) = hex2num(Mid(Echo, Len(Echo) - 6, 2))
        EEModelNum(5) = hex2num(Mid(Echo, Len(Echo) - 4, 2))

        'Get the model name
        If Not FindModel() Then
            Read_Model = False
            msgtitle = "Model Not Recognized"
            msgtext = "Radio model was not recognized"
        Else
            Read_Model = True
        End If
	End Function
	
	
	''' <summary>
	''' Builds the model string and fills the form labels from the six EEModelNum bytes. A
	''' recognised byte adds a fixed letter or label text, and any other byte adds its own character
	''' through Chr, so no input makes this fail. Always returns True.
	''' </summary>
	Function FindModel() As Boolean
		Dim ChrLowByte As String
		Dim ChrLowByte0 As String = ""
		' HighPower is decided from the last byte before anything else, because the family
		' prefixes and the power and supply labels below depend on it.
		Select Case EEModelNum(5)
			Case 72
				HighPower = True
			Case Else
				HighPower = False
		End Select
		' The first byte selects the family and sets VHFmodel. In Case Else the character is used
		' alone and VHFmodel keeps its previous value.
		Select Case EEModelNum(0)
			Case 49
				VHFmodel = True
				If HighPower Then ChrLowByte = "DTXM-165-" Else ChrLowByte = "DTXM-160-"
				If EEModelNum(1) = 48 Then
					ChrLowByte = ChrLowByte & "0"
					If HighPower Then FreqToolTipText = "VHF 165 0-Band, " Else FreqToolTipText = "VHF 160 0-Band, "
				Else
					ChrLowByte0 = CStr(Chr(EEModelNum(1)))
					ChrLowByte = ChrLowByte & ChrLowByte0
					If HighPower Then
						FreqToolTipText = "VHF 165 " & ChrLowByte0 & "-Band "
					Else
						FreqToolTipText = "VHF 160 " & ChrLowByte0 & "-Band "
					End If
				End If
			Case 50
				VHFmodel = True
				If HighPower Then ChrLowByte = "DTXM-265-" Else ChrLowByte = "DTXM-260-"
				If EEModelNum(1) = 48 Then
					ChrLowByte = ChrLowByte & "0"
					If HighPower Then FreqToolTipText = "VHF 265 0-Band, " Else FreqToolTipText = "VHF 260 0-Band, "
				Else
					ChrLowByte0 = CStr(Chr(EEModelNum(1)))
					ChrLowByte = ChrLowByte & ChrLowByte0
					If HighPower Then
						FreqToolTipText = "VHF 265 " & ChrLowByte0 & "-Band "
					Else
                        FreqToolTipText = "VHF 260 " & ChrLowByte0 & "-Band "
                    End If
                End If
			Case 51
				VHFmodel = False
				If HighPower Then ChrLowByte = "DTXM-365-" Else ChrLowByte = "DTXM-360-"
				If EEModelNum(1) = 48 Then
					ChrLowByte = ChrLowByte & "0"
					If HighPower Then FreqToolTipText = "UHF 365 0-Band, " Else FreqToolTipText = "UHF 360 0-Band, "
                ElseIf EEModelNum(1) = 71 Then
                    ChrLowByte = ChrLowByte & "G"
                    If HighPower Then FreqToolTipText = "UHF 365 G-Band, " Else FreqToolTipText = "UHF 360 G-Band, "
                ElseIf EEModelNum(1) = 77 Then
                    ChrLowByte = ChrLowByte & "M"
                    If HighPower Then FreqToolTipText = "UHF 365 M-Band, " Else FreqToolTipText = "UHF 360 M-Band, "
                Else
                    ChrLowByte0 = CStr(Chr(EEModelNum(1)))
                    ChrLowByte = ChrLowByte & ChrLowByte0
                    If HighPower Then
                        FreqToolTipText = "UHF 365 " & ChrLowByte0 & "-Band "
                    Else
                        FreqToolTipText = "UHF 360 " & ChrLowByte0 & "-Band "
                    End If
                End If
            Case 52
                VHFmodel = False
                If HighPower Then ChrLowByte = "DTXM-465-" Else ChrLowByte = "DTXM-460-"
                If EEModelNum(1) = 48 Then
                    ChrLowByte = ChrLowByte & "0"
                    If HighPower Then FreqToolTipText = "UHF 465 0-Band, " Else FreqToolTipText = "UHF 460 0-Band, "
                ElseIf EEModelNum(1) = 71 Then
                    ChrLowByte = ChrLowByte & "G"
                    If HighPower Then FreqToolTipText = "UHF 465 G-Band, " Else FreqToolTipText = "UHF 460 G-Band, "
                ElseIf EEModelNum(1) = 65 Then
                    ChrLowByte = ChrLowByte & "A"
                    If HighPower Then FreqToolTipText = "UHF 465 A-Band, " Else FreqToolTipText = "UHF 460 A-Band, "
                ElseIf EEModelNum(1) = 66 Then
                    ChrLowByte = ChrLowByte & "B"
                    If HighPower Then FreqToolTipText = "UHF 465 B-Band, " Else FreqToolTipText = "UHF 460 B-Band, "
                ElseIf EEModelNum(1) = 67 Then
                    ChrLowByte = ChrLowByte & "C"
                    If HighPower Then FreqToolTipText = "UHF 465 C-Band, " Else FreqToolTipText = "UHF 460 C-Band, "
                ElseIf EEModelNum(1) = 84 Then
                    ChrLowByte = ChrLowByte & "T"
                    If HighPower Then FreqToolTipText = "UHF 465 T-Band, " Else FreqToolTipText = "UHF 460 T-Band, "
                Else
                    ChrLowByte0 = CStr(Chr(EEModelNum(1)))
                    ChrLowByte = ChrLowByte & ChrLowByte0
                    If HighPower Then
                        FreqToolTipText = "UHF 465 " & ChrLowByte0 & "-Band "
                    Else
                        FreqToolTipText = "UHF 460 " & ChrLowByte0 & "-Band "
                    End If
                End If
            Case Else
                ChrLowByte = CStr(Chr(EEModelNum(0)))
                FreqToolTipText = CStr(Chr(EEModelNum(0)))
        End Select

        ' The connector byte adds one letter and sets the connector label; an unknown byte blanks
        ' the label with spaces.
        Select Case EEModelNum(2)
            Case 66
                frmMain.lblConnector.Text = "BNC Connector"
                ChrLowByte = ChrLowByte & "B"
            Case 83
                frmMain.lblConnector.Text = "SMA Connector"
                ChrLowByte = ChrLowByte & "S"
            Case 77
                frmMain.lblConnector.Text = "M Connector"
                ChrLowByte = ChrLowByte & "M"
            Case Else
                frmMain.lblConnector.Text = "             "
                ChrLowByte = ChrLowByte & CStr(Chr(EEModelNum(2)))
        End Select

        Select Case EEModelNum(3)
            Case 83
                frmMain.lblIFBandwidth.Text = "Super Narrow"
                ChrLowByte = ChrLowByte & "S"
            Case 78
                frmMain.lblIFBandwidth.Text = "Narrow"
                ChrLowByte = ChrLowByte & "N"
            Case 87
                frmMain.lblIFBandwidth.Text = "Wide"
                ChrLowByte = ChrLowByte & "W"
            Case Else
                frmMain.lblIFBandwidth.Text = "             "
                ChrLowByte = ChrLowByte & CStr(Chr(EEModelNum(3)))
        End Select

        ' For high-power models, bytes 4 and 5 add nothing to the model string, and the power and
        ' supply labels get fixed texts.
        If HighPower = False Then

            Select Case EEModelNum(4)
                Case 51
                    frmMain.lblMaxPow.Text = "3 Watts"
                    ChrLowByte = ChrLowByte & "3"
                Case 54
                    frmMain.lblMaxPow.Text = "6 Watts"
                    ChrLowByte = ChrLowByte & "6"
                Case 57
                    frmMain.lblMaxPow.Text = "9 Watts"
                    ChrLowByte = ChrLowByte & "9"
                Case Else
                    frmMain.lblMaxPow.Text = "       "
                    ChrLowByte = ChrLowByte & CStr(Chr(EEModelNum(4)))
            End Select

            Select Case EEModelNum(5)
                Case 68
                    frmMain.lblSupplyVolts.Text = "7.5 VDC"
                    ChrLowByte = ChrLowByte & "D"
                Case 72
                    frmMain.lblSupplyVolts.Text = "10 - 15 VDC"
                    ChrLowByte = ChrLowByte & "H"
                Case 73
                    frmMain.lblSupplyVolts.Text = "10 - 15 VDC"
                    ChrLowByte = ChrLowByte & "I"
                Case 76
                    frmMain.lblSupplyVolts.Text = "Unregulated"
                    ChrLowByte = ChrLowByte & "L"
                Case Else
                    frmMain.lblSupplyVolts.Text = "           "
                    ChrLowByte = ChrLowByte & CStr(Chr(EEModelNum(5)))
            End Select
        Else
            frmMain.lblSupplyVolts.Text = "10 - 15 VDC"
            frmMain.lblMaxPow.Text = "30 Watts"
        End If

        ' When the application's company name equals this one value, the whole model string is
        ' replaced by one of two fixed names chosen by VHFmodel.
        If System.Windows.Forms.Application.CompanyName = "RF Eltaro" Then
            If VHFmodel = True Then
                ChrLowByte = "NL5000-VHF/HN-T"
            Else
                ChrLowByte = "NL5000-UHF/HN-T"
            End If
        End If
        FindModel = True
        frmMain.lblModel.Text = "Model: " & ChrLowByte
        frmMain.lblModel2.Text = ChrLowByte
        Model = ChrLowByte
        ' fwrev is shown with one to three decimals.
        frmMain.lblFirmware.Text = Format(fwrev, "##0.0##")

    End Function

    ''' <summary>
    ''' Freq is in MHz and is sent as nine ASCII digits in Hz, so "450.125" becomes "450125000". Each
    ''' digit fills one ChanStruct byte, which assumes exactly nine digits. Blank or zero input
    ''' sends "000000000". ChanIndex is 1-based, and a nonzero TxOrRx selects TX.
    ''' </summary>
    Function FreqSetting(ByVal TxOrRx As Integer, ByVal Freq As String)
        frmMain.Cursor = Cursors.WaitCursor
        Dim Chan As Integer
        Chan = ChanIndex - 1
        FreqSetting = False
        ' Val is used so that blank or non-numeric text counts as zero instead of raising. CDbl
        ' then scales MHz to Hz.
        If Val(Freq) <> 0 Then
            Freq = CStr(CDbl(Freq) * 1000000.0)
        Else : Freq = "000000000"
        End If
        If TxOrRx Then

            RadioData.ChanStruct(Chan, 0) = Asc(Left(Freq, 1))
            RadioData.ChanStruct(Chan, 1) = Asc(Mid(Freq, 2, 1))
            RadioData.ChanStruct(Chan, 2) = Asc(Mid(Freq, 3, 1))
            RadioData.ChanStruct(Chan, 3) = Asc(Mid(Freq, 4, 1))
            RadioData.ChanStruct(Chan, 4) = Asc(Mid(Freq, 5, 1))
            RadioData.ChanStruct(Chan, 5) = Asc(Mid(Freq, 6, 1))
            RadioData.ChanStruct(Chan, 6) = Asc(Mid(Freq, 7, 1))
            RadioData.ChanStruct(Chan, 7) = Asc(Mid(Freq, 8, 1))
            RadioData.ChanStruct(Chan, 8) = Asc(Right(Freq, 1))
            FreqCh(Chan, 0) = CLng(Freq)
            ' A TX write that succeeds jumps to L0 to share the success path with RX. For channel
            ' index 1 at 450.125, the command is cmd_Wrt_Freq & "450125000t0" followed by a
            ' carriage return.
            If SendCmd(cmd_Wrt_Freq & Freq & "t" & Chan & vbCr, 2, 1) Then GoTo L0 Else Exit Function '9 got t New TX Freq
        Else
            RadioData.ChanStruct(Chan, 9) = Asc(Left(Freq, 1))
            RadioData.ChanStruct(Chan, 10) = Asc(Mid(Freq, 2, 1))
            RadioData.ChanStruct(Chan, 11) = Asc(Mid(Freq, 3, 1))
            RadioData.ChanStruct(Chan, 12) = Asc(Mid(Freq, 4, 1))
            RadioData.ChanStruct(Chan, 13) = Asc(Mid(Freq, 5, 1))
            RadioData.ChanStruct(Chan, 14) = Asc(Mid(Freq, 6, 1))
            RadioData.ChanStruct(Chan, 15) = Asc(Mid(Freq, 7, 1))
            RadioData.ChanStruct(Chan, 16) = Asc(Mid(Freq, 8, 1))
            RadioData.ChanStruct(Chan, 17) = Asc(Right(Freq, 1))
            FreqCh(Chan, 1) = CLng(Freq)
            If Not SendCmd(cmd_Wrt_Freq & Freq & "r" & Chan & vbCr, 2, 1) Then Exit Function '9 got r New RX Freq
        End If
' Only a successful write reaches here, setting the result True and bit 1024 of ChangesMade.
L0: 
        FreqSetting = True
        ChangesMade = ChangesMade Or 1024
    End Function

    ''' <summary>
    ''' After *20, the flag byte at Address is read with *05, and bit 7 is set on it (characters 3
    ''' and 4 of the reply; 5 and 6 are the value). The result is written back with *53, so a read
    ''' of &amp;H12 is written as &amp;H92. The result is a boxed Boolean.
    ''' </summary>
    Function SendCmd20(ByVal Address As String, ByVal DevVal As String, ByVal ChIndex As Byte)
        'Send deviation values over serial port
        Dim ReturnBool As Object = False
        If frmMain.SerialPort1.CtsHolding = True Then
            If Not PingRadio() Then GoTo L0
        End If
        If Not SendCmd(cmd_Dev & DevVal & ChIndex & vbCr) Then GoTo L0
        ' SendChar waits a fixed 100 ms and does not check the count, so FlagByte comes from
        ' whatever has arrived by then.
        SendChar(cmd_Rd_RAM & Address & vbCr, 100)
        Dim FlagByte As Integer = hex2num(Mid(Echo, 3, 2))
        If Not SendCmd(cmd_Wrt_RAM_w & formattedHexInt(hex2num(Address), 4) & formattedHexInt(&H80 Or FlagByte, 2) & vbCr) Then GoTo L0
        SendChar(cmd_Rd_RAM & Address & vbCr, 100)
        FlagByte = hex2num(Mid(Echo, 3, 4))
        ReturnBool = True
L0: 
        SendCmd20 = ReturnBool
    End Function

    ''' <summary>
    ''' The same sequence as SendCmd20 but with the balance command and without the final read-back.
    ''' The result is a boxed Boolean.
    ''' </summary>
    Function SendCmd19(ByVal Address As String, ByVal BalVal As String, ByVal ChIndex As Byte)
        'Send modulation balance value over serial port
        Dim ReturnBool As Object = False
        If frmMain.SerialPort1.CtsHolding = True Then
            If Not PingRadio() Then GoTo L0
        End If
        If Not SendCmd(cmd_Bal & BalVal & ChIndex & vbCr) Then GoTo L0
        SendChar(cmd_Rd_RAM & Address & vbCr, 100)
        ' Bit 7 is set on the flag byte read back, and the byte is written with *53 to the same
        ' address.
        Dim FlagByte As Byte = hex2num(Mid(Echo, 3, 2))
        If Not SendCmd(cmd_Wrt_RAM_w & formattedHexInt(hex2num(Address), 4) & formattedHexInt(&H80 Or FlagByte, 2) & vbCr) Then GoTo L0
        ReturnBool = True
L0: 
        SendCmd19 = ReturnBool
    End Function

    ''' <summary>
    ''' Writes Out and busy-waits until at least Count bytes are buffered or WaitTime seconds pass,
    ''' then reads everything buffered into Echo. When CTS is high and PingRadio fails, the result
    ''' is the default False.
    ''' </summary>
    Function SendCmd(ByVal Out As String, Optional ByVal Count As Integer = 1, Optional ByVal WaitTime As Integer = 2, _
                             Optional ByVal LoopCount As Integer = 1) As Boolean

        frmMain.Cursor = Cursors.WaitCursor
        Dim i As Integer
        Dim ReturnBool As Boolean
        Dim Ptr As Integer
        Dim TimeUp As Double
        Dim TimeNow As Double
        Dim Bucket As Integer
        If frmMain.SerialPort1.CtsHolding = True Then
            If Not PingRadio() Then Exit Function
        End If
        Dim Finished As Boolean = False
        ReturnBool = True
        ' Both buffers are cleared before each command, so Echo holds only this command's reply.
        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()
        i = 0
        Do
            i = i + 1
            frmMain.SerialPort1.Write(Out)
            TimeUp = Microsoft.VisualBasic.DateAndTime.Timer
            Do
                Ptr = frmMain.SerialPort1.BytesToRead
                TimeNow = Microsoft.VisualBasic.DateAndTime.Timer
            Loop Until Ptr >= Count Or TimeNow > TimeUp + WaitTime
            ' New Byte(Ptr) makes Ptr+1 elements, so z(0) exists even when nothing arrived. Echo
            ' therefore has Ptr+1 characters, the last one Chr(0) from the element Read does not
            ' fill, and callers' Len(Echo) offsets include it.
            Dim z() As Byte = New Byte(Ptr) {}
            frmMain.SerialPort1.Read(z, 0, Ptr)

            Echo = Chr(z(0))
            For Bucket = 1 To Ptr
                Echo = Echo & Chr(z(Bucket))
            Next Bucket

            If Ptr >= Count Then
                ' A reply is accepted once Count bytes are in and the three characters after them
                ' are not "Not". Otherwise the command is written again, with three sends at most.
                ' The result is False when no send was accepted, even if the last reply held Count
                ' bytes.
                If Mid(Echo, Count + 1, 3) <> "Not" Then
                    Finished = True
                End If
            End If
        Loop While Not (i >= 3 Or Finished)
        If Finished Then
            ' After an accepted reply, a 50 ms pause lets trailing bytes arrive before they are
            ' discarded.
            System.Threading.Thread.Sleep(50)
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
        Else
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
            ReturnBool = False
        End If
        Return ReturnBool
    End Function

    ''' <summary>
    ''' Unlike SendCmd, this sends without a byte count: it sleeps waittime milliseconds, then reads
    ''' whatever is buffered into Echo, built the same Ptr+1 way. An extra 50 ms pause follows
    ''' unless BootInProcess is set.
    ''' </summary>
    Sub SendChar(ByVal Out As String, ByVal waittime As Integer)

        frmMain.Cursor = Cursors.WaitCursor
        Dim i As Integer
        Dim Ptr As Integer
        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()
        frmMain.SerialPort1.Write(Out)
        If (waittime > 0) Then
            System.Threading.Thread.Sleep(waittime)
        End If
        Ptr = frmMain.SerialPort1.BytesToRead
        Dim z() As Byte = New Byte(Ptr) {}
        frmMain.SerialPort1.Read(z, 0, Ptr)

        Echo = Chr(z(0))
        For i = 1 To Ptr
            Echo = Echo & Chr(z(i))
        Next i
        If BootInProcess = False Then
            System.Threading.Thread.Sleep(50)
        End If
    End Sub

    ''' <summary>
    ''' Closes an open port after a one-second pause, then opens COM CurrComPort at BR with 8 data
    ''' bits, no parity, one stop bit, no handshake and DTR on. A failed open shows the exception
    ''' message and returns False. The config dialog's port text is updated in both cases.
    ''' </summary>
    Function SetSerialPort(ByVal BR As Integer) As Boolean
        Dim ReturnBool As Boolean = True 'check if time out or hardware error caused exception
        If frmMain.SerialPort1.IsOpen Then
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
            System.Threading.Thread.Sleep(1000)
            frmMain.SerialPort1.Close()
        End If

        ReturnBool = False
        'The UART interface is currently set up and the com port can support it or is simply testing if a radio is
        'present on the serial port.  The only time an error should occure in this code it due to the UART interface
        'being attacked to a com port that fails to respond on the comport assigned to CurrComPort
        frmMain.SerialPort1.PortName = "COM" & CStr(CurrComPort)
        frmMain.SerialPort1.BaudRate = BR
        frmMain.SerialPort1.DtrEnable = True
        frmMain.SerialPort1.Parity = IO.Ports.Parity.None
        frmMain.SerialPort1.DataBits = 8
        frmMain.SerialPort1.StopBits = IO.Ports.StopBits.One
        frmMain.SerialPort1.Handshake = IO.Ports.Handshake.None
        Try
            frmMain.SerialPort1.Open()
            ReturnBool = True
        Catch ex As System.Exception
            frmMain.SerialPort1.Close()
            System.Windows.Forms.MessageBox.Show(ex.Message)
            ReturnBool = False
        Finally

        End Try


        diaProgCfg.cbComPorts.Text = "COM " & CStr(CurrComPort)

        Return ReturnBool
    End Function

    ''' <summary>
    ''' Tries the five baud rates from fastest to slowest. A rate is accepted only when CTS drops
    ''' after "$" and Read_FWVer then succeeds. On success ComSpeed is set and the port is left
    ''' open; after the fifth failure the result is False and the port is closed.
    ''' </summary>
    Function TestSerialPort() As Boolean
        'Test current setting of the com port to see if it is valid.
        Dim i As Integer
        Dim BaudRates() As Integer = New Integer() {38400, 19200, 9600, 4800, 2400}
        Dim SpeedIdx As Short = 0
        Dim ReturnBool As Boolean = False
        If frmMain.SerialPort1.IsOpen Then frmMain.SerialPort1.Close()
        frmMain.SerialPort1.PortName = "COM" & CStr(CurrComPort)

        frmMain.SerialPort1.DtrEnable = True
        frmMain.SerialPort1.Parity = IO.Ports.Parity.None
        frmMain.SerialPort1.DataBits = 8
        frmMain.SerialPort1.StopBits = IO.Ports.StopBits.One
        frmMain.SerialPort1.Handshake = IO.Ports.Handshake.None

        frmMain.SerialPort1.BaudRate = BaudRates(SpeedIdx)
        Do
            diaProgCfg.cmdTest.Text = "Testing at " & BaudRates(SpeedIdx).ToString
            diaProgCfg.Refresh()
            frmMain.SerialPort1.Open()
            For i = 1 To 10 'try turning into the Diag Mode a couple times
                ' Each attempt waits 1500 ms plus SendChar's 50 ms, so a rate whose CTS never
                ' drops costs about 15.5 seconds.
                SendChar("$", 1500)
                If frmMain.SerialPort1.CtsHolding = False Then Exit For
            Next i
            If frmMain.SerialPort1.CtsHolding = False Then
                If Not Read_FWVer() Then
                    frmMain.SerialPort1.Close()
                    SpeedIdx = SpeedIdx + 1
                    ' SpeedIdx > 4 ends the search before BaudRates(SpeedIdx) runs past the five speeds.
                    If SpeedIdx > 4 Then Exit Do
                    frmMain.SerialPort1.BaudRate = BaudRates(SpeedIdx)
                    Continue Do
                Else
                    ComSpeed = BaudRates(SpeedIdx)
                    ReturnBool = True
                    Exit Do
                End If
            End If
            ' Reached when CTS stayed high after all ten attempts; the next rate is tried.
            frmMain.SerialPort1.Close()
            SpeedIdx = SpeedIdx + 1
            If SpeedIdx > 4 Then Exit Do
            frmMain.SerialPort1.BaudRate = BaudRates(SpeedIdx)
        Loop While SpeedIdx <= 5
        Return ReturnBool
    End Function

End Module
