' Fills the modem and radio option controls from RadioData and other shared state, and handles
' keystrokes in frequency boxes. LoadModemOpt copies ModemPrefs into radio buttons, a combo box,
' rich text boxes and summary labels, and uses AckAftTX to enable the retry and timeout fields.
' EnterFreq filters keys as they are typed. On Enter it turns the box text into a frequency, snaps
' it to a channel step and passes it to FreqSetting; for transmit it also reconciles the channel's
' balance and deviation data with the radio before reloading tables. OldValue holds the last
' accepted text, so failed or cancelled entries can be restored.
Imports System.IO.Ports
Imports System.Timers

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pushes ModemPrefs to the modem options page. It only reads ModemPrefs and AckAftTX and sends
    ''' nothing to the radio.
    ''' </summary>
    Sub LoadModemOpt()

        ' Both group boxes start hidden, and only the MODE_RALREDOR_2_00 case shows them again. A
        ' protocol not listed here leaves every radio button as it was.
        gbRalredorProt.Visible = False
        gbProtocol2.Visible = False
        Select Case RadioData.ModemPrefs.Protocol
            Case ModeProtocols.MODE_LOWLATPRO : rbLowLatPro.Checked = True
            Case ModeProtocols.MODE_VSP : rbStrProt.Checked = True
            Case ModeProtocols.MODE_BER : rbBER.Checked = True
            Case ModeProtocols.MODE_RALREDOR_2_00 : rbRalredorProt.Checked = True : gbRalredorProt.Visible = True : gbProtocol2.Visible = True
            Case ModeProtocols.MODE_TX_PACKET_GEN : rbTestPinModePacket.Checked = True
            Case ModeProtocols.MODE_SQUARE_GEN : rbSQUARE_GEN.Checked = True
            Case ModeProtocols.MODE_TX_CARRIER : rbTXCarrierMode.Checked = True
        End Select

        lbl_n_Sym_FSW.Text = RadioData.ModemPrefs.NumSymbolsInFSW
        lbl_n_Sym_FSW2.Text = RadioData.ModemPrefs.NumSymbolsInFSW

        ' The first two combo items are kept. A third item, left by an earlier call, is removed,
        ' so the current FSW is added once instead of piling up on each reload.
        If cbFSW.Items.Count > 2 Then cbFSW.Items.RemoveAt(2)
        Call cbFSW.Items.Add(RadioData.ModemPrefs.FSW)

        cbFSW.Text = RadioData.ModemPrefs.FSW
        lblFSW3.Text = RadioData.ModemPrefs.FSW
        lblFSW.Text = RadioData.ModemPrefs.FSW
        ' Each ID and mask goes into a centred rich text box. The summary label is then built from
        ' the box texts joined by dots, e.g. 1.2.3.4.
        rtbRP_SYSTEM_ID.Text = RadioData.ModemPrefs.RP_SYSTEM_ID
        rtbRP_SYSTEM_ID.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        rtbRP_GROUP_ID.Text = RadioData.ModemPrefs.RP_GROUP_ID
        rtbRP_GROUP_ID.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        rtbRP_UNIT_ID.Text = RadioData.ModemPrefs.RP_UNIT_ID
        rtbRP_UNIT_ID.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        rtbRP_SUBUNIT_ID.Text = RadioData.ModemPrefs.RP_SUBUNIT_ID
        rtbRP_SUBUNIT_ID.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        lblSStationID.Text = rtbRP_SYSTEM_ID.Text & "." & rtbRP_GROUP_ID.Text & "." & rtbRP_UNIT_ID.Text & "." & rtbRP_SUBUNIT_ID.Text

        rtbRP_DD_SYSTEM_ID.Text = RadioData.ModemPrefs.RP_DD_SYSTEM_ID
        rtbRP_DD_SYSTEM_ID.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        rtbRP_DD_GROUP_ID.Text = RadioData.ModemPrefs.RP_DD_GROUP_ID
        rtbRP_DD_GROUP_ID.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        rtbRP_DD_UNIT_ID.Text = RadioData.ModemPrefs.RP_DD_UNIT_ID
        rtbRP_DD_UNIT_ID.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        rtbRP_DD_SUBUNIT_ID.Text = RadioData.ModemPrefs.RP_DD_SUBUNIT_ID
        rtbRP_DD_SUBUNIT_ID.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        lblDDStationID.Text = rtbRP_DD_SYSTEM_ID.Text & "." & rtbRP_DD_GROUP_ID.Text & "." & rtbRP_DD_UNIT_ID.Text & "." & rtbRP_DD_SUBUNIT_ID.Text

        rtbRP_SYSTEM_MASK.Text = RadioData.ModemPrefs.RP_SYSTEM_MASK
        rtbRP_SYSTEM_MASK.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        rtbRP_GROUP_MASK.Text = RadioData.ModemPrefs.RP_GROUP_MASK
        rtbRP_GROUP_MASK.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        rtbRP_UNIT_MASK.Text = RadioData.ModemPrefs.RP_UNIT_MASK
        rtbRP_UNIT_MASK.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        rtbRP_SUBUNIT_MASK.Text = RadioData.ModemPrefs.RP_SUBUNIT_MASK
        rtbRP_SUBUNIT_MASK.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center

        lblMask.Text = rtbRP_SYSTEM_MASK.Text & "." & rtbRP_GROUP_MASK.Text & "." & rtbRP_UNIT_MASK.Text & "." & rtbRP_SUBUNIT_MASK.Text

        ' Each limit is mirrored into a label read from the box just filled, so box and label
        ' match after loading.
        rtbRP_MsgRtyLim.Text = RadioData.ModemPrefs.RP_MsgRtyLim
        rtbRP_MsgRtyLim.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        lblRP_MsgRtyLim.Text = rtbRP_MsgRtyLim.Text
        rtbRP_TimeOutTime.Text = RadioData.ModemPrefs.RP_TimeOutTime
        rtbRP_TimeOutTime.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        lblRP_TimeOutTime.Text = rtbRP_TimeOutTime.Text
        rtbRP_DeadCarBefrSymSync.Text = RadioData.ModemPrefs.RP_DeadCarBefrSymSync
        rtbRP_DeadCarBefrSymSync.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        lblRP_DeadCarBefrSymSync.Text = rtbRP_DeadCarBefrSymSync.Text
        rtbRP_PartPacketTimeOut.Text = RadioData.ModemPrefs.RP_PartPacketTimeOut
        rtbRP_PartPacketTimeOut.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
        lblRP_PartPacketTimeOut.Text = rtbRP_PartPacketTimeOut.Text

        ' The retry limit and timeout only matter when an acknowledgement is required. Their boxes
        ' and labels are therefore enabled or disabled together with the check box.
        If AckAftTX = True Then
            chkAckReqd.Checked = True
            rtbRP_MsgRtyLim.Enabled = True
            lblRetLim.Enabled = True
            rtbRP_TimeOutTime.Enabled = True
            lblTimeOutTime.Enabled = True
            lblAckReqd.Text = "Yes"
        Else
            chkAckReqd.Checked = False
            rtbRP_MsgRtyLim.Enabled = False
            lblRetLim.Enabled = False
            rtbRP_TimeOutTime.Enabled = False
            lblTimeOutTime.Enabled = False
            lblAckReqd.Text = "No"
        End If


    End Sub

    Sub LoadRadioOpt()

        lblModel.Text = ModelDescription
        ' The serial label always shows a fixed string of zeros; only the model text comes from
        ' shared state.
        lblSN.Text = "SN: " + "000000000"

    End Sub

    ''' <summary>
    ''' Handles one keypress for a frequency box and returns True when the key was dealt with, or
    ''' False after a write error. sender is typed Object, so Text, MaxLength, SelectionStart and
    ''' SelectionAlignment are resolved at run time and must exist on the box passed in. TxOrRx is
    ''' compared with TX to decide whether alignment data must be reconciled.
    ''' </summary>
    Function EnterFreq(ByVal e As System.Windows.Forms.KeyPressEventArgs, ByVal TxOrRx As Integer, ByRef sender As Object)

        Const bs As Char = Chr(8)
        Const cr As Char = Chr(13)
        Const pd As Char = Chr(46)
        Dim j As Integer
        Dim CharCode As String
        Static dPos As Integer
        Dim FreqStr As String
        Dim OutOfBandAnswer As String
        Dim KeepCustAnswer As String
        Dim ValFreq As Double
        Dim FREQREM1 As Long
        Dim FREQREM2 As Long
        Dim FREQRES1 As Long
        Dim FREQRES2 As Long

        ' Stays False only on the error path; every normal exit sets it to True.
        EnterFreq = False
        Select Case e.KeyChar
            Case bs  ' The user clicks backspace (cannot enter, allow delete key action)
            Case cr  ' The user clicks carriage return
                ' The Enter key is blanked so it is not typed into the box, and the length limit
                ' is restored to MyLength.
                e.KeyChar = ""
                sender.MaxLength = MyLength
                FreqStr = ""
                ' Builds a digit-only string. Each '-' counts as a zero, so the empty display
                ' '---.------' yields 0, and the decimal point is dropped.
                For j = 1 To Len(sender.Text)
                    CharCode = Mid(sender.Text, j, 1)
                    If CharCode = "-" Then
                        FreqStr = FreqStr & "0"
                    ElseIf IsNumeric(CharCode) = True Then
                        FreqStr = FreqStr & CharCode
                    End If
                Next
                If FreqStr = "" Then
                    FreqStr = "0"
                Else
                    ' Padding on the right to nine digits makes the first three digits MHz:
                    ' '146.52' gives '14652', then '146520000', then 146.52 after the division.
                    ' FreqStr is a String, so the Double result is stored back as text.
                    While Len(FreqStr) < 9
                        FreqStr = FreqStr + "0"
                    End While
                End If
                FreqStr = CDbl(FreqStr) / 1000000.0
                ' 1 matches MsgBoxResult.OK, so an in-band entry behaves as if the warning had
                ' been accepted.
                OutOfBandAnswer = 1
                ' The limits are held in Hz and FreqStr is in MHz, hence the division. Zero skips the
                ' warning and takes the empty-channel path below.
                If ((Val(FreqStr) < RadioData.ReadOnlys.FREQLOWLIM / 1000000 Or Val(FreqStr) > RadioData.ReadOnlys.FREQHILIM / 1000000) And Not (Val(FreqStr) = 0)) Then
                    Warnformtxt = "Warning! The frequency is out of band. Using out of band frequencies may reduce" & CStr(Chr(13)) _
                    & "the radio's performance or render it inoperative on that channel. Select ""OK"" to " & CStr(Chr(13)) & "use the entered frequency, or ""Cancel""."
                    OutOfBandAnswer = MsgBox(Warnformtxt, MsgBoxStyle.OkCancel, "Warning!")
                End If
                ' Cancel returns 2, which fails this test. A cancelled nonzero entry then reaches
                ' the final Else, and the old text is put back.
                If CDbl(OutOfBandAnswer) = 1 And Val(FreqStr) > 0 Then
                    If VHFmodel = True Then
                        ' Adding 75 Hz means a frequency up to 75 Hz below a grid point leaves a
                        ' small remainder. For VHF the remainders against 3125 and 2500 Hz pick
                        ' the step. For example, 146.52 MHz gives 146520075, with remainder 1325
                        ' against 3125 and 75 against 2500, so the 2.5 kHz step wins and the text
                        ' becomes 146.520000.
                        ValFreq = (Val(FreqStr) * 1000000) + 75
                        FREQRES1 = CLng(ValFreq) \ CLng(3125.0)
                        FREQRES2 = CLng(ValFreq) \ CLng(2500.0)
                        FREQREM1 = CLng(ValFreq - (FREQRES1 * 3125))
                        FREQREM2 = CLng(ValFreq - (FREQRES2 * 2500))
                        ' A tie picks the first step.
                        If FREQREM1 <= FREQREM2 Then
                            sender.Text = Format(Math.Round(0.003125 * Math.Round(CDbl(FreqStr) / 0.003125, 0), 6), "###.000000")
                        Else
                            sender.Text = Format(Math.Round(0.0025 * Math.Round(CDbl(FreqStr) / 0.0025, 0), 5), "###.000000")
                        End If
                    Else
                        ' The other models compare remainders against 625 and 500 Hz and round to
                        ' 0.00625 or 0.005 MHz. For 450.0125 MHz both remainders are 75, so the
                        ' tie picks the 0.00625 step and the value stays 450.012500.
                        ValFreq = (Val(FreqStr) * 1000000) + 75
                        FREQRES1 = CLng(ValFreq) \ CLng(625.0)
                        FREQRES2 = CLng(ValFreq) \ CLng(500.0)
                        FREQREM1 = CLng(ValFreq - (FREQRES1 * 625))
                        FREQREM2 = CLng(ValFreq - (FREQRES2 * 500))
                        If FREQREM1 <= FREQREM2 Then
                            sender.Text = Format(Math.Round(0.00625 * Math.Round(CDbl(FreqStr) / 0.00625, 0), 5), "###.000000")    'Step values 0.00625
                        Else
                            sender.Text = Format(Math.Round(0.005 * Math.Round(CDbl(FreqStr) / 0.005, 0), 5), "###.000000")          'Step values 0.005
                        End If
                    End If
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    Refresh()
                    ' FreqSetting receives the snapped text. If it fails, the box returns to the
                    ' last accepted value and the error path runs, leaving OldValue unchanged.
                    If Not FreqSetting(TxOrRx, sender.Text) Then
                        sender.Text = OldValue
                        GoTo FreqSettingError
                    Else
                        OldValue = sender.Text
                        If TxOrRx = TX Then
                            ' ChanIndex is 1-based while the alignment arrays are 0-based. Bit
                            ' &H80 of each Cust flag marks customised data. A warning appears only
                            ' when at least one flag is set, and its text names balance, deviation
                            ' or both.
                            If (currAlignmentData.CustMODBAL(ChanIndex - 1) And &H80) = &H80 Or (currAlignmentData.CustDEV(ChanIndex - 1) And &H80) = &H80 Then
                                Warnformtxt = "Warning! This channel has customized Balance and Deviation data! " & CStr(Chr(13)) & "Do you wish to keep this data?"
                                If (currAlignmentData.CustMODBAL(ChanIndex - 1) And &H80) = &H80 And Not (currAlignmentData.CustDEV(ChanIndex - 1) And &H80) = &H80 Then
                                    Warnformtxt = "Warning! This channel has customized Balance data! " & CStr(Chr(13)) & "Do you wish to keep this data?"
                                ElseIf Not (currAlignmentData.CustMODBAL(ChanIndex - 1) And &H80) = &H80 And (currAlignmentData.CustDEV(ChanIndex - 1) And &H80) = &H80 Then
                                    Warnformtxt = "Warning! This channel has customized Deviation data! " & CStr(Chr(13)) & "Do you wish to keep this data?"
                                End If
                                KeepCustAnswer = MsgBox(Warnformtxt, MsgBoxStyle.YesNo, "Warning!")
                                Refresh()
                                ' 6 is MsgBoxResult.Yes. Keeping the data writes the stored custom
                                ' values back to the channel's address, formatted as four hex
                                ' digits. The address is the channel index times
                                ' SZ_CHANNEL_STRUCT, plus EEChanStart, plus the field offset.
                                ' Fields that are not custom are read back from the radio instead.
                                If CDbl(KeepCustAnswer) = 6 Then
                                    If (currAlignmentData.CustDEV(ChanIndex - 1) And &H80) = &H80 Then
                                        If Not SendCmd20(formattedHexInt(((ChanIndex - 1) * SZ_CHANNEL_STRUCT) + EEChanStart + EE_DeviationOffset, 4), formattedString(CStr(currAlignmentData.DEVIATION(ChanIndex - 1, 1)), 4), ChanIndex - 1) Then GoTo FreqSettingError
                                    Else
                                        If Not SendCmd(cmd_Rd_RAM & formattedHexInt(((ChanIndex - 1) * SZ_CHANNEL_STRUCT) + EEChanStart + EE_DeviationOffset, 4) & cr, 7, 1, 1) Then GoTo FreqSettingError
                                        ' The read reply in Echo carries the flag byte in
                                        ' characters 3-4 and the value in characters 5-6, both as
                                        ' hex.
                                        currAlignmentData.DEVIATION(ChanIndex - 1, 1) = hex2num(Mid(Echo, 5, 2))
                                        currAlignmentData.CustDEV(ChanIndex - 1) = hex2num(Mid(Echo, 3, 2))
                                    End If
                                    ' As for deviation, only bit &H80 marks custom balance. After
                                    ' the write the flag is set to exactly &H80.
                                    If (currAlignmentData.CustMODBAL(ChanIndex - 1) And &H80) = &H80 Then
                                        If Not SendCmd19(formattedHexInt(((ChanIndex - 1) * SZ_CHANNEL_STRUCT) + EEChanStart + EE_ModBalOffset, 4), formattedString(CStr(currAlignmentData.MODBAL(ChanIndex - 1, 1)), 4), ChanIndex - 1) Then GoTo FreqSettingError
                                        currAlignmentData.CustMODBAL(ChanIndex - 1) = &H80
                                    Else
                                        If Not SendCmd(cmd_Rd_RAM & formattedHexInt(((ChanIndex - 1) * SZ_CHANNEL_STRUCT) + EEChanStart + EE_ModBalOffset, 4) & cr, 7, 1, 1) Then GoTo FreqSettingError
                                        currAlignmentData.MODBAL(ChanIndex - 1, 1) = hex2num(Mid(Echo, 5, 2))
                                        currAlignmentData.CustMODBAL(ChanIndex - 1) = hex2num(Mid(Echo, 3, 2))
                                    End If
                                Else
                                    ' Declining, or having no custom data, discards the local
                                    ' values and reloads both balance and deviation, value and
                                    ' flag, from the radio.
                                    If Not SendCmd(cmd_Rd_RAM & formattedHexInt(((ChanIndex - 1) * SZ_CHANNEL_STRUCT) + EEChanStart + EE_ModBalOffset, 4) & cr, 7, 1, 1) Then GoTo FreqSettingError
                                    currAlignmentData.MODBAL(ChanIndex - 1, 1) = hex2num(Mid(Echo, 5, 2))
                                    currAlignmentData.CustMODBAL(ChanIndex - 1) = hex2num(Mid(Echo, 3, 2))
                                    If Not SendCmd(cmd_Rd_RAM & formattedHexInt(((ChanIndex - 1) * SZ_CHANNEL_STRUCT) + EEChanStart + EE_DeviationOffset, 4) & cr, 7, 1, 1) Then GoTo FreqSettingError
                                    currAlignmentData.DEVIATION(ChanIndex - 1, 1) = hex2num(Mid(Echo, 5, 2))
                                    currAlignmentData.CustDEV(ChanIndex - 1) = hex2num(Mid(Echo, 3, 2))
                                End If
                            Else
                                If Not SendCmd(cmd_Rd_RAM & formattedHexInt(((ChanIndex - 1) * SZ_CHANNEL_STRUCT) + EEChanStart + EE_ModBalOffset, 4) & cr, 7, 1, 1) Then GoTo FreqSettingError
                                currAlignmentData.MODBAL(ChanIndex - 1, 1) = hex2num(Mid(Echo, 5, 2))
                                currAlignmentData.CustMODBAL(ChanIndex - 1) = hex2num(Mid(Echo, 3, 2))
                                If Not SendCmd(cmd_Rd_RAM & formattedHexInt(((ChanIndex - 1) * SZ_CHANNEL_STRUCT) + EEChanStart + EE_DeviationOffset, 4) & cr, 7, 1, 1) Then GoTo FreqSettingError
                                currAlignmentData.DEVIATION(ChanIndex - 1, 1) = hex2num(Mid(Echo, 5, 2))
                                currAlignmentData.CustDEV(ChanIndex - 1) = hex2num(Mid(Echo, 3, 2))
                            End If
                            ' These tables are reloaded here only for transmit changes, after the
                            ' alignment data is current.
                            LoadDevTable()
                            LoadBalTable()
                            LoadHiPowerTable()
                            LoadLowPowerTable()
                        End If
                        UpdateRNET()
                        UpdateChanCmbo()
                        ' Exit Select skips the remaining branches and falls through to the True
                        ' return.
                        Exit Select
                    End If
                ElseIf Val(FreqStr) = 0 Then
                    ' Zero clears the channel: all zeros are sent, and on success the box shows
                    ' dashes, which the Enter parsing above reads back as zero.
                    sender.Text = "000.000000"
                    If Not FreqSetting(TxOrRx, sender.Text) Then
                        sender.Text = OldValue
                        GoTo FreqSettingError
                    Else
                        sender.Text = "---.------"
                    End If
                    ' Reached only after a successful write, so OldValue becomes the dashed text.
                    OldValue = sender.Text
                    LoadBalTable()
                    LoadDevTable()
                    LoadHiPowerTable()
                    LoadLowPowerTable()
                    UpdateRNET()
                    UpdateChanCmbo()
                Else
                    sender.Text = OldValue
                End If
            Case pd  ' The user clicks the decimal
                ' A second decimal point is refused. InStr returns the match position, and any
                ' nonzero position counts as True.
                If InStr(1, sender.Text, pd, CompareMethod.Text) Then e.KeyChar = ""

            Case Else
                If InStr("0123456789.", e.KeyChar) > 0 Then
                    ' dPos is the length before this key is added. With three characters and no
                    ' point yet, a point is appended and the caret moved after it, so '146'
                    ' followed by '5' ends as '146.5'.
                    dPos = sender.TextLength
                    If dPos = 3 And InStr(1, sender.Text, ".", CompareMethod.Text) = 0 Then
                        sender.Text = Mid(sender.Text, 1, 3) & "."
                        dPos = 4  ' to put the cursor after the decimal
                        sender.SelectionStart = dPos
                    End If
                Else
                    ' Any other character is blanked and not inserted.
                    e.KeyChar = ""
                End If
        End Select

        EnterFreq = True
        Me.Cursor = Cursors.Default
        Exit Function

' Every failed write jumps here. The result stays False, and the cursor is reset as on the normal
' exit.
FreqSettingError:

        MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Me.Cursor = Cursors.Default
        Exit Function

    End Function

End Class
