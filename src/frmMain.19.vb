' Keyboard and click handlers of the main form that write configuration bytes to the connected
' device through SendCmd, plus a timer that copies a polled reply into a label. Every write is
' cmd_Wrt_RAM_w followed by an address, the data as hex digits and a carriage return. Each handler
' sends cmd_Update_EE only after all of its writes have returned True. Frequency limits are stored
' as four-byte binary values and alignment frequencies as three ASCII digits. Band, sub-band,
' bandwidth, connector and power are stored as one ASCII character each, either chosen from preset
' radio buttons or typed as a hex code after choosing Other. The handlers share the VHFmodel flag,
' MyLength, EEModelNum and the Echo reply text.
Partial Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "


#End Region 

    ''' <summary>
    ''' Filters typing in the lower frequency limit box and writes the value to the device when
    ''' Enter is pressed. Space and Escape are swallowed and Backspace passes. Any other non-digit
    ''' is cancelled by setting KeyChar to an empty string.
    ''' </summary>
    Private Sub txtFREQLOWLIM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFREQLOWLIM.KeyPress
        Dim Ret As String
        Dim LimitHex As String
        Dim Limit As Double
        Dim HexPos As Byte
        Dim FirstDigits As Byte
        If e.KeyChar = Chr(Keys.Space) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Escape) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Back) Then Exit Sub
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            sender.MaxLength = MyLength
            ' Val gives 0 for an empty box. The number is then reformatted by formattedString2,
            ' and that result, not the raw typed text, is shown in the box and written.
            Ret = formattedString2(Val(sender.text), 9)
            txtFREQLOWLIM.Text = Ret
            Limit = CDbl(Ret)
            ' Hex rounds the Double to a whole number. It is padded with zeros to 8 digits, so a
            ' limit below 16,777,216 splits into four bytes as well, e.g. 136 is 00000088.
            LimitHex = Hex(Limit).PadLeft(8, "0"c)
            If Len(LimitHex) = 7 Then
                HexPos = 0
                FirstDigits = 1
            Else
                ' With eight hex digits the top byte is characters 1 and 2, and HexPos starts at 1
                ' so that each +2 below lands on positions 3, 5 and 7.
                HexPos = 1
                FirstDigits = 2
            End If
            ' Bytes go out most significant first, from the highest address down. For a limit of
            ' 305419896 (hex 12345678), EEFREQLOW+3 gets 12, +2 gets 34, +1 gets 56 and EEFREQLOW
            ' gets 78, so the lowest address holds the least significant byte. A failed write
            ' shows an error and returns at once: bytes already written are not undone and
            ' cmd_Update_EE is not sent.
            If SendCmd(cmd_Wrt_RAM_w & formattedHexInt(EEFREQLOW + 3, 4) & formattedString(Mid(LimitHex, 1, FirstDigits), 2) & vbCr, 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            End If
            HexPos = HexPos + 2
            If SendCmd(cmd_Wrt_RAM_w & formattedHexInt(EEFREQLOW + 2, 4) & Mid(LimitHex, HexPos, 2) & vbCr, 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            End If
            HexPos = HexPos + 2
            If SendCmd(cmd_Wrt_RAM_w & formattedHexInt(EEFREQLOW + 1, 4) & Mid(LimitHex, HexPos, 2) & vbCr, 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            End If
            HexPos = HexPos + 2
            If SendCmd(cmd_Wrt_RAM_w & formattedHexInt(EEFREQLOW, 4) & Mid(LimitHex, HexPos, 2) & vbCr, 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            End If
            ' This is reached only when all four writes succeeded, and its own return value is not
            ' checked.
            SendCmd(cmd_Update_EE, 1, 2, 1)
            Cursor = Cursors.Default
            Refresh()
        Else
            If Not InStr("0123456789", e.KeyChar) > 0 Then e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key filtering and four-byte write as the lower limit handler, aimed at
    ''' EEFREQHI through EEFREQHI+3. Unlike that handler, it leaves sender.MaxLength unchanged.
    ''' </summary>
    Private Sub txtFREQHILIM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFREQHILIM.KeyPress
        Dim Ret As String
        Dim LimitHex As String
        Dim Limit As Double
        Dim HexPos As Byte
        Dim FirstDigits As Byte

        If e.KeyChar = Chr(Keys.Space) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Escape) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Back) Then Exit Sub
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            Ret = formattedString2(Val(sender.text), 9)
            txtFREQHILIM.Text = Ret
            Limit = CDbl(Ret)
            LimitHex = Hex(Limit).PadLeft(8, "0"c)
            If Len(LimitHex) = 7 Then
                HexPos = 0
                FirstDigits = 1
            Else
                HexPos = 1
                FirstDigits = 2
            End If
            ' Uses the same byte order as the lower limit: EEFREQHI+3 receives the most
            ' significant byte and EEFREQHI the least. Any failure stops before cmd_Update_EE.
            If SendCmd(cmd_Wrt_RAM_w & formattedHexInt(EEFREQHI + 3, 4) & formattedString(Mid(LimitHex, 1, FirstDigits), 2) & vbCr, 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            End If
            HexPos = HexPos + 2
            If SendCmd(cmd_Wrt_RAM_w & formattedHexInt(EEFREQHI + 2, 4) & Mid(LimitHex, HexPos, 2) & vbCr, 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            End If
            HexPos = HexPos + 2
            If SendCmd(cmd_Wrt_RAM_w & formattedHexInt(EEFREQHI + 1, 4) & Mid(LimitHex, HexPos, 2) & vbCr, 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            End If
            HexPos = HexPos + 2
            If SendCmd(cmd_Wrt_RAM_w & formattedHexInt(EEFREQHI, 4) & Mid(LimitHex, HexPos, 2) & vbCr, 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            End If
            SendCmd(cmd_Update_EE, 1, 2, 1)
            Cursor = Cursors.Default
            Refresh()
        Else
            If Not InStr("0123456789", e.KeyChar) > 0 Then e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' On Enter, writes the box as three ASCII digit bytes to AFREQ1, AFREQ1+1 and AFREQ1+2, with
    ''' the first digit at the lowest address. Other keys are filtered as in the limit boxes.
    ''' </summary>
    Private Sub txtAFreqLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAFreqLow.KeyPress
        Dim FreqDigits As String
        If e.KeyChar = Chr(Keys.Space) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Escape) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Back) Then Exit Sub
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            ' Fewer than three digits are padded with zeros on the left, so "45" is written as
            ' "045" and Mid never returns the empty string that Asc raises an error on.
            FreqDigits = formattedString(txtAFreqLow.Text, 3)
            ' Each byte is the character code of one digit, passed through formattedHex to two
            ' digits. For 145 the codes are 49, 52 and 53. This order is the reverse of the limit
            ' fields, which put the most significant byte at the highest address.
            If SendCmd(cmd_Wrt_RAM_w & formattedHexInt(AFREQ1, 4) & formattedHex(Asc(Mid(FreqDigits, 1, 1)), 2) & vbCr, 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            End If
            If SendCmd(cmd_Wrt_RAM_w & formattedHexInt(AFREQ1 + 1, 4) & formattedHex(Asc(Mid(FreqDigits, 2, 1)), 2) & vbCr, 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            End If
            If SendCmd(cmd_Wrt_RAM_w & formattedHexInt(AFREQ1 + 2, 4) & formattedHex(Asc(Mid(FreqDigits, 3, 1)), 2) & vbCr, 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            End If

            ' This is sent only after all three digit writes succeeded.
            SendCmd(cmd_Update_EE, 1, 2, 1)
            Cursor = Cursors.Default
            Refresh()
        Else
            If Not InStr("0123456789", e.KeyChar) > 0 Then e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Works the same as the low alignment frequency handler, but takes txtAFreqHigh and writes to
    ''' AFREQ3 through AFREQ3+2. Input shorter than three digits is padded the same way.
    ''' </summary>
    Private Sub txtAFreqHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAFreqHigh.KeyPress
        Dim FreqDigits As String
        If e.KeyChar = Chr(Keys.Space) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Escape) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Back) Then Exit Sub
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            FreqDigits = formattedString(txtAFreqHigh.Text, 3)
            If SendCmd(cmd_Wrt_RAM_w & formattedHexInt(AFREQ3, 4) & formattedHex(Asc(Mid(FreqDigits, 1, 1)), 2) & vbCr, 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            End If
            If SendCmd(cmd_Wrt_RAM_w & formattedHexInt(AFREQ3 + 1, 4) & formattedHex(Asc(Mid(FreqDigits, 2, 1)), 2) & vbCr, 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            End If
            If SendCmd(cmd_Wrt_RAM_w & formattedHexInt(AFREQ3 + 2, 4) & formattedHex(Asc(Mid(FreqDigits, 3, 1)), 2) & vbCr, 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            End If

            SendCmd(cmd_Update_EE, 1, 2, 1)
            Cursor = Cursors.Default
            Refresh()
        Else
            If Not InStr("0123456789", e.KeyChar) > 0 Then e.KeyChar = ""
        End If
    End Sub


    ''' <summary>
    ''' Shared Click handler for the four band radio buttons. Checked has already moved to the
    ''' clicked button when Click fires. Comparing it with VHFmodel therefore detects a switch
    ''' between the VHF pair and the UHF pair, which needs confirmation before anything is written.
    ''' </summary>
    Private Sub rbBand(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbVHF2.Click, rbVHF1.Click, rbUHF4.Click, rbUHF3.Click
        Dim Answer As String
        Dim BandCode As String
        BandCode = ""
        If VHFmodel = False And (rbVHF1.Checked = True Or rbVHF2.Checked = True) Then
            Answer = MsgBox("Converting from UHF to VHF is not recommended. Do you wish to continue?", MsgBoxStyle.OkCancel, "Warning!")
            ' Cancel writes nothing and jumps to EARLYEXIT to restore the buttons. OK flips
            ' VHFmodel before the write, so the flag changes even if the write below fails.
            If Answer = vbCancel Then
                GoTo EARLYEXIT
            Else
                VHFmodel = True
            End If
        ElseIf VHFmodel = True And (rbUHF3.Checked = True Or rbUHF4.Checked = True) Then
            Answer = MsgBox("Converting from VHF to UHF is not recommended. Do you wish to continue?", MsgBoxStyle.OkCancel, "Warning!")
            If Answer = vbCancel Then
                GoTo EARLYEXIT
            Else
                VHFmodel = False
            End If
        End If
        ' Each code is two hex digits of an ASCII digit, 31 for '1' through 34 for '4'. If no
        ' button is checked, BandCode stays empty and the command is sent with no data after the
        ' address.
        If rbVHF1.Checked = True Then
            BandCode = "31"
        ElseIf rbVHF2.Checked = True Then
            BandCode = "32"
        ElseIf rbUHF3.Checked = True Then
            BandCode = "33"
        ElseIf rbUHF4.Checked = True Then
            BandCode = "34"
        End If

        ' EEModelBand is appended as text, unlike the numeric addresses in the frequency handlers,
        ' which pass through formattedHexInt.
        If SendCmd(cmd_Wrt_RAM_w & EEModelBand & BandCode & vbCr, 2, 2, 1) <> True Then
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Else
            SendCmd(cmd_Update_EE, 1, 2, 1)
        End If
        Cursor = Cursors.Default
        Refresh()
        Exit Sub

' EEModelNum(0) holds the band as a character code, 49 to 52 for '1' to '4', which matches the
' codes 31 to 34 hex written above. For any other value no button is re-checked, so the clicked
' button stays selected.
EARLYEXIT:
        ' restore current band
        Select Case EEModelNum(0)
            Case 49
                rbVHF1.Checked = True
            Case 50
                rbVHF2.Checked = True
            Case 51
                rbUHF3.Checked = True
            Case 52
                rbUHF4.Checked = True
        End Select
    End Sub


    ''' <summary>
    ''' Shared Click handler for the five preset sub-band buttons. The codes are ASCII: 30 is '0',
    ''' 47 'G', 41 'A', 42 'B' and 4D 'M'.
    ''' </summary>
    Private Sub rbSubBand(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSB_A.Click, rbSB_B.Click, rbSB_G.Click, rbSB_M.Click, rbSB_0.Click
        Dim SubBandCode As String
        SubBandCode = ""
        If rbSB_0.Checked = True Then
            SubBandCode = "30"
        ElseIf rbSB_G.Checked = True Then
            SubBandCode = "47"
        ElseIf rbSB_A.Checked = True Then
            SubBandCode = "41"
        ElseIf rbSB_B.Checked = True Then
            SubBandCode = "42"
        ElseIf rbSB_M.Checked = True Then
            SubBandCode = "4D"
        End If
        ' The code box shows the preset value while disabled, and the decoded-character label is
        ' hidden. The box is enabled again only by the Other button, and the label is shown only
        ' by the Enter handler.
        rtbSubBand.Enabled = False
        lbl_SubBand.Visible = False
        rtbSubBand.Text = SubBandCode
        rtbSubBand.SelectionAlignment = HorizontalAlignment.Center
        If SendCmd(cmd_Wrt_RAM_w & EEModelSubBand & SubBandCode & vbCr, 2, 2, 1) <> True Then
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Else
            SendCmd(cmd_Update_EE, 1, 2, 1)
        End If
        Cursor = Cursors.Default
        Refresh()
    End Sub

    ''' <summary>
    ''' Clears, enables and focuses the code box so that the next key presses go to
    ''' rtbSubBand_KeyPress. Nothing is written until Enter.
    ''' </summary>
    Private Sub rbSBOther_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSBOther.Click
        rtbSubBand.Text = ""
        rtbSubBand.Enabled = True
        rtbSubBand.Focus()
        Refresh()
    End Sub

    ''' <summary>
    ''' Unlike the frequency boxes, no key is filtered here. The typed text is sent unchanged as the
    ''' data part of the write, in the same position as the two-digit preset codes.
    ''' </summary>
    Private Sub rtbSubBand_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbSubBand.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            sender.MaxLength = MyLength
            If SendCmd(cmd_Wrt_RAM_w & EEModelSubBand & sender.text & vbCr, 2, 2, 1) = True Then
                SendCmd(cmd_Update_EE, 1, 2, 1)
                lbl_SubBand.Visible = True
                ' The label shows the character Chr gives for hex2num of the typed text. It is
                ' updated only when the write succeeded.
                lbl_SubBand.Text = Chr(hex2num(sender.text))
            Else
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            rtbSubBand.SelectionAlignment = HorizontalAlignment.Center
        End If
        ' This runs on every key press, not only on Enter.
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The preset bandwidth codes are ASCII: 53 'S', 4E 'N' and 57 'W'. The display and write steps
    ''' match rbSubBand, using rtbBandwidth, lbl_Bandwidth and EEModelChBw.
    ''' </summary>
    Private Sub rbBandwidth(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBW_S.Click, rbBW_N.Click, rbBW_W.Click
        Dim BandwidthCode As String
        BandwidthCode = ""
        If rbBW_S.Checked = True Then
            BandwidthCode = "53"
        ElseIf rbBW_N.Checked = True Then
            BandwidthCode = "4E"
        ElseIf rbBW_W.Checked = True Then
            BandwidthCode = "57"
        End If
        rtbBandwidth.Enabled = False
        lbl_Bandwidth.Visible = False
        rtbBandwidth.Text = BandwidthCode
        rtbBandwidth.SelectionAlignment = HorizontalAlignment.Center
        If SendCmd(cmd_Wrt_RAM_w & EEModelChBw & BandwidthCode & vbCr, 2, 2, 1) <> True Then
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Else
            SendCmd(cmd_Update_EE, 1, 2, 1)
        End If
        Cursor = Cursors.Default
        Refresh()
    End Sub

    ''' <summary>
    ''' Opens rtbBandwidth for a typed code, which rtbBandwidth_KeyPress writes on Enter.
    ''' </summary>
    Private Sub rbBW_Other_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBW_Other.Click
        rtbBandwidth.Text = ""
        rtbBandwidth.Enabled = True
        rtbBandwidth.Focus()
        Refresh()
    End Sub

    ''' <summary>
    ''' Sends the typed text unfiltered as the bandwidth byte at EEModelChBw. On success it sends
    ''' cmd_Update_EE and shows the decoded character in lbl_Bandwidth.
    ''' </summary>
    Private Sub rtbBandwidth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbBandwidth.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            sender.MaxLength = MyLength
            If SendCmd(cmd_Wrt_RAM_w & EEModelChBw & sender.text & vbCr, 2, 2, 1) = True Then
                SendCmd(cmd_Update_EE, 1, 2, 1)
                lbl_Bandwidth.Visible = True
                lbl_Bandwidth.Text = Chr(hex2num(sender.text))
            Else
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            sender.SelectionAlignment = HorizontalAlignment.Center
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles all three connector buttons, not only rbCon_B. The codes are ASCII 42 'B', 4D 'M'
    ''' and 53 'S', written to EEModelConn.
    ''' </summary>
    Private Sub rbCon_B_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCon_B.Click, rbCon_M.Click, rbCon_S.Click
        Dim ConnectorCode As String
        ConnectorCode = ""
        If rbCon_B.Checked = True Then
            ConnectorCode = "42"
        ElseIf rbCon_M.Checked = True Then
            ConnectorCode = "4D"
        ElseIf rbCon_S.Checked = True Then
            ConnectorCode = "53"
        End If
        rtbConnector.Enabled = False
        lbl_Connector.Visible = False
        rtbConnector.Text = ConnectorCode
        rtbConnector.SelectionAlignment = HorizontalAlignment.Center
        If SendCmd(cmd_Wrt_RAM_w & EEModelConn & ConnectorCode & vbCr, 2, 2, 1) <> True Then
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Else
            SendCmd(cmd_Update_EE, 1, 2, 1)
        End If
        Cursor = Cursors.Default
        Refresh()
    End Sub

    ''' <summary>
    ''' Opens rtbConnector for a typed code, which rtbConnector_KeyPress writes on Enter.
    ''' </summary>
    Private Sub rbCon_Other_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCon_Other.Click
        rtbConnector.Text = ""
        rtbConnector.Enabled = True
        rtbConnector.Focus()
        Refresh()
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the sub-band entry: the raw text goes to EEModelConn, and
    ''' lbl_Connector is shown only after a successful write.
    ''' </summary>
    Private Sub rtbConnector_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbConnector.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            sender.MaxLength = MyLength
            If SendCmd(cmd_Wrt_RAM_w & EEModelConn & sender.text & vbCr, 2, 2, 1) = True Then
                SendCmd(cmd_Update_EE, 1, 2, 1)
                lbl_Connector.Visible = True
                lbl_Connector.Text = Chr(hex2num(sender.text))
            Else
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            rtbConnector.SelectionAlignment = HorizontalAlignment.Center
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The power codes are ASCII digits: 33 '3', 36 '6' and 39 '9', written to EEModelMaxPwr_Reg,
    ''' with display steps as in rbSubBand.
    ''' </summary>
    Private Sub rbPwr(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPwr_3.Click, rbPwr_6.Click, rbPwr_9.Click
        Dim PowerCode As String
        PowerCode = ""
        If rbPwr_3.Checked = True Then
            PowerCode = "33"
        ElseIf rbPwr_6.Checked = True Then
            PowerCode = "36"
        ElseIf rbPwr_9.Checked = True Then
            PowerCode = "39"
        End If
        rtbPower.Enabled = False
        lbl_Power.Visible = False
        rtbPower.Text = PowerCode
        rtbPower.SelectionAlignment = HorizontalAlignment.Center
        If SendCmd(cmd_Wrt_RAM_w & EEModelMaxPwr_Reg & PowerCode & vbCr, 2, 2, 1) <> True Then
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Else
            SendCmd(cmd_Update_EE, 1, 2, 1)
        End If
        Cursor = Cursors.Default
        Refresh()
    End Sub

    ''' <summary>
    ''' Opens rtbPower for a typed code, which rtbPower_KeyPress writes on Enter.
    ''' </summary>
    Private Sub rbPwr_Other_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPwr_Other.Click
        rtbPower.Text = ""
        rtbPower.Enabled = True
        rtbPower.Focus()
        Refresh()
    End Sub

    ''' <summary>
    ''' Sends the typed text unfiltered to EEModelMaxPwr_Reg. On success it sends cmd_Update_EE and
    ''' shows the decoded character in lbl_Power.
    ''' </summary>
    Private Sub rtbPower_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbPower.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            sender.MaxLength = MyLength
            If SendCmd(cmd_Wrt_RAM_w & EEModelMaxPwr_Reg & sender.text & vbCr, 2, 2, 1) = True Then
                SendCmd(cmd_Update_EE, 1, 2, 1)
                lbl_Power.Visible = True
                lbl_Power.Text = Chr(hex2num(sender.text))
            Else
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            rtbPower.SelectionAlignment = HorizontalAlignment.Center
        End If
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Unlike the write handlers, this sends a fixed command string with no address or data, passes
    ''' 10 rather than 2 as the second argument, and shows no error box.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' The reply is not checked, so the label shows Echo as SendCmd left it, even after a
        ' failed read. This runs on every tick while Timer2 is enabled.
        SendCmd("*22" & vbCr, 10, 2, 1)
        lblalignTemp.Text = Echo
        Cursor = Cursors.Default
    End Sub
End Class
