' Handles the modem protocol, power and data RX gain/offset controls on the main form. Each
' committed change is written to the radio through SendCmd and copied into RadioData.ModemPrefs or
' currAlignmentData, and a category bit is ORed into ChangesMade. The text boxes share one editing
' cycle. Enter saves OldValue. rtb_KeyDown records MaxLength in MyLength and freezes it on Return.
' KeyPress commits on Enter and restores MaxLength. Leave reverts anything not committed. Scroll
' bars paired with boxes run the same update path, and the Reading flag keeps handlers quiet while
' controls are set from code.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "Controls"
#End Region

#Region "Events"
#Region "General/Modem Protocol"

    ''' <summary>
    ''' Asks before switching the PC-to-modem rate to 2400. If the user declines, the radio buttons
    ''' go back to match the stored ModemBaudRate.
    ''' </summary>
    Private Sub rbUart2400_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbUart2400.CheckedChanged
        If Not Reading AndAlso rbUart2400.Checked Then
            Dim result As Integer = MsgBox("This will change the baud rate that the PC communicates with " _
                                           & Chr(13) & "the modem. " _
                                           & "It will also update any programming changed since " & Chr(13) & "the last time the modem was read. " _
                                           & "Do you wish to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Modem Protocol")
            ' 7 is the value MsgBox returns for No. Reading is raised while the stored rate's
            ' button is rechecked, so the handlers that fire from that do nothing. Codes run from
            ' 0 = 38400 down to 4 = 2400.
            If result = 7 Then
                Reading = True
                Select Case RadioData.ModemPrefs.ModemBaudRate
                    Case 0
                        rbUart38400.Checked = True
                    Case 1
                        rbUart19200.Checked = True
                    Case 2
                        rbUart9600.Checked = True
                    Case 3
                        rbUart4800.Checked = True
                    Case 4
                        rbUart2400.Checked = True
                End Select
                Reading = False
                Exit Sub
            End If
            ' On Yes, code 4 is stored first, then SaveBaudRate is called with the clicked button.
            RadioData.ModemPrefs.ModemBaudRate = 4
            SaveBaudRate(sender)
        End If
    End Sub

    ''' <summary>
    ''' Each flow-control button writes its code (0 none, 1 hardware, 2 XON/XOFF) as two digits to
    ''' RAM word Ram_Flow_Control. It then sets ChangesMade bit 2048 and stores the same code in
    ''' ModemPrefs.FlowControl. Only the newly checked button acts, because CheckedChanged also
    ''' fires on the button being cleared.
    ''' </summary>
    Private Sub rbFloCntlNone_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbFloCntlNone.CheckedChanged
        If Not Reading AndAlso rbFloCntlNone.Checked Then
            Me.Cursor = Cursors.WaitCursor
            SendCmd(cmd_Wrt_RAM_w & TuningComm.formattedHexInt(Ram_Flow_Control, 4) & TuningComm.formattedHex(0, 2) & Chr(13), 1, 2, 1)
            ChangesMade = ChangesMade Or 2048
            Me.Cursor = Cursors.Default
            lblFloCntl.Text = rbFloCntlNone.Text
            RadioData.ModemPrefs.FlowControl = 0
        End If
    End Sub

    Private Sub rbFloCntlHw_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbFloCntlHw.CheckedChanged
        If Not Reading AndAlso rbFloCntlHw.Checked Then
            Me.Cursor = Cursors.WaitCursor
            SendCmd(cmd_Wrt_RAM_w & TuningComm.formattedHexInt(Ram_Flow_Control, 4) & TuningComm.formattedHex(1, 2) & Chr(13), 1, 2, 1)
            ChangesMade = ChangesMade Or 2048
            Me.Cursor = Cursors.Default
            lblFloCntl.Text = rbFloCntlHw.Text
            RadioData.ModemPrefs.FlowControl = 1
        End If
    End Sub

    Private Sub rbFloCntlXonXoff_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbFloCntlXonXoff.CheckedChanged
        If Not Reading AndAlso rbFloCntlXonXoff.Checked Then
            Me.Cursor = Cursors.WaitCursor
            SendCmd(cmd_Wrt_RAM_w & TuningComm.formattedHexInt(Ram_Flow_Control, 4) & TuningComm.formattedHex(2, 2) & Chr(13), 1, 2, 1)
            ChangesMade = ChangesMade Or 2048
            Me.Cursor = Cursors.Default
            lblFloCntl.Text = rbFloCntlXonXoff.Text

            RadioData.ModemPrefs.FlowControl = 2
        End If
    End Sub

    ''' <summary>
    ''' Turning the timer off clears and disables the timeout box, writes 00 to RAM address 23 and
    ''' sets ChangesMade bit 4. Refresh repaints the form before the command blocks behind the wait
    ''' cursor.
    ''' </summary>
    Private Sub rbTXTimerOff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTXTimerOff.CheckedChanged
        If Not Reading AndAlso rbTXTimerOff.Checked Then
            rtbTXTimeOut.Text = ""
            TX_TimeOut = 0
            rtbTXTimeOut.SelectionAlignment = HorizontalAlignment.Center
            rtbTXTimeOut.Enabled = False
            lblTXTimer.Text = rbTXTimerOff.Text
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            SendCmd(cmd_Wrt_RAM_w & TuningComm.formattedHex(23, 4) & "00" & Chr(13), 1, 2, 1)
            Me.Cursor = Cursors.Default
            ChangesMade = ChangesMade Or 4
        End If
    End Sub

    Private Sub rbTXTimerOn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTXTimerOn.CheckedChanged
        If Not Reading AndAlso rbTXTimerOn.Checked Then
            ' A stored timeout of 0 means off, so switching on falls back to 255, the largest
            ' value CByte below accepts. Otherwise the last timeout is shown again.
            If TX_TimeOut = 0 Then
                rtbTXTimeOut.Text = "255"
                TX_TimeOut = 255
            Else
                rtbTXTimeOut.Text = CStr(TX_TimeOut)
            End If
            rtbTXTimeOut.SelectionAlignment = HorizontalAlignment.Center
            rtbTXTimeOut.Enabled = True
            lblTXTimer.Text = rtbTXTimeOut.Text & " s"
            Me.Cursor = Cursors.WaitCursor
            ' The timeout goes to address 23 as a single byte of two digits, the same write the
            ' Enter path makes.
            SendCmd(cmd_Wrt_RAM_w & TuningComm.formattedHex(23, 4) & TuningComm.formattedHex(CByte(rtbTXTimeOut.Text), 2) & Chr(13), 1, 2, 1)
            Me.Cursor = Cursors.Default
            ChangesMade = ChangesMade Or 4
        End If
    End Sub

    ''' <summary>
    ''' OldValue keeps the text on entry so that Escape, a rejected Enter or Leave can restore it.
    ''' </summary>
    Private Sub rtbTXTimeOut_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rtbTXTimeOut.Enter
        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' Spaces are dropped, Escape restores OldValue and Backspace passes through. Enter commits the
    ''' value, and any other character that is not a digit or '.' is discarded.
    ''' </summary>
    Private Sub rtbTXTimeOut_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXTimeOut.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Space) Then
            e.KeyChar = Microsoft.VisualBasic.ChrW(0)
        ElseIf e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            e.KeyChar = Microsoft.VisualBasic.ChrW(0)
            rtbTXTimeOut.Text = OldValue
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = Microsoft.VisualBasic.ChrW(0)
            ' Undoes the MaxLength freeze that rtb_KeyDown applied when Return went down.
            sender.MaxLength = MyLength
            ' Val of an empty string is also 0, so a blank or zero entry switches the timer off.
            ' Checking rbTXTimerOff runs its handler, which sends 00 and disables the box.
            If Val(rtbTXTimeOut.Text) = 0 Or rtbTXTimeOut.Text = "" Then
                rbTXTimerOff.Checked = True
                rtbTXTimeOut.Text = ""
            ElseIf Not CompareMinMaxRTB(rtbTXTimeOut) Then
                rtbTXTimeOut.Text = OldValue
                rtbTXTimeOut.Focus()
                rtbTXTimeOut.Select(0, rtbTXTimeOut.Text.Length)
                rtbTXTimeOut.SelectionAlignment = HorizontalAlignment.Center
            Else
                ' OldValue takes the committed value so the Leave check treats it as current.
                TX_TimeOut = CUShort(rtbTXTimeOut.Text)
                OldValue = CStr(TX_TimeOut)
                Me.Cursor = Cursors.WaitCursor
                SendCmd(cmd_Wrt_RAM_w & TuningComm.formattedHex(23, 4) & TuningComm.formattedHex(CByte(rtbTXTimeOut.Text), 2) & Chr(13), 1, 2, 1)
                Me.Cursor = Cursors.Default
                ChangesMade = ChangesMade Or 4
            End If
        ElseIf InStr("0123456789.", e.KeyChar) <= 0 Then
            e.KeyChar = Microsoft.VisualBasic.ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Leaving with a value outside the limits restores OldValue and pulls focus back into the box.
    ''' </summary>
    Private Sub rtbTXTimeOut_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles rtbTXTimeOut.Leave
        If Not CompareMinMaxRTB(rtbTXTimeOut) Then
            rtbTXTimeOut.Text = OldValue
            rtbTXTimeOut.Focus()
            rtbTXTimeOut.Select(0, rtbTXTimeOut.Text.Length)
        End If
    End Sub

#End Region

#Region "General"
    ''' <summary>
    ''' One KeyDown handler serves every numeric text box listed, including the TX timeout, power,
    ''' gain and ID boxes.
    ''' </summary>
    Private Sub rtb_KeyDown(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles rtbTXFreq.KeyDown, _
        rtbRXFreq.KeyDown, _
        rtbTXTimeOut.KeyDown, _
        rtbCOMNLOPWR.KeyDown, _
        rtbCOMNHIPWR.KeyDown, _
        rtbData_RX_Gain.KeyDown, _
        rtbData_RX_Offset.KeyDown, _
        rtbPWRHCh1.KeyDown, _
        rtbPWRLCh1.KeyDown, _
        rtbPWRHCh2.KeyDown, _
        rtbPWRLCh2.KeyDown, _
        rtbSerNumb.KeyDown, _
        rtbConnector.KeyDown, _
        rtbBandwidth.KeyDown, _
        rtbPower.KeyDown, _
        rtbRegulator.KeyDown, _
        rtbClipFilt.KeyDown, _
        rtbSubBand.KeyDown, _
        rtbAudPAGN.KeyDown, _
        txtFREQLOWLIM.KeyDown, _
        rtbCD_CAL_HI.KeyDown, _
        rtbCD_CAL_LOW.KeyDown, _
        rtbHiSq.KeyDown, _
        rtbTXGN.KeyDown, _
        rtbLoSqSet.KeyDown, _
        rtbRXGN.KeyDown, _
        rtbDevCh1.KeyDown, _
        rtbDevCh2.KeyDown, _
        rtbMODBALCh1.KeyDown, _
        rtbMODBALCh2.KeyDown, _
        rtbRP_SYSTEM_ID.KeyDown, _
        rtbRP_GROUP_ID.KeyDown, _
        rtbRP_UNIT_ID.KeyDown, _
        rtbRP_SUBUNIT_ID.KeyDown, _
        rtbRP_DD_SYSTEM_ID.KeyDown, _
        rtbRP_DD_GROUP_ID.KeyDown, _
        rtbRP_DD_UNIT_ID.KeyDown, _
        rtbRP_DD_SUBUNIT_ID.KeyDown, _
        rtbRP_SYSTEM_MASK.KeyDown, _
        rtbRP_GROUP_MASK.KeyDown, _
        rtbRP_UNIT_MASK.KeyDown, _
        rtbRP_SUBUNIT_MASK.KeyDown, _
        rtbRP_MsgRtyLim.KeyDown, _
        rtbRP_TimeOutTime.KeyDown, _
        rtbRP_DeadCarBefrSymSync.KeyDown, _
        rtbRP_PartPacketTimeOut.KeyDown, _
        rtbABALH.KeyDown, _
        rtbADEVH.KeyDown, _
        rtbABALL.KeyDown, _
        rtbADEVL.KeyDown, _
        rtbTXFreq_1.KeyDown, _
        rtbTXFreq_2.KeyDown, _
        rtbRXFreq_1.KeyDown, _
        rtbRXFreq_2.KeyDown

        ' MaxLength is saved on every key so the KeyPress handlers can restore it. On Return it is
        ' clamped to the current length, leaving the RichTextBox no room to add a line break. The
        ' matching KeyPress handler resets it from MyLength.
        MyLength = CInt(sender.MaxLength)
        If e.KeyCode = Keys.Return Then
            sender.MaxLength = sender.TextLength
        End If
    End Sub
#End Region

#Region "Power"

    Private Sub rtbCOMNLOPWR_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rtbCOMNLOPWR.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbCOMNLOPWR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbCOMNLOPWR.KeyPress
        ' And, unlike AndAlso, evaluates EnterKeypress on every keystroke. The block runs only
        ' when it returns True and the key is a carriage return.
        If EnterKeypress(rtbCOMNLOPWR, e) And e.KeyChar = vbCr Then
            e.KeyChar = Microsoft.VisualBasic.ChrW(0)
            sender.MaxLength = MyLength
            ' The scroll bar works in hundredths, so 12.34 sets it to 1234.
            hsCOMNLOPWR.Value = CInt(CDbl(rtbCOMNLOPWR.Text) * 100.0#)
            Me.Cursor = Cursors.WaitCursor
            OldValue = rtbCOMNLOPWR.Text
            UpdateCOMNLOPWR()
            ChangesMade = ChangesMade Or 512
            ' The low-power table is reloaded only after the radio and currAlignmentData have been
            ' updated. Bit 512 marks power changes.
            LoadLowPowerTable()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' OldValue only ever holds committed values, so leaving discards any edit not confirmed by
    ''' Enter or by scrolling.
    ''' </summary>
    Private Sub rtbCOMNLOPWR_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles rtbCOMNLOPWR.Leave
        If rtbCOMNLOPWR.Text <> OldValue Then rtbCOMNLOPWR.Text = OldValue
        rtbCOMNLOPWR.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Focus on the scroll bar records the box's current text, so a later Leave from the box keeps
    ''' it.
    ''' </summary>
    Private Sub hsCOMNLOPWR_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles hsCOMNLOPWR.Enter
        OldValue = rtbCOMNLOPWR.Text
    End Sub

    Private Sub hsCOMNLOPWR_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsCOMNLOPWR.Scroll
        ' Focus moves to the text box so that leaving it later runs its revert check. OldValue is
        ' then set to the scrolled value, so that check keeps it.
        If Not rtbCOMNLOPWR.Focused Then rtbCOMNLOPWR.Focus()
        ' Scroll also fires when the value has not changed, and those events send nothing.
        If e.NewValue <> e.OldValue Then
            ' Turns hundredths back into text, so 1234 gives 12.34.
            rtbCOMNLOPWR.Text = CStr(e.NewValue / 100.0#)
            OldValue = rtbCOMNLOPWR.Text
            rtbCOMNLOPWR.SelectionAlignment = HorizontalAlignment.Center
            Me.Cursor = Cursors.WaitCursor
            UpdateCOMNLOPWR()
            ChangesMade = ChangesMade Or 512
            LoadLowPowerTable()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Sends the common low power to the radio in three steps, in this order: a RAM write to
    ''' Ram_COMNLOPWR, a cmd_Lo_Power for each of channels 0 and 1, then one cmd_Lo_Power with no
    ''' channel digit. The byte pairs are stored in currAlignmentData.
    ''' </summary>
    Private Sub UpdateCOMNLOPWR()
        'Purpose:   Update COMNLOPWR (in the radio and in currAlignmentData)
        'Inputs:    None
        'Outputs:   None
        Dim PWR, StrPWR As String
        Dim J As Short
        Dim PwrHundredths As Integer

        PWR = TuningComm.HexFormat(CInt(CDbl(rtbCOMNLOPWR.Text) * 100.0#), "0000")
        ' The last two characters of PWR are moved ahead of the two before them, so the low byte
        ' comes first in the RAM write; "01F4" becomes "F401".
        StrPWR = Mid(PWR, Len(PWR) - 1, 2)
        StrPWR = StrPWR + Mid(PWR, Len(PWR) - 3, 2)
        SendCmd(cmd_Wrt_RAM_w & TuningComm.formattedHexInt(Ram_COMNLOPWR, 4) & StrPWR & Chr(13), 1, 2, 1)
        ' StrPWR is rebuilt from the decimal text of the hundredths value, passed through
        ' formattedString with width 4, for the cmd_Lo_Power commands.
        StrPWR = TuningComm.formattedString(CStr(CDbl(rtbCOMNLOPWR.Text) * 100.0#), 4)

        ' For each channel, the PWRL row gets the first two hex digits of the four-digit value in
        ' column 0 (high byte) and the last two in column 1 (low byte).
        For J = 0 To 1
            SendCmd(cmd_Lo_Power & StrPWR & CStr(J) & Chr(13), 2, 2, 1)
            currAlignmentData.PWRL(J, 0) = CByte(TuningComm.hex2num(Mid(TuningComm.formattedHexInt(CInt(Val(rtbCOMNLOPWR.Text) * 100.0#), 4), 1, 2)))
            currAlignmentData.PWRL(J, 1) = CByte(TuningComm.hex2num(Mid(TuningComm.formattedHexInt(CInt(Val(rtbCOMNLOPWR.Text) * 100.0#), 4), 3, 2)))
        Next
        ' After both channels, cmd_Lo_Power is sent once more without a channel digit.
        SendCmd(cmd_Lo_Power & StrPWR & Chr(13), 2, 2, 1)

        PwrHundredths = CInt(100.0 * Val(rtbCOMNLOPWR.Text))
        ' The same high/low split is stored in COMNLOPWR; 5.00 gives 500, so the bytes are 1 and
        ' 244.
        currAlignmentData.COMNLOPWR(0) = CUShort(Int(PwrHundredths / 256))
        currAlignmentData.COMNLOPWR(1) = CUShort(Int(PwrHundredths And 255))

    End Sub

    Private Sub rtbCOMNHIPWR_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rtbCOMNHIPWR.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbCOMNHIPWR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbCOMNHIPWR.KeyPress
        If EnterKeypress(rtbCOMNHIPWR, e) And e.KeyChar = vbCr Then
            e.KeyChar = Microsoft.VisualBasic.ChrW(0)
            sender.MaxLength = MyLength
            ' Multiplying the text directly relies on VB converting the string to a number; 12.34
            ' sets the bar to 1234.
            hsCOMNHIPWR.Value = CInt(rtbCOMNHIPWR.Text * 100.0#)
            Me.Cursor = Cursors.WaitCursor
            OldValue = rtbCOMNHIPWR.Text
            UpdateCOMNHIPWR()
            ChangesMade = ChangesMade Or 512
            ' Bit 512 is shared with low power. The high-power table is reloaded after the radio
            ' has been updated.
            LoadHiPowerTable()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Discards an uncommitted edit, because OldValue holds only values committed by Enter or by
    ''' scrolling.
    ''' </summary>
    Private Sub rtbCOMNHIPWR_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles rtbCOMNHIPWR.Leave
        If rtbCOMNHIPWR.Text <> OldValue Then rtbCOMNHIPWR.Text = OldValue
        rtbCOMNHIPWR.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsCOMNHIPWR_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles hsCOMNHIPWR.Enter
        OldValue = rtbCOMNHIPWR.Text
    End Sub

    ''' <summary>
    ''' Mirrors hsCOMNLOPWR_Scroll for high power. OldValue is set before sending, so leaving the
    ''' box keeps the scrolled value.
    ''' </summary>
    Private Sub hsCOMNHIPWR_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsCOMNHIPWR.Scroll
        If Not rtbCOMNHIPWR.Focused Then rtbCOMNHIPWR.Focus()
        If e.NewValue <> e.OldValue Then
            rtbCOMNHIPWR.Text = CStr(e.NewValue / 100.0#)
            rtbCOMNHIPWR.SelectionAlignment = HorizontalAlignment.Center
            OldValue = rtbCOMNHIPWR.Text
            Me.Cursor = Cursors.WaitCursor
            UpdateCOMNHIPWR()
            ChangesMade = ChangesMade Or 512
            LoadHiPowerTable()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Follows the same order as UpdateCOMNLOPWR but with the high-power RAM word, cmd_Hi_Power,
    ''' PWRH and COMNHIPWR.
    ''' </summary>
    Private Sub UpdateCOMNHIPWR()
        'Purpose:   Update the COMNHIPWR (in the radio and currAlignmentData)
        'Inputs:    None
        'Outputs:   None
        Dim PWR, STrPWR As String
        Dim J As Short
        Dim PwrHundredths As Integer


        PWR = TuningComm.HexFormat(CInt(CDbl(rtbCOMNHIPWR.Text) * 100.0#), "0000")

        ' Swaps the two byte pairs so the low byte leads the RAM write, as in the low-power path.
        STrPWR = Mid(PWR, Len(PWR) - 1, 2)
        STrPWR = STrPWR + Mid(PWR, Len(PWR) - 3, 2)
        SendCmd(cmd_Wrt_RAM_w & TuningComm.formattedHexInt(Ram_COMNHIPWR, 4) & STrPWR & Chr(13), 1, 2, 1)
        STrPWR = TuningComm.formattedString(CStr(CDbl(rtbCOMNHIPWR.Text) * 100.0#), 4)

        ' For each channel, column 0 of the PWRH row takes the high byte and column 1 the low byte
        ' of the four-digit hex value.
        For J = 0 To 1

            SendCmd(cmd_Hi_Power & STrPWR & CStr(J) & Chr(13), 2, 2, 1)
            currAlignmentData.PWRH(J, 0) = CByte(TuningComm.hex2num(Mid(TuningComm.formattedHexInt(CInt(Val(rtbCOMNHIPWR.Text) * 100.0#), 4), 1, 2)))
            currAlignmentData.PWRH(J, 1) = CByte(TuningComm.hex2num(Mid(TuningComm.formattedHexInt(CInt(Val(rtbCOMNHIPWR.Text) * 100.0#), 4), 3, 2)))
        Next

        ' A final cmd_Hi_Power without a channel digit follows the per-channel sends.
        SendCmd(cmd_Hi_Power & STrPWR & Chr(13), 2, 2, 1)

        ' For example, 12.34 gives PwrHundredths = 1234, so the bytes are 4 and 210.
        PwrHundredths = CInt(100.0 * Val(rtbCOMNHIPWR.Text))
        currAlignmentData.COMNHIPWR(0) = CUShort(Int(PwrHundredths / 256))
        currAlignmentData.COMNHIPWR(1) = CUShort(Int(PwrHundredths And 255))

    End Sub

#End Region

#Region "Data RX Gain/Offset"

    Private Sub rtbData_RX_Gain_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rtbData_RX_Gain.Enter
        OldValue = rtbData_RX_Gain.Text
    End Sub

    ''' <summary>
    ''' Gain is a whole number. The scroll bar, text, OldValue and lblData_RX_Gain2 are set equal
    ''' before the radio is written, and ChangesMade bit 8 covers both gain and offset.
    ''' </summary>
    Private Sub rtbData_RX_Gain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbData_RX_Gain.KeyPress
        If EnterKeypress(rtbData_RX_Gain, e) And e.KeyChar = vbCr Then
            e.KeyChar = Microsoft.VisualBasic.ChrW(0)
            sender.MaxLength = MyLength
            hsData_RX_Gain.Value() = CInt(rtbData_RX_Gain.Text)
            OldValue = rtbData_RX_Gain.Text
            rtbData_RX_Gain.SelectionAlignment = HorizontalAlignment.Center
            lblData_RX_Gain2.Text = rtbData_RX_Gain.Text
            Me.Cursor = Cursors.WaitCursor
            UpdateData_RX_Gain()
            ChangesMade = ChangesMade Or 8
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rtbData_RX_Gain_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles rtbData_RX_Gain.Leave
        ' Throws away text typed but not committed with Enter.
        If Not OldValue = sender.Text Then sender.Text = OldValue
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsData_RX_Gain_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles hsData_RX_Gain.Enter
        OldValue = rtbData_RX_Gain.Text
    End Sub

    ''' <summary>
    ''' The scroll path sets the same four values as Enter does, then writes to the radio.
    ''' </summary>
    Private Sub hsData_RX_Gain_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsData_RX_Gain.Scroll
        If Not rtbData_RX_Gain.Focused Then rtbData_RX_Gain.Focus()
        If e.NewValue <> e.OldValue Then
            rtbData_RX_Gain.Text = CStr(e.NewValue)
            OldValue = CStr(e.NewValue)
            rtbData_RX_Gain.SelectionAlignment = HorizontalAlignment.Center
            lblData_RX_Gain2.Text = rtbData_RX_Gain.Text
            Me.Cursor = Cursors.WaitCursor
            UpdateData_RX_Gain()
            ChangesMade = ChangesMade Or 8
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Writes the gain as one byte of two digits to Ram_Data_RX_gain and keeps that byte in
    ''' currAlignmentData. CByte accepts only 0 to 255.
    ''' </summary>
    Private Sub UpdateData_RX_Gain()
        SendCmd(cmd_Wrt_RAM_w & TuningComm.formattedHexInt(Ram_Data_RX_gain, 4) & TuningComm.formattedHex(CByte(rtbData_RX_Gain.Text), 2) & Chr(13), 1, 2, 1)
        currAlignmentData.Data_RX_Gain = CByte(rtbData_RX_Gain.Text)
    End Sub

    Private Sub rtbData_RX_Offset_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rtbData_RX_Offset.Enter
        OldValue = rtbData_RX_Offset.Text
    End Sub

    ''' <summary>
    ''' Offset follows the gain pattern, with its own scroll bar, label and RAM word.
    ''' </summary>
    Private Sub rtbData_RX_Offset_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbData_RX_Offset.KeyPress
        If EnterKeypress(rtbData_RX_Offset, e) And e.KeyChar = vbCr Then
            e.KeyChar = Microsoft.VisualBasic.ChrW(0)
            sender.MaxLength = MyLength
            hsData_RX_Offset.Value() = CInt(rtbData_RX_Offset.Text)
            OldValue = rtbData_RX_Offset.Text
            rtbData_RX_Offset.SelectionAlignment = HorizontalAlignment.Center
            lblData_RX_Offset2.Text = rtbData_RX_Offset.Text
            Me.Cursor = Cursors.WaitCursor
            UpdateData_RX_Offset()
            ChangesMade = ChangesMade Or 8
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rtbData_RX_Offset_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles rtbData_RX_Offset.Leave
        ' Restores the last committed offset when focus leaves the box.
        If Not OldValue = sender.Text Then sender.Text = OldValue
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsData_RX_Offset_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles hsData_RX_Offset.Enter
        OldValue = rtbData_RX_Offset.Text
    End Sub

    ''' <summary>
    ''' Keeps the box, OldValue and label on the scrolled offset before sending it.
    ''' </summary>
    Private Sub hsData_RX_Offset_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsData_RX_Offset.Scroll
        If Not rtbData_RX_Offset.Focused Then rtbData_RX_Offset.Focus()
        If e.NewValue <> e.OldValue Then
            rtbData_RX_Offset.Text = CStr(e.NewValue)
            OldValue = CStr(e.NewValue)
            rtbData_RX_Offset.SelectionAlignment = HorizontalAlignment.Center
            lblData_RX_Offset2.Text = rtbData_RX_Offset.Text
            Me.Cursor = Cursors.WaitCursor
            UpdateData_RX_Offset()
            ChangesMade = ChangesMade Or 8
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Writes the offset as one byte to Ram_Data_RX_offset and stores the same byte; the value must
    ''' fit 0 to 255.
    ''' </summary>
    Private Sub UpdateData_RX_Offset()
        SendCmd(cmd_Wrt_RAM_w & TuningComm.formattedHexInt(Ram_Data_RX_offset, 4) & TuningComm.formattedHex(CByte(rtbData_RX_Offset.Text), 2) & Chr(13), 1, 2, 1)
        currAlignmentData.Data_RX_Offset = CByte(rtbData_RX_Offset.Text)
    End Sub

#End Region

#Region "TXGN"
    ''' <summary>
    ''' Saves the text on entry so it can be restored later.
    ''' </summary>
    Private Sub rtbTXGN_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rtbTXGN.Enter
        OldValue = sender.Text
    End Sub

#End Region
#End Region
End Class
