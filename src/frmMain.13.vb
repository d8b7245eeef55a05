' Part of the main form that copies settings from the byte image outBuf into a connected radio
' over the serial port, commits them to its EEPROM, and keeps the modem-protocol controls and the
' radio's RAM in step. Most writes are text commands built from a command prefix, a 4-digit hex
' RAM address, a hex value and a carriage return, sent through SendChar or SendCmd. Cloning runs
' in a fixed order: fill outBuf from RadioData, ping the radio, check that the model matches, run
' the Init routines, send cmd_Update_EE, then read the radio back. Shared state such as
' TestPinMode, AckAftTX, Reading, ChangesMade and full_restore links the button handlers, the
' commit paths and the restore routines, while Timer1 polls the port into Echo and the terminal
' box.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Converts settings stored in the older image layout into current flags and RAM writes, and
    ''' moves ProgressBar1 forward by ProgBar1Num after each step.
    ''' </summary>
    Sub InitOldSettingInfo()
        Dim rdobuf As Byte
        Dim rbVal As Byte
        Dim band1 As Byte
        Dim band2 As Byte
        Dim rb As RadioButton
        Dim byteVal As Byte

        'read byte 0
        rdobuf = outBuf(&H0)
        'if the first bit set then band 1 enables set
        band1 = outBuf(&H1)
        'if the first bit set then band 2 enables set
        band2 = outBuf(&H2)
        'read RP852 and FLT and AT Fail Ignore value
        rbVal = outBuf(&H11)


        'If the first bit set then get RNET Enabled set
        RNET_Enabled = IIf(rdobuf And 1, True, False)
        'If the 6th bit set then RX Deemphasis set
        RXDef_En = IIf(rdobuf And 64, True, False)
        'If the 2nd bit set then TX PreEmph set
        TX_PreEmph_En = IIf(band1 And 4, True, False)
        'If the 5th bit set get RX Squelch set
        RX_SQ_En = IIf(band1 And 32, True, False)
        'If the 6th bit set get BCLO set
        BCLO_En = IIf(band1 And 64, True, False)
        'If the 0th bit set then get Carrier detect out set
        CarDetPolOut = IIf(band2 And 1, True, False)
        'if the 1st bit set then Do not need PTT
        PTT_Pol = IIf(band2 And 2, False, True)


        ' Runs only after all seven flags above have been assigned from the image.
        ProgEEFLAG()

        ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
        ProgressBar1.Refresh()
        Me.Refresh()
        'Protocol ALREADY set Do we want to Remove the protocol difference 
        SendChar(cmd_Wrt_RAM_w & formattedHex(23, 4) & formattedHex(outBuf(&H146), 2) & vbCr, 300)

        ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
        ProgressBar1.Refresh()
        Me.Refresh()

        'modem protocol
        byteVal = outBuf(&H156)
        ' Old protocol bytes map to the TestPinMode codes used by the protocol buttons: &H80/&H81
        ' to 2 (rbBER), &H02 to 3 (rbRalredorProt), &H84 to 6 (rbTXCarrierMode). Anything else is
        ' forced to 3.
        Select Case byteVal
            Case ModeProtocols.Old_MODE_TX_BER, ModeProtocols.Old_MODE_RX_BER
                TestPinMode = ModeProtocols.MODE_BER
            Case ModeProtocols.Old_MODE_RALREDOR_2_00
                TestPinMode = ModeProtocols.MODE_RALREDOR_2_00
            Case ModeProtocols.Old_MODE_TX_CARRIER
                TestPinMode = ModeProtocols.MODE_TX_CARRIER
            Case Else
                MsgBox("Modem Protocol can not be converted. The Modem Protocol is being set to ""Protocol 2.00""", MsgBoxStyle.Information, "Modem Protocol Error")
                TestPinMode = ModeProtocols.MODE_RALREDOR_2_00
        End Select
        ' Sends the converted TestPinMode, not the raw image byte, to RAM &H2BC, so an unknown old
        ' value reaches the radio as protocol mode 3.
        SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2BC, 4) & formattedHex(TestPinMode, 2) & vbCr, 300)
        ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
        ProgressBar1.Refresh()

        'UART Baud rate
        rb = New RadioButton
        byteVal = outBuf(&H17D)
        Select Case byteVal
            Case Modem_Baud_Rate.Old_BR_19200
                rb.Text = rbUart19200.Text
                RadioData.ModemPrefs.ModemBaudRate = Modem_Baud_Rate.BR_19200
            Case Modem_Baud_Rate.Old_BR_9600
                rb.Text = rbUart9600.Text
                RadioData.ModemPrefs.ModemBaudRate = Modem_Baud_Rate.BR_9600
            Case Modem_Baud_Rate.Old_BR_4800
                rb.Text = rbUart4800.Text
                RadioData.ModemPrefs.ModemBaudRate = Modem_Baud_Rate.BR_4800
            Case Modem_Baud_Rate.Old_BR_2400
                rb.Text = rbUart2400.Text
                RadioData.ModemPrefs.ModemBaudRate = Modem_Baud_Rate.BR_2400
        End Select
        SaveBaudRate(rb)
        rb.Dispose()
        ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
        ProgressBar1.Refresh()

        'pwr on reset
        byteVal = outBuf(&H15C)
        ' Maps the image byte to a new code for RAM &H2CD: &H1 becomes 0, &HFF becomes 1 and &H0
        ' becomes 2. Any other byte sends nothing, and the RAM value stays as it was.
        Select Case byteVal
            Case &H1
                SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2CD, 4) & formattedHex(0, 2) & vbCr, 300)
            Case &HFF
                SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2CD, 4) & formattedHex(1, 2) & vbCr, 300)
            Case &H0
                SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2CD, 4) & formattedHex(2, 2) & vbCr, 300)
        End Select
        ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
        ProgressBar1.Refresh()

        'XMIT Total Time, XMIT Stagger Time, XMIT Stagger Percentage, TX Min On Time
        If AudioModel = True Then
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2D0, 4) & formattedHex(outBuf(&H15E), 2) & vbCr, 300) 'XMIT Total Time LSB
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2D1, 4) & formattedHex(outBuf(&H15F), 2) & vbCr, 300) 'XMIT Time MSB
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2D2, 4) & formattedHex(outBuf(&H160), 2) & vbCr, 300) 'XMIT Stagger LSB Time
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2D3, 4) & formattedHex(outBuf(&H161), 2) & vbCr, 300) 'XMIT Stagger MSB Time
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2D6, 4) & formattedHex(outBuf(&H164), 2) & vbCr, 300) 'XMIT Stagger Percent MSB
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2D7, 4) & formattedHex(outBuf(&H165), 2) & vbCr, 300) 'XMIT Stagger Percent LSB
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2D8, 4) & formattedHex(outBuf(&H166), 2) & vbCr, 300) 'XMIT Min On Time MSB
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2D9, 4) & formattedHex(outBuf(&H167), 2) & vbCr, 300) 'XMIT Min On Time LSB
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()

            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2E2, 4) & formattedHex(outBuf(&H179), 2) & vbCr, 300) 'CW Volume
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2E3, 4) & formattedHex(outBuf(&H17A), 2) & vbCr, 300) 'CW ID Transmit Interval
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2E4, 4) & formattedHex(outBuf(&H17B), 2) & vbCr, 300) 'CW Tone Freq MSB
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2E5, 4) & formattedHex(outBuf(&H17C), 2) & vbCr, 300) 'CW Tone Freq LSB
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()


            ' Bit 1 (&H2) of image byte &H177 becomes AckAftTX. UpdateProtocolCfg then rebuilds
            ' RP_ProtocolCfg from it and SyncMethod and writes the result to the radio.
            AckAftTX = IIf(outBuf(&H177) And &H2, True, False)
            UpdateProtocolCfg()
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()


            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2E8, 4) & formattedHex(outBuf(&H175), 2) & vbCr, 300) 'Repeater Protocol Timeout Time
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2E7, 4) & formattedHex(outBuf(&H178), 2) & vbCr, 300) 'Repeater Protocol Message Retry Limit
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()

            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2E9, 4) & formattedHex(outBuf(&H170), 2) & vbCr, 300) 'Hang Time Value
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()

            ' Copies image byte &H15D to RAM &H2EA without conversion.
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(&H2EA, 4) & formattedHex(outBuf(&H15D), 2) & vbCr, 300)
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Restores power settings, squelch thresholds and aux levels from outBuf. Power and squelch
    ''' are sent only during a full restore, and the routine always finishes with an EEPROM update.
    ''' </summary>
    Sub InitTuneInfo()
        Dim i As Integer
        Dim sqLevel As Single
        Dim cmdVal As String

        If full_restore = True Then
            ' Sends the high-power value for channel slots 0 and 1. Each slot starts
            ' SZ_CHANNEL_STRUCT bytes after the last, and its two bytes are read most significant
            ' first. The slot number is appended after the 4-character value.
            For i = 0 To 1
                cmdVal = hex2num(formattedHex(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + EE_PowHiOffset), 2) & formattedHex(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + EE_PowHiOffset + 1), 2))
                SendCmd(cmd_Hi_Power & formattedString(cmdVal, 4) & i & vbCr, 2, 2, 1) 'Part of code to fix Tx Freq Offset autocal
                ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
                ProgressBar1.Refresh()
            Next

            '*** corrected code added 4/21/06 ***
            cmdVal = formattedHex(outBuf(&H28F), 2) & formattedHex(outBuf(&H28E), 2)
            SendCmd(cmd_Wrt_RAM_w & formattedHexInt(Ram_COMNHIPWR, 4) & cmdVal & vbCr, 1, 2, 1) 'ADDED 4-21-06
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()

            For i = 0 To 1
                ' Same layout as the high-power loop, but read from EE_PowLowOffset and sent with
                ' cmd_Lo_Power.
                cmdVal = hex2num(formattedHex(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + EE_PowLowOffset), 2) & formattedHex(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + EE_PowLowOffset + 1), 2))
                SendCmd(cmd_Lo_Power & formattedString(cmdVal, 4) & i & vbCr, 2, 2, 1) 'Part of code to fix Rx Freq Offset autocal
                ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
                ProgressBar1.Refresh()
            Next

            '*** corrected code added 4/21/06 ***
            cmdVal = formattedHex(outBuf(&H28D), 2) & formattedHex(outBuf(&H28C), 2)
            SendCmd(cmd_Wrt_RAM_w & formattedHexInt(Ram_COMNLOPWR, 4) & cmdVal & vbCr, 1, 2, 1) 'ADDED 4-21-06
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
            ProgressBar1.Refresh()

            If AudioModel Then
                ' Stores the two threshold bytes in currAlignmentData before converting them, so
                ' the alignment data and the text box show the same raw value.
                currAlignmentData.CarDetOnSet(0, 0) = outBuf(&HD2)
                currAlignmentData.CarDetOnSet(0, 1) = outBuf(&HD2 + 1)
                sqLevel = (currAlignmentData.CarDetOnSet(0, 0) * 256) + currAlignmentData.CarDetOnSet(0, 1)
                ' Treats the two bytes as a 16-bit negative number in tenths. For bytes &HFF,&H9C,
                ' the raw value 65436 gives (65536 - 65436) * -1 / 10 = -10.
                sqLevel = (65536 - sqLevel) * -1 / 10
                rtbHiSq.Text = sqLevel.ToString
                UpdateHiSq()

                currAlignmentData.CarDetOffSet(0, 0) = outBuf(&HD4)
                currAlignmentData.CarDetOffSet(0, 1) = outBuf(&HD4 + 1)
                sqLevel = (currAlignmentData.CarDetOffSet(0, 0) * 256) + currAlignmentData.CarDetOffSet(0, 1)
                ' Uses the same conversion as the high threshold, applied to bytes &HD4 and &HD5.
                sqLevel = (65536 - sqLevel) * -1 / 10
                rtbLoSqSet.Text = sqLevel.ToString
                UpdateLoSqSet()
            End If
        End If

        If AudioModel = True Then
            ' A zero level is sent as the literal "000". Other values are padded to three
            ' characters by formattedString.
            If outBuf(&HC0) = 0 Then
                cmdVal = "000"
            Else
                cmdVal = formattedString(outBuf(&HC0), 3)
            End If
            SendCmd(cmd_Aux_In_Lvl & cmdVal & vbCr, 1, 2, 1)
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num


            If outBuf(&HC4) = 0 Then
                cmdVal = "000"
            Else
                cmdVal = formattedString(outBuf(&HC4), 3)
            End If
            SendCmd(cmd_Aux_Out_Lvl & cmdVal & vbCr, 1, 2, 1)
            ProgressBar1.Value = ProgressBar1.Value + ProgBar1Num
        End If

        ' Always sent, even when nothing above ran, so a call from the clone path commits whatever
        ' earlier routines wrote to RAM.
        SendChar(cmd_Update_EE, 500)
    End Sub

    Sub InitOldTuneInfo()
    End Sub
    
    ''' <summary>
    ''' Writes the radio's RAM contents to EEPROM. It first stops any transmission, then asks for
    ''' confirmation when a test-pattern mode is selected, and clears ChangesMade once the update
    ''' has been sent.
    ''' </summary>
    Private Sub CommitROM()
        If cmdTX_RX.Text = "Transmitting" Then
            ' cmdTX_RX_Click toggles the state, so calling it while the button reads
            ' "Transmitting" stops the transmission. The sender and e arguments are placeholder
            ' objects.
            Dim sender As New Object, e As New EventArgs
            cmdTX_RX_Click(sender, e)
        End If

        If TestPinMode = ModeProtocols.MODE_BER Or TestPinMode = ModeProtocols.MODE_TX_PACKET_GEN Or TestPinMode = ModeProtocols.MODE_SQUARE_GEN Or TestPinMode = ModeProtocols.MODE_TX_CARRIER Then
            ' Choosing No leaves ChangesMade and the cursor unchanged and sends nothing.
            If MsgBox("Modem Protocol is set to a Test Pattern. Do you want to Update Radio with a test pattern?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Modem Protocol") = MsgBoxResult.No Then Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Channel selection index 2 is forced before every EEPROM update on this path.
        If cmbSelectChan.SelectedIndex <> 2 Then cmbSelectChan.SelectedIndex = 2
        SendChar(cmd_Update_EE, 500)
        ChangesMade = 0
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes five 32-bit frequency points, 4 bytes apart, starting at EE_PwrTblFreq. The four Mid
    ''' slices are joined in their original order, so the payload is the full 8-digit hex string,
    ''' most significant byte first.
    ''' </summary>
    Private Sub WritePwrTblFreq()
        Dim i As Int16

        For i = 0 To 4
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(EE_PwrTblFreq + (i * 4), 4) & Mid(formattedHexInt(PwrTblFreq(i), 8), 1, 2) & Mid(formattedHexInt(PwrTblFreq(i), 8), 3, 2) & Mid(formattedHexInt(PwrTblFreq(i), 8), 5, 2) & Mid(formattedHexInt(PwrTblFreq(i), 8), 7, 2) & vbCr, 300)
        Next i

    End Sub

    ''' <summary>
    ''' Each of the 13 levels needs two commands. The index command must come before the value
    ''' command, because the value command carries no index.
    ''' </summary>
    Private Sub WritePwrTblLvl()
        Dim i As Int16
        For i = 0 To 12
            SendChar(cmd_Set_Pwr_Idx & formattedHexInt(i, 2) & vbCr, 300)
            SendChar(cmd_Set_Pwr_Ary_Val & formattedHexInt(PwrTblPwrLvl(i), 4) & vbCr, 300)
        Next i
    End Sub

    ''' <summary>
    ''' Sends the whole 5 x 13 pot grid, cell by cell.
    ''' </summary>
    Private Sub WritePwrTblPots()

        Dim FreqPnts As Int16
        Dim LevelPnts As Int16

        For FreqPnts = 0 To 4
            For LevelPnts = 0 To 12
                ' Cells past LastFreq or LastPower are zeroed in PwrTblPot itself before sending.
                ' With LastFreq = 2, rows 3 and 4 are sent as all zeros and stay zero afterwards.
                If FreqPnts >= LastFreq + 1 Or LevelPnts >= LastPower + 1 Then
                    PwrTblPot(FreqPnts, LevelPnts) = 0
                End If
                SendCmd(cmd_Wr_Pwr_Val & formattedHexInt(FreqPnts, 2) & formattedHexInt(LevelPnts, 2) & formattedHexInt(PwrTblPot(FreqPnts, LevelPnts), 2) & vbCr, 1, 2, 1)
            Next
        Next

    End Sub

    Private Sub cmdCommitROM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommitROM.Click
        ' Only tab 6 with alignment sub-tab 1 takes the power-table path. Every other tab commits
        ' through CommitROM.
        If tcMainIndex = 6 Then
            If tcAlign.SelectedIndex = 1 Then
                If cmdTX_RX.Text = "Transmitting" Then
                    cmdTX_RX_Click(sender, e)
                End If

                ' Resets and pings the link before the 65 pot writes.
                Comm.Reset()
                Comm.PingRadio()

                TempRamChan = 0
                WritePwrTblPots()

                SendChar(cmd_Update_EE, 500)

                ' Reading stays True while Load_PwrTbl runs. Handlers in this file that test
                ' Reading skip their RAM writes while it is set.
                Reading = True
                Load_PwrTbl()
                Reading = False
                ChangesMade = 0
                Me.Cursor = Cursors.Default
            Else
                If cmbSelectChan.SelectedIndex <> 2 Then cmbSelectChan.SelectedIndex = 2
                CommitROM()
            End If
        Else
            CommitROM()
        End If
    End Sub

    ''' <summary>
    ''' Pushes the on-screen RadioData into a connected radio of the same model, then reads the
    ''' radio back so the screen shows what was actually stored.
    ''' </summary>
    Private Sub cmdClone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClone.Click
        ' full_restore makes InitTuneInfo send power and squelch values as well as aux levels.
        full_restore = True

        ' Each progress step in the Init routines adds this amount to ProgressBar1.
        ProgBar1Num = 2
        If cmdTX_RX.Text = "Transmitting" Then
            cmdTX_RX_Click(sender, e)
        End If

        ' outBuf is filled here. Every Init routine below reads from it, so this must succeed
        ' before anything is sent.
        If Not CBool(Comm.RadioDataToOutbuf(RadioData, RadioType, ModelName, fwrev, MemMapId)) Then
            Beep()
            MsgBox(SaveDataErrorCheck, MsgBoxStyle.OkCancel, "Form System Error")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If PingRadio() = False Then
            ' An empty msgtext falls back to a generic "not detected" message. Otherwise the text
            ' and title set during the ping are shown.
            If msgtext = "" Then
                MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
                Exit Sub
            Else
                MsgBox(msgtext, MsgBoxStyle.Critical, msgtitle)
                Exit Sub
            End If
        End If

        SendChar(cmd_Rd_Model, 200)

        ' Compares three characters at position 13 of the model reply in Echo with the same
        ' positions in lblModel. Any difference stops the clone before anything is written.
        If Not Mid(Echo, 13, 3) = Mid(lblModel.Text, 13, 3) Then
            Beep()
            MsgBox("The radio cannot be cloned with this data.", MsgBoxStyle.Critical, "Incompatible Models")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        lblProg.Text = "Cloning radio from screen"
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        gbStatus.BringToFront()
        gbStatus.Visible = True
        ProgressBar1.Refresh()
        Me.Refresh()

        ' The order is fixed: channel data, then tuning, then settings.
        InitChnlInfo()
        InitTuneInfo()
        InitSettingInfo()

        ProgressBar1.Value = 100
        ProgressBar1.Refresh()
        ' A second EEPROM update after InitSettingInfo commits its RAM writes. Reset and ReadRadio
        ' then refresh the screen from the radio.
        SendChar(cmd_Update_EE, 500)
        Comm.Reset()
        ReadRadio()
        tcMain.SelectedIndex = 0
        gbStatus.Visible = False

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        checkport()
    End Sub
    ''' <summary>
    ''' Reads whatever has arrived on the port into Echo and appends it to rtbTerminal.
    ''' </summary>
    Sub checkport()
        Dim RxCount As Integer
        RxCount = SerialPort1.BytesToRead
        If RxCount > 0 Then
            Dim idlePolls As Integer
            Dim byteCount As Integer
            idlePolls = 0
            ' Loops until the byte count has stayed the same for 10 polls in a row, which is about
            ' 500 ms of silence. Any growth resets the count without sleeping.
            Do 'basically to let any remaining data in the serial register load into the buffer
                byteCount = SerialPort1.BytesToRead
                If byteCount > RxCount Then
                    RxCount = byteCount
                    idlePolls = 0
                Else
                    idlePolls = idlePolls + 1
                    System.Threading.Thread.Sleep(50)
                End If
            Loop Until idlePolls = 10

            Dim bytin(byteCount) As Byte


            ' Reads only the settled count. Bytes that arrive later wait for the next timer tick.
            SerialPort1.Read(bytin, 0, byteCount)

            ' Each byte becomes one character through Chr, so Echo holds the reply exactly as
            ' received.
            Echo = Chr(bytin(0))
            For i As Integer = 1 To byteCount - 1
                Echo = Echo & Chr(bytin(i))
            Next

            rtbTerminal.AppendText(Echo)
            rtbTerminal.ScrollToCaret()
        End If
    End Sub


    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' This is an event handler to look for data coming into the radio. 
        ' If we want the program to process data coming in directly, do it here.

    End Sub

    Private Sub SerialPort1_PinChanged(ByVal sender As Object, ByVal e As System.IO.Ports.SerialPinChangedEventArgs) Handles SerialPort1.PinChanged
        If e.EventType = IO.Ports.SerialPinChange.Break Then
            ' Nothing here changes EventType, so a break is only noted, not waited on.
        End If
    End Sub

    Private Sub SerialPort1_ErrorReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles SerialPort1.ErrorReceived
        ' Keeps closing and reopening the port, with 300 ms pauses, while the error type equals
        ' the code 64.
        Do While e.EventType = CType(64, IO.Ports.SerialError)
            SerialPort1.Close()
            System.Threading.Thread.Sleep(300)
            SerialPort1.Open()
            System.Threading.Thread.Sleep(300)
        Loop
    End Sub
    ''' <summary>
    ''' Each protocol button has a mirror button, named with a trailing 2, on a second panel.
    ''' Checking either one checks the other. The loop ends because setting Checked to a value it
    ''' already has raises no CheckedChanged.
    ''' </summary>
    Private Sub rbLowLatPro_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLowLatPro.CheckedChanged
        If rbLowLatPro.Checked = True Then
            gbRalredorProt.Visible = False
            gbProtocol2.Visible = False
            rbLowLatPro2.Checked = True
            TestPinMode = ModeProtocols.MODE_LOWLATPRO
            rbTXCarrierMode.Checked = False
            ' The label shows only the first 21 characters of the button text.
            lblModemProtocol.Text = Microsoft.VisualBasic.Left(rbLowLatPro.Text, 21)
            ' While Reading is True, the controls and TestPinMode are updated but nothing is sent.
            ' This keeps loading values from the radio from writing them straight back.
            If Reading = False Then
                UpdateRamProtocol()
            End If
        End If
    End Sub

    Private Sub rbLowLatPro2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLowLatPro2.CheckedChanged
        If rbLowLatPro2.Checked Then rbLowLatPro.Checked = True
    End Sub

    Private Sub rbStrProt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbStrProt.CheckedChanged
        If rbStrProt.Checked = True Then
            gbRalredorProt.Visible = False
            gbProtocol2.Visible = False
            rbStrProt2.Checked = True
            TestPinMode = ModeProtocols.MODE_VSP
            rbTXCarrierMode.Checked = False
            lblModemProtocol.Text = rbStrProt.Text
            If Reading = False Then
                UpdateRamProtocol()
            End If
        End If
    End Sub

    Private Sub rbStrProt2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbStrProt2.CheckedChanged
        If rbStrProt2.Checked Then rbStrProt.Checked = True
    End Sub

    Private Sub rbBER_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBER.CheckedChanged
        If rbBER.Checked = True Then
            gbRalredorProt.Visible = False
            gbProtocol2.Visible = False
            rbBER2.Checked = True
            TestPinMode = ModeProtocols.MODE_BER
            rbTXCarrierMode.Checked = False
            lblModemProtocol.Text = rbBER.Text
            If Reading = False Then
                UpdateRamProtocol()
            End If
        End If

    End Sub

    Private Sub rbBER2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBER2.CheckedChanged
        If rbBER2.Checked Then rbBER.Checked = True
    End Sub

    Private Sub rbRalredorProt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRalredorProt.CheckedChanged
        If rbRalredorProt.Checked = True Then
            ' Only this protocol shows gbRalredorProt and gbProtocol2; every other mode hides them.
            gbRalredorProt.Visible = True
            gbProtocol2.Visible = True
            rbRalredorProt2.Checked = True
            TestPinMode = ModeProtocols.MODE_RALREDOR_2_00
            rbTXCarrierMode.Checked = False
            lblModemProtocol.Text = rbRalredorProt.Text
            If Reading = False Then
                UpdateRamProtocol()
            End If
        End If
    End Sub

    Private Sub rbRalredorProt2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRalredorProt2.CheckedChanged
        If rbRalredorProt2.Checked Then rbRalredorProt.Checked = True
    End Sub

    Private Sub rbTestPinModePacket_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTestPinModePacket.CheckedChanged
        If rbTestPinModePacket.Checked = True Then
            TestPinMode = ModeProtocols.MODE_TX_PACKET_GEN
            gbRalredorProt.Visible = False
            gbProtocol2.Visible = False
            rbTestPinModePacket2.Checked = True
            rbTXCarrierMode.Checked = False
            lblModemProtocol.Text = rbTestPinModePacket.Text
            If Reading = False Then
                UpdateRamProtocol()
            End If
        End If
    End Sub

    Private Sub rbTestPinModePacket2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTestPinModePacket2.CheckedChanged
        If rbTestPinModePacket2.Checked Then rbTestPinModePacket.Checked = True
    End Sub

    Private Sub rbSQUARE_GEN_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSQUARE_GEN.CheckedChanged
        If rbSQUARE_GEN.Checked = True Then
            TestPinMode = ModeProtocols.MODE_SQUARE_GEN
            lblModemProtocol.Text = rbSQUARE_GEN.Text
            rbSQUARE_GEN2.Checked = True
            gbRalredorProt.Visible = False
            gbProtocol2.Visible = False
            rbTXCarrierMode.Checked = False
            If Reading = False Then
                UpdateRamProtocol()
            End If
        End If
    End Sub

    Private Sub rbSQUARE_GEN2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSQUARE_GEN2.CheckedChanged
        If rbSQUARE_GEN2.Checked Then rbSQUARE_GEN.Checked = True
    End Sub

    Private Sub rbTXCarrierMode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTXCarrierMode.CheckedChanged
        If rbTXCarrierMode.Checked = True Then
            TestPinMode = ModeProtocols.MODE_TX_CARRIER
            lblModemProtocol.Text = rbTXCarrierMode.Text
            rbTXCarrierMode2.Checked = True
            gbRalredorProt.Visible = False
            gbProtocol2.Visible = False
            If Reading = False Then
                UpdateRamProtocol()
            End If
        End If
    End Sub

    Private Sub rbTXCarrierMode2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTXCarrierMode2.CheckedChanged
        If rbTXCarrierMode2.Checked Then rbTXCarrierMode.Checked = True
    End Sub

    ''' <summary>
    ''' Writes TestPinMode to Ram_protocol, sets bit &amp;H800 in ChangesMade so the change counts
    ''' as pending, and records the mode in RadioData.
    ''' </summary>
    Private Sub UpdateRamProtocol()
        Me.Cursor = Cursors.WaitCursor

        SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_protocol, 4) & formattedHex(TestPinMode, 2) & vbCr, 300)

        ChangesMade = ChangesMade Or (&H800)
        RadioData.ModemPrefs.Protocol = TestPinMode

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The retry limit and timeout fields are enabled only when an acknowledgement is required, and
    ''' AckAftTX follows the checkbox.
    ''' </summary>
    Private Sub chkAckReqd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAckReqd.CheckedChanged
        If chkAckReqd.Checked = True Then
            AckAftTX = True
            rtbRP_MsgRtyLim.Enabled = True
            lblRetLim.Enabled = True
            rtbRP_TimeOutTime.Enabled = True
            lblTimeOutTime.Enabled = True
            lblAckReqd.Text = "Yes"
        Else
            AckAftTX = False
            rtbRP_MsgRtyLim.Enabled = False
            lblRetLim.Enabled = False
            rtbRP_TimeOutTime.Enabled = False
            lblTimeOutTime.Enabled = False
            lblAckReqd.Text = "Yes"
            lblAckReqd.Text = "No"
        End If
        If Reading = False Then
            UpdateProtocolCfg()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds RP_ProtocolCfg from scratch: bit 0 from SyncMethod and bit 1 from AckAftTX. With
    ''' both True the value is 3, sent as "03".
    ''' </summary>
    Private Sub UpdateProtocolCfg()
        Me.Cursor = Cursors.WaitCursor

        RadioData.ModemPrefs.RP_ProtocolCfg = 0
        If SyncMethod = True Then
            RadioData.ModemPrefs.RP_ProtocolCfg = RadioData.ModemPrefs.RP_ProtocolCfg Or &H1
        End If
        If AckAftTX = True Then
            RadioData.ModemPrefs.RP_ProtocolCfg = RadioData.ModemPrefs.RP_ProtocolCfg Or &H2
        End If
        ' While Init is True, the write uses cmd_Wrt_RAM_woRst instead of cmd_Wrt_RAM_w.
        If Init = True Then
            SendCmd(cmd_Wrt_RAM_woRst & formattedHexInt(Ram_RP_ProtocolCfg, 4) & formattedHex(RadioData.ModemPrefs.RP_ProtocolCfg, 2) & vbCr, 1, 2, 1) 'Repeater Protocol Config
        Else
            SendCmd(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_ProtocolCfg, 4) & formattedHex(RadioData.ModemPrefs.RP_ProtocolCfg, 2) & vbCr, 1, 2, 1) 'Repeater Protocol Config
        End If
        ChangesMade = ChangesMade Or (&H800)
        Me.Cursor = Cursors.Default
    End Sub

End Class
