Partial Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "


#End Region 

    ''' <summary>
    ''' Enter writes the typed lower frequency limit to the device as four bytes. Other keys are
    ''' filtered so only digits and Backspace reach the box.
    ''' </summary>
    Private Sub txtFREQLOWLIM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFREQLOWLIM.KeyPress
        Dim Ret As String
        Dim temp As String
        Dim text1 As Double
        Dim TempLength As Byte
        Dim I As Byte
        ' Space and Escape are discarded. Enter is consumed and starts the write instead of
        ' reaching the box.
        If e.KeyChar = Chr(Keys.Space) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Escape) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Back) Then Exit Sub
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            sender.MaxLength = MyLength
            Ret = formattedString2(Val(sender.text), 9)
            txtFREQLOWLIM.Text = Ret
            text1 = CDbl(Ret)
            ' Hex rounds the Double to a whole number. It is padded with zeros to 8 digits, so a
            ' limit below 16,777,216 splits into four bytes as well, e.g. 136 is 00000088.
            temp = Hex(text1).PadLeft(8, "0"c)
            ' With 7 digits the first byte has one hex digit and the pairs start at position 2.
            ' With 8 digits the pairs start at position 3. Example: 136000000 is 81B3200, written
            ' as 8, 1B, 32, 00 to addresses 27, 26, 25, 24.
            If Len(temp) = 7 Then
                TempLength = 0
                I = 1
            Else
                TempLength = 1
                I = 2
            End If
            ' The most significant byte goes to the highest address, 27, and the least significant
            ' to 24. A failed write stops the sequence. Bytes already written stay on the device,
            ' and *04 is not sent.
            If sendcmd(("*53" & formattedHexInt(27, 4) & formattedString(Mid(temp, 1, I), 2) & vbCr), 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            Else
            End If
            ' Each step moves two hex digits along. Example: 400000000 is 17D78400, so after "17"
            ' the positions 3, 5 and 7 give D7, 84 and 00.
            TempLength = TempLength + 2
            If sendcmd(("*53" & formattedHexInt(26, 4) & Mid(temp, TempLength, 2) & vbCr), 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            Else
            End If
            TempLength = TempLength + 2
            If sendcmd(("*53" & formattedHexInt(25, 4) & Mid(temp, TempLength, 2) & vbCr), 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            Else
            End If
            TempLength = TempLength + 2
            If sendcmd(("*53" & formattedHexInt(24, 4) & Mid(temp, TempLength, 2) & vbCr), 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            Else
            End If
            ' *04 follows only when all four writes succeeded. Its own result is not checked.
            sendcmd(("*04" & vbCr), 1, 2, 1)
            Cursor = Cursors.Default
            Refresh()
        Else
            ' Only digits are kept. Backspace returned earlier so editing still works, and
            ' blanking KeyChar discards the key.
            If Not InStr("0123456789", e.KeyChar) > 0 Then e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Same conversion and byte layout as the lower limit, at addresses 31 down to 28.
    ''' </summary>
    Private Sub txtFREQHILIM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFREQHILIM.KeyPress
        Dim Ret As String
        Dim temp As String
        Dim text1 As Double
        Dim TempLength As Byte
        Dim I As Byte

        If e.KeyChar = Chr(Keys.Space) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Escape) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Back) Then Exit Sub
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            Ret = formattedString2(Val(sender.text), 9)
            txtFREQHILIM.Text = Ret
            text1 = CDbl(Ret)
            temp = Hex(text1).PadLeft(8, "0"c)
            If Len(temp) = 7 Then
                TempLength = 0
                I = 1
            Else
                TempLength = 1
                I = 2
            End If
            If sendcmd(("*53" & formattedHexInt(31, 4) & formattedString(Mid(temp, 1, I), 2) & vbCr), 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            Else
            End If
            TempLength = TempLength + 2
            If sendcmd(("*53" & formattedHexInt(30, 4) & Mid(temp, TempLength, 2) & vbCr), 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            Else
            End If
            TempLength = TempLength + 2
            If sendcmd(("*53" & formattedHexInt(29, 4) & Mid(temp, TempLength, 2) & vbCr), 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            Else
            End If
            TempLength = TempLength + 2
            If sendcmd(("*53" & formattedHexInt(28, 4) & Mid(temp, TempLength, 2) & vbCr), 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            Else
            End If
            sendcmd(("*04" & vbCr), 1, 2, 1)
            Cursor = Cursors.Default
            Refresh()
        Else
            If Not InStr("0123456789", e.KeyChar) > 0 Then e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Each of the first three characters is written as its character code. The first character
    ''' goes to the lowest address, 44, so "450" writes the codes 52, 53 and 48 to 44, 45 and 46.
    ''' </summary>
    Private Sub txtAFreqLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAFreqLow.KeyPress
        Dim temp As String
        If e.KeyChar = Chr(Keys.Space) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Escape) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Back) Then Exit Sub
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            ' Fewer than three digits are padded with zeros on the left, so "45" is written as
            ' "045" and Mid never returns the empty string that Asc raises an error on.
            temp = formattedString(txtAFreqLow.Text, 3)
            If sendcmd(("*53" & formattedHexInt(44, 4) & formattedHex(Asc(Mid(temp, 1, 1)), 2) & vbCr), 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            Else
            End If
            If sendcmd(("*53" & formattedHexInt(45, 4) & formattedHex(Asc(Mid(temp, 2, 1)), 2) & vbCr), 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            Else
            End If
            If sendcmd(("*53" & formattedHexInt(46, 4) & formattedHex(Asc(Mid(temp, 3, 1)), 2) & vbCr), 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            Else
            End If

            sendcmd(("*04" & vbCr), 1, 2, 1)
            Cursor = Cursors.Default
            Refresh()
        Else
            If Not InStr("0123456789", e.KeyChar) > 0 Then e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Same as the lower alignment frequency, at addresses 50 to 52.
    ''' </summary>
    Private Sub txtAFreqHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAFreqHigh.KeyPress
        Dim temp As String
        If e.KeyChar = Chr(Keys.Space) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Escape) Then e.KeyChar = ""
        If e.KeyChar = Chr(Keys.Back) Then Exit Sub
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            temp = formattedString(txtAFreqHigh.Text, 3)
            If sendcmd(("*53" & formattedHexInt(50, 4) & formattedHex(Asc(Mid(temp, 1, 1)), 2) & vbCr), 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            Else
            End If
            If sendcmd(("*53" & formattedHexInt(51, 4) & formattedHex(Asc(Mid(temp, 2, 1)), 2) & vbCr), 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            Else
            End If
            If sendcmd(("*53" & formattedHexInt(52, 4) & formattedHex(Asc(Mid(temp, 3, 1)), 2) & vbCr), 2, 2, 1) <> True Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                Exit Sub
            Else
            End If

            sendcmd(("*04" & vbCr), 1, 2, 1)
            Cursor = Cursors.Default
            Refresh()
        Else
            If Not InStr("0123456789", e.KeyChar) > 0 Then e.KeyChar = ""
        End If
    End Sub


    Private Sub rbBand(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbVHF2.Click, rbVHF1.Click, rbUHF4.Click, rbUHF3.Click
        Dim temp As String
        Dim text1 As String
        text1 = ""
        ' The warning appears only when the choice crosses between VHF and UHF. VHFmodel changes
        ' as soon as the user accepts.
        If VHFmodel = False And (rbVHF1.Checked = True Or rbVHF2.Checked = True) Then
            temp = MsgBox("Converting from UHF to VHF is not recommended. Do you wish to continue?", MsgBoxStyle.OkCancel, "Warning!")
            If temp = vbCancel Then
                GoTo EARLYEXIT
            Else
                VHFmodel = True
            End If
        ElseIf VHFmodel = True And (rbUHF3.Checked = True Or rbUHF4.Checked = True) Then
            temp = MsgBox("Converting from VHF to UHF is not recommended. Do you wish to continue?", MsgBoxStyle.OkCancel, "Warning!")
            If temp = vbCancel Then
                GoTo EARLYEXIT
            Else
                VHFmodel = False
            End If
        End If
        If rbVHF1.Checked = True Then
            text1 = "31"
        ElseIf rbVHF2.Checked = True Then
            text1 = "32"
        ElseIf rbUHF3.Checked = True Then
            text1 = "33"
        ElseIf rbUHF4.Checked = True Then
            text1 = "34"
        End If

        ' The frame is "*53", a four-digit hex address, a two-digit hex value and CR. The band
        ' byte is at address 004E.
        If sendcmd("*53004E" & text1 & vbCr, 2, 2, 1) <> True Then
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Else
            sendcmd(("*04" & vbCr), 1, 2, 1)
        End If
        Cursor = Cursors.Default
        Refresh()
        Exit Sub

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


    Private Sub rbSubBand(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSB_A.Click, rbSB_B.Click, rbSB_G.Click, rbSB_M.Click, rbSB_0.Click
        Dim text1 As String
        text1 = ""
        If rbSB_0.Checked = True Then
            text1 = "30"
        ElseIf rbSB_G.Checked = True Then
            text1 = "47"
        ElseIf rbSB_A.Checked = True Then
            text1 = "41"
        ElseIf rbSB_B.Checked = True Then
            text1 = "42"
        ElseIf rbSB_M.Checked = True Then
            text1 = "4D"
        End If
        ' A preset disables the free-entry box and hides its label. The box then shows the code
        ' just sent.
        rtbSubBand.Enabled = False
        lbl_SubBand.Visible = False
        rtbSubBand.Text = text1
        rtbSubBand.SelectionAlignment = HorizontalAlignment.Center
        ' Sub-band byte at address 004F.
        If sendcmd("*53004F" & text1 & vbCr, 2, 2, 1) <> True Then
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Else
            sendcmd(("*04" & vbCr), 1, 2, 1)
        End If
        Cursor = Cursors.Default
        Refresh()
    End Sub

    Private Sub rbSBOther_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSBOther.Click
        ' This only clears and enables the box. No write happens until Enter is pressed in it.
        rtbSubBand.Text = ""
        rtbSubBand.Enabled = True
        rtbSubBand.Focus()
        Refresh()
    End Sub

    Private Sub rtbSubBand_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbSubBand.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            sender.MaxLength = MyLength
            ' The typed text is sent as the value byte unchanged, so it must be exactly two hex
            ' digits. The label shows that byte as a character only after a successful write.
            If sendcmd(("*53004F" & sender.text & vbCr), 2, 2, 1) = True Then
                sendcmd(("*04" & vbCr), 1, 2, 1)
                lbl_SubBand.Visible = True
                lbl_SubBand.Text = Chr(hex2num(sender.text))
            Else
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            rtbSubBand.SelectionAlignment = HorizontalAlignment.Center
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub rbBandwidth(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBW_S.Click, rbBW_N.Click, rbBW_W.Click
        Dim text1 As String
        text1 = ""
        If rbBW_S.Checked = True Then
            text1 = "53"
        ElseIf rbBW_N.Checked = True Then
            text1 = "4E"
        ElseIf rbBW_W.Checked = True Then
            text1 = "57"
        End If
        rtbBandwidth.Enabled = False
        lbl_Bandwidth.Visible = False
        rtbBandwidth.Text = text1
        rtbBandwidth.SelectionAlignment = HorizontalAlignment.Center
        ' Bandwidth byte at address 0051, using the same frame as the band write.
        If sendcmd("*530051" & text1 & vbCr, 2, 2, 1) <> True Then
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Else
            sendcmd(("*04" & vbCr), 1, 2, 1)
        End If
        Cursor = Cursors.Default
        Refresh()
    End Sub

    Private Sub rbBW_Other_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBW_Other.Click
        rtbBandwidth.Text = ""
        rtbBandwidth.Enabled = True
        rtbBandwidth.Focus()
        Refresh()
    End Sub

    Private Sub rtbBandwidth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbBandwidth.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            sender.MaxLength = MyLength
            If sendcmd(("*530051" & sender.text & vbCr), 2, 2, 1) = True Then
                sendcmd(("*04" & vbCr), 1, 2, 1)
                lbl_Bandwidth.Visible = True
                lbl_Bandwidth.Text = Chr(hex2num(sender.text))
            Else
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            sender.SelectionAlignment = HorizontalAlignment.Center
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub rbCon_B_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCon_B.Click, rbCon_M.Click, rbCon_S.Click
        Dim text1 As String
        text1 = ""
        If rbCon_B.Checked = True Then
            text1 = "42"
        ElseIf rbCon_M.Checked = True Then
            text1 = "4D"
        ElseIf rbCon_S.Checked = True Then
            text1 = "53"
        End If
        rtbConnector.Enabled = False
        lbl_Connector.Visible = False
        rtbConnector.Text = text1
        rtbConnector.SelectionAlignment = HorizontalAlignment.Center
        ' Connector byte at address 0050.
        If sendcmd("*530050" & text1 & vbCr, 2, 2, 1) <> True Then
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Else
            sendcmd(("*04" & vbCr), 1, 2, 1)
        End If
        Cursor = Cursors.Default
        Refresh()
    End Sub

    Private Sub rbCon_Other_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCon_Other.Click
        rtbConnector.Text = ""
        rtbConnector.Enabled = True
        rtbConnector.Focus()
        Refresh()
    End Sub

    Private Sub rtbConnector_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbConnector.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            sender.MaxLength = MyLength
            If sendcmd(("*530050" & sender.text & vbCr), 2, 2, 1) = True Then
                sendcmd(("*04" & vbCr), 1, 2, 1)
                lbl_Connector.Visible = True
                lbl_Connector.Text = Chr(hex2num(sender.text))
            Else
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            rtbConnector.SelectionAlignment = HorizontalAlignment.Center
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub rbPwr(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPwr_3.Click, rbPwr_6.Click, rbPwr_9.Click
        Dim text1 As String
        text1 = ""
        If rbPwr_3.Checked = True Then
            text1 = "33"
        ElseIf rbPwr_6.Checked = True Then
            text1 = "36"
        ElseIf rbPwr_9.Checked = True Then
            text1 = "39"
        End If
        rtbPower.Enabled = False
        lbl_Power.Visible = False
        rtbPower.Text = text1
        rtbPower.SelectionAlignment = HorizontalAlignment.Center
        ' Power byte at address 0052.
        If sendcmd("*530052" & text1 & vbCr, 2, 2, 1) <> True Then
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Else
            sendcmd(("*04" & vbCr), 1, 2, 1)
        End If
        Cursor = Cursors.Default
        Refresh()
    End Sub

    Private Sub rbPwr_Other_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPwr_Other.Click
        rtbPower.Text = ""
        rtbPower.Enabled = True
        rtbPower.Focus()
        Refresh()
    End Sub

    Private Sub rtbPower_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbPower.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            sender.MaxLength = MyLength
            If sendcmd(("*530052" & sender.text & vbCr), 2, 2, 1) = True Then
                sendcmd(("*04" & vbCr), 1, 2, 1)
                lbl_Power.Visible = True
                lbl_Power.Text = Chr(hex2num(sender.text))
            Else
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            rtbPower.SelectionAlignment = HorizontalAlignment.Center
        End If
        Cursor = Cursors.Default
    End Sub


    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' The reply is not checked, so the label shows Echo as sendcmd left it, even after a
        ' failed read. This runs on every tick while Timer2 is enabled.
        sendcmd(("*22" & vbCr), 10, 2, 1)
        lblalignTemp.Text = Echo
        Cursor = Cursors.Default
    End Sub
End Class
