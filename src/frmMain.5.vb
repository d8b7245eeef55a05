' Fills the form's channel, power-level and settings controls from the radio data held in the
' form's fields, and enables or disables them by channel and by mode. Load_Frequency_Data turns
' the ASCII digit rows of RadioData.ChanStruct into TX and RX frequency text, stores each as a
' number in FreqCh and rebuilds the channel selector list. The two power-table loaders and
' UpdateRNET read FreqCh column 0, and a channel whose value there is zero is shown as 0 or
' disabled. UpdateRNET holds the enable rules for RNET_Enabled, and both LoadHiPowerTable and
' Load_Frequency_Data end by calling it, so its states are the ones left on screen. LoadSettings
' copies each flag and enumerated setting into a radio button and a label that repeats that
' button's text.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Low-power levels for the two channels are shown only when the channel's TX value in FreqCh
    ''' is nonzero; otherwise both the label and the box show 0. The two PWRL entries for a channel
    ''' each go through formattedHex with width 2, are joined and passed to hex2num, and that result
    ''' is divided by 100, so a hex2num result of "1250" shows as 12.5. FreqCh is filled by
    ''' Load_Frequency_Data, so calling this earlier uses whatever FreqCh held before.
    ''' </summary>
    Public Sub LoadLowPowerTable()

        Dim lowPwrText As String ' temporary low power level variable 
        If FreqCh(0, 0) <> 0 Then
            lowPwrText = hex2num(formattedHex(currAlignmentData.PWRL(0, 0), 2) & formattedHex(currAlignmentData.PWRL(0, 1), 2))
            lblPWRLCh1.Text = CDbl(lowPwrText) / 100
            rtbPWRLCh1.Text = CDbl(lowPwrText) / 100
            rtbPWRLCh1.SelectionAlignment = HorizontalAlignment.Center
        Else
            lblPWRLCh1.Text = 0
            rtbPWRLCh1.Text = 0
            rtbPWRLCh1.SelectionAlignment = HorizontalAlignment.Center
        End If

        If FreqCh(1, 0) <> 0 Then
            lowPwrText = hex2num(formattedHex(currAlignmentData.PWRL(1, 0), 2) & formattedHex(currAlignmentData.PWRL(1, 1), 2))
            lblPWRLCh2.Text = CDbl(lowPwrText) / 100
            rtbPWRLCh2.Text = CDbl(lowPwrText) / 100
            rtbPWRLCh2.SelectionAlignment = HorizontalAlignment.Center
        Else
            lblPWRLCh2.Text = 0
            rtbPWRLCh2.Text = 0
            rtbPWRLCh2.SelectionAlignment = HorizontalAlignment.Center
        End If

    End Sub

    ''' <summary>
    ''' Decodes PWRH the same way LoadLowPowerTable decodes PWRL, and also enables a channel's
    ''' high-power box only when that channel has a TX value. UpdateRNET, called at the end, sets
    ''' the Enabled state of the same boxes again under the mode rules, and its result is what
    ''' stays.
    ''' </summary>
    Public Sub LoadHiPowerTable()

        Dim hiPwrText As String ' temporary high power level variable 

        If FreqCh(0, 0) <> 0 Then
            hiPwrText = hex2num(formattedHex(currAlignmentData.PWRH(0, 0), 2) & formattedHex(currAlignmentData.PWRH(0, 1), 2))
            lblPWRHCh1.Text = CDbl(hiPwrText) / 100
            rtbPWRHCh1.Text = CDbl(hiPwrText) / 100
            rtbPWRHCh1.SelectionAlignment = HorizontalAlignment.Center
            rtbPWRHCh1.Enabled = True
        Else
            lblPWRHCh1.Text = 0
            rtbPWRHCh1.Text = 0
            rtbPWRHCh1.SelectionAlignment = HorizontalAlignment.Center
            rtbPWRHCh1.Enabled = False
        End If
        If FreqCh(1, 0) <> 0 Then
            hiPwrText = hex2num(formattedHex(currAlignmentData.PWRH(1, 0), 2) & formattedHex(currAlignmentData.PWRH(1, 1), 2))
            lblPWRHCh2.Text = CDbl(hiPwrText) / 100
            rtbPWRHCh2.Text = CDbl(hiPwrText) / 100
            rtbPWRHCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbPWRHCh2.Enabled = True
        Else
            lblPWRHCh2.Text = 0
            rtbPWRHCh2.Text = 0
            rtbPWRHCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbPWRHCh2.Enabled = False
        End If
        'Check RNET mode
        UpdateRNET()
    End Sub

    ''' <summary>
    ''' After this runs the selector list holds five items in this order: channel 1, channel 2,
    ''' hardware control, lower edge, upper edge.
    ''' </summary>
    Public Sub Load_Frequency_Data()
        ' With On Error Resume Next a statement that raises an error is skipped and the method
        ' carries on, so a non-digit byte that makes CLng fail leaves that FreqCh entry at its
        ' earlier value while the text is still built by Val and Format.
        On Error Resume Next
        Dim tempstr, edgeFreqText As String
        Dim Freq As Long
        Dim RXFreqText, TXFreqText As String

        Dim FreqFormat As String

        If VHFmodel Then
            FreqFormat = "###.000000"
        Else
            FreqFormat = "###.000000"
        End If

        ' Clearing first stops repeated loads from appending a second set of entries.
        cmbSelectChan.Items.Clear()

        For ch = 0 To 1
            ' Each channel row holds ASCII digits: bytes 0 to 8 are the TX frequency and bytes 9
            ' to 17 the RX frequency. 48 is the character "0", so a frequency whose first three
            ' digits are all "0" is shown as dashes and its FreqCh is zero.
            If RadioData.ChanStruct(ch, 0) = 48 And RadioData.ChanStruct(ch, 1) = 48 And RadioData.ChanStruct(ch, 2) = 48 Then
                TXFreqText = "---.------"
                FreqCh(ch, 0) = 0
            Else
                ' The nine digits split as three before the decimal point and six after, so
                ' "451025000" shows as 451.025000.
                tempstr = Chr(RadioData.ChanStruct(ch, 0)) & Chr(RadioData.ChanStruct(ch, 1)) & Chr(RadioData.ChanStruct(ch, 2)) & Chr(RadioData.ChanStruct(ch, 3)) & Chr(RadioData.ChanStruct(ch, 4)) & Chr(RadioData.ChanStruct(ch, 5)) & Chr(RadioData.ChanStruct(ch, 6)) & Chr(RadioData.ChanStruct(ch, 7)) & Chr(RadioData.ChanStruct(ch, 8))
                ' FreqCh keeps all nine digits as one whole number, 451025000 for the example
                ' above. A zero here is what the power loaders and UpdateRNET treat as a channel
                ' with no TX frequency.
                FreqCh(ch, 0) = CLng(tempstr)
                ' Val of "451.025000" is 451.025, and the format string pads it to six decimal
                ' places.
                TXFreqText = Format(Val(Mid(tempstr, 1, 3) & "." & Mid(tempstr, 4)), FreqFormat)
            End If 'If chanstruct = zero

            If RadioData.ChanStruct(ch, 9) = 48 And RadioData.ChanStruct(ch, 10) = 48 And RadioData.ChanStruct(ch, 11) = 48 Then
                RXFreqText = "---.------"
                FreqCh(ch, 1) = 0
            Else
                tempstr = Chr(RadioData.ChanStruct(ch, 9)) & Chr(RadioData.ChanStruct(ch, 10)) & Chr(RadioData.ChanStruct(ch, 11)) & Chr(RadioData.ChanStruct(ch, 12)) & Chr(RadioData.ChanStruct(ch, 13)) & Chr(RadioData.ChanStruct(ch, 14)) & Chr(RadioData.ChanStruct(ch, 15)) & Chr(RadioData.ChanStruct(ch, 16)) & Chr(RadioData.ChanStruct(ch, 17))
                ' The RX value is stored in column 1; the enable and power logic in this file
                ' reads only column 0.
                FreqCh(ch, 1) = CLng(tempstr)

                RXFreqText = Format(Val(Mid(tempstr, 1, 3) & "." & Mid(tempstr, 4)), FreqFormat)
            End If 'if chanstructlsb =zero

            Select Case ch
                Case 0
                    rtbTXFreq_1.Text = TXFreqText
                    rtbRXFreq_1.Text = RXFreqText
                    rtbTXFreq_1.SelectionAlignment = HorizontalAlignment.Center
                    rtbRXFreq_1.SelectionAlignment = HorizontalAlignment.Center
                    lblTXFreq_1.Text = TXFreqText
                    lblRXFreq_1.Text = RXFreqText

                Case 1
                    rtbTXFreq_2.Text = TXFreqText
                    rtbRXFreq_2.Text = RXFreqText
                    rtbTXFreq_2.SelectionAlignment = HorizontalAlignment.Center
                    rtbRXFreq_2.SelectionAlignment = HorizontalAlignment.Center
                    lblTXFreq_2.Text = TXFreqText
                    lblRXFreq_2.Text = RXFreqText
            End Select

            ' With the example frequencies the entry reads "Channel 1    TX:   451.025000 MHz,
            ' RX:  ..." with the RX text in the same form.
            cmbSelectChan.Items.Add("Channel " & CStr(ch + 1) & "    TX:   " & TXFreqText & " MHz,    RX:  " & RXFreqText & " MHz")

        Next
        cmbSelectChan.Items.Add("Channel Controlled by Hardware")

        'Obtain alignment edge frequencies
        'Low edge frequency: 
        edgeFreqText = RadioData.ReadOnlys.RADFRQL 'Read in kHz

        ' Scaling by 100000 and adding 75 gives a whole number whose remainders against 625 and
        ' 500 choose the step. For "450.00625" Freq is 45000700: divided by 625 it gives 72001
        ' with remainder 75, divided by 500 it gives 90001 with remainder 200.
        Freq = Val(edgeFreqText) * 1000 * 100 + 75

        Dim div1, div2, mod1, mod2 As Long

        div1 = Freq \ 625
        div2 = Freq \ 500
        mod1 = Freq - div1 * 625
        mod2 = Freq - div2 * 500

        ' edgeFreq is a Long, so each assignment rounds to a whole number. The first rounds the
        ' step count and the second rounds the value scaled back by 1000, so the edge always shows
        ' as a whole number followed by .00000. The same variable is reused for the upper edge.
        Dim edgeFreq As Long
        ' The smaller remainder picks the step, so 75 against 200 chooses 6.25. Equal remainders
        ' choose 5; for "450" both remainders are 75.
        If mod1 < mod2 Then
            ' For "450.00625" this is 450006.25 / 6.25 = 72001 steps, and the next line gives
            ' 72001 * 6.25 / 1000 = 450.00625, which the Long holds as 450.
            edgeFreq = (Val(edgeFreqText) * 1000) / 6.25
            edgeFreq = edgeFreq * 6.25 / 1000
        Else
            edgeFreq = (Val(edgeFreqText) * 1000) / 5
            edgeFreq = edgeFreq * 5 / 1000
        End If

        cmbSelectChan.Items.Add("Lower Edge Alignment Frequency " & Format(edgeFreq, "###.00000") & " MHz")

        ' The upper edge goes through the same steps, starting from RADFRQH.
        edgeFreqText = RadioData.ReadOnlys.RADFRQH
        Freq = Val(edgeFreqText) * 1000 * 100 + 75

        div1 = Freq \ 625
        div2 = Freq \ 500
        mod1 = Freq - div1 * 625
        mod2 = Freq - div2 * 500

        If mod1 < mod2 Then
            edgeFreq = (Val(edgeFreqText) * 1000) / 6.25
            edgeFreq = edgeFreq * 6.25 / 1000
        Else
            edgeFreq = (Val(edgeFreqText) * 1000) / 5
            edgeFreq = edgeFreq * 5 / 1000
        End If

        cmbSelectChan.Items.Add("Upper Edge Alignment Frequency " & Format(edgeFreq, "###.00000") & " MHz")

        ' Both limits are divided by 1,000,000, so 450000000 and 470000000 give "450 - 470 MHz".
        ' The same text is then appended to FreqToolTipText for all four frequency boxes.
        lblFreqRange.Text = CStr(RadioData.ReadOnlys.FREQLOWLIM / 1000000) & " - " & CStr(RadioData.ReadOnlys.FREQHILIM / 1000000) & " MHz"
        Dim RangeToolTipText As String = FreqToolTipText & lblFreqRange.Text

        ToolTip1.SetToolTip(rtbTXFreq_1, RangeToolTipText)
        ToolTip1.SetToolTip(rtbRXFreq_1, RangeToolTipText)
        ToolTip1.SetToolTip(rtbTXFreq_2, RangeToolTipText)
        ToolTip1.SetToolTip(rtbRXFreq_2, RangeToolTipText)

        ' Set after the list is built so the hardware-control entry is the one shown after every
        ' load.
        cmbSelectChan.Text = "Channel Controlled by Hardware"
        ' Called here so the enable states follow the FreqCh values parsed above.
        UpdateRNET()
        Exit Sub

        'Error trap
        MsgBox("Error Loading form data for Input " & Str(ChanIndex) & ".", 0, "Form System Error")

    End Sub

    ''' <summary>
    ''' When RNET_Enabled is set, the common low-power group and both channels' low-power controls
    ''' are disabled and channel 2 is available. When it is clear, common low power and channel 1
    ''' low power are enabled and every channel 2 control, frequency boxes included, is disabled. In
    ''' either mode a channel whose FreqCh TX value is 0 keeps its frequency boxes enabled but has
    ''' its per-channel value, deviation, modulation balance and power controls disabled.
    ''' </summary>
    Private Sub UpdateRNET()

        If RNET_Enabled Then
            lblPWRLCh.Enabled = False
            gbCOMNLOPWR.Enabled = False
            lblPWRLCh0.Enabled = False

            ' Controls are first enabled and the zero-frequency check then turns some back off, so
            ' that check has to stay after these assignments.
            rtbTXFreq_1.Enabled = True
            rtbRXFreq_1.Enabled = True
            lblTXFreq_1.Enabled = True
            lblRXFreq_1.Enabled = True
            lblFrCh1a.Enabled = True
            lblPerChVal1.Enabled = True
            lblSumPerChVal1.Enabled = True
            rtbDevCh1.Enabled = True
            lblDevCh1.Enabled = True
            rtbMODBALCh1.Enabled = True
            lblMODBALCh1.Enabled = True
            rtbPWRLCh1.Enabled = False
            lblPWRLCh1.Enabled = False
            rtbPWRHCh1.Enabled = True
            lblPWRHCh1.Enabled = True
            If FreqCh(0, 0) = 0 Then
                lblPerChVal1.Enabled = False
                lblSumPerChVal1.Enabled = False
                rtbDevCh1.Enabled = False
                lblDevCh1.Enabled = False
                rtbMODBALCh1.Enabled = False
                lblMODBALCh1.Enabled = False
                rtbPWRHCh1.Enabled = False
                lblPWRHCh1.Enabled = False
                rtbPWRLCh1.Enabled = False
                lblPWRLCh1.Enabled = False
            End If
            rtbTXFreq_2.Enabled = True
            rtbRXFreq_2.Enabled = True
            lblTXFreq_2.Enabled = True
            lblRXFreq_2.Enabled = True
            lblFrCh2a.Enabled = True
            lblPerChVal2.Enabled = True
            lblSumPerChVal2.Enabled = True
            rtbDevCh2.Enabled = True
            lblDevCh2.Enabled = True
            rtbMODBALCh2.Enabled = True
            lblMODBALCh2.Enabled = True


            rtbPWRLCh2.Enabled = False
            lblPWRLCh2.Enabled = False

            rtbPWRHCh2.Enabled = True
            lblPWRHCh2.Enabled = True
            ' Channel 2 gets the same zero-frequency rule as channel 1 in this mode, using
            ' FreqCh(1, 0).
            If FreqCh(1, 0) = 0 Then
                lblPerChVal2.Enabled = False
                lblSumPerChVal2.Enabled = False
                rtbDevCh2.Enabled = False
                lblDevCh2.Enabled = False
                rtbMODBALCh2.Enabled = False
                lblMODBALCh2.Enabled = False
                rtbPWRHCh2.Enabled = False
                lblPWRHCh2.Enabled = False
                rtbPWRLCh2.Enabled = False
                lblPWRLCh2.Enabled = False
            End If
        Else
            lblPWRLCh.Enabled = True
            gbCOMNLOPWR.Enabled = True
            lblPWRLCh0.Enabled = True
            rtbTXFreq_1.Enabled = True
            rtbRXFreq_1.Enabled = True
            lblTXFreq_1.Enabled = True
            lblRXFreq_1.Enabled = True
            lblFrCh1a.Enabled = True
            lblPerChVal1.Enabled = True
            lblSumPerChVal1.Enabled = True
            rtbDevCh1.Enabled = True
            lblDevCh1.Enabled = True
            rtbMODBALCh1.Enabled = True
            lblMODBALCh1.Enabled = True
            rtbPWRLCh1.Enabled = True
            lblPWRLCh1.Enabled = True
            rtbPWRHCh1.Enabled = True
            lblPWRHCh1.Enabled = True
            ' In this mode the zero-frequency rule is applied only to channel 1, because every
            ' channel 2 control is disabled below regardless of its frequency.
            If FreqCh(0, 0) = 0 Then
                lblPerChVal1.Enabled = False
                lblSumPerChVal1.Enabled = False
                rtbDevCh1.Enabled = False
                lblDevCh1.Enabled = False
                rtbMODBALCh1.Enabled = False
                lblMODBALCh1.Enabled = False
                rtbPWRLCh1.Enabled = False
                lblPWRLCh1.Enabled = False
                rtbPWRHCh1.Enabled = False
                lblPWRHCh1.Enabled = False
            End If
            rtbTXFreq_2.Enabled = False
            rtbRXFreq_2.Enabled = False
            lblTXFreq_2.Enabled = False
            lblRXFreq_2.Enabled = False
            lblFrCh2a.Enabled = False
            lblPerChVal2.Enabled = False
            lblSumPerChVal2.Enabled = False
            rtbDevCh2.Enabled = False
            lblDevCh2.Enabled = False
            rtbMODBALCh2.Enabled = False
            lblMODBALCh2.Enabled = False
            rtbPWRLCh2.Enabled = False
            lblPWRLCh2.Enabled = False
            rtbPWRLCh2.Enabled = False
            lblPWRHCh2.Enabled = False
            lblPerChVal2.Enabled = False
            lblSumPerChVal2.Enabled = False
            rtbDevCh2.Enabled = False
            lblDevCh2.Enabled = False
            rtbMODBALCh2.Enabled = False
            lblMODBALCh2.Enabled = False
            rtbPWRLCh2.Enabled = False
            lblPWRLCh2.Enabled = False
            rtbPWRHCh2.Enabled = False
            lblPWRHCh2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each If or Select picks one radio button of a group and copies its text to the matching
    ''' label. Checking a radio button clears the others in its container, so only one of each pair
    ''' is left checked.
    ''' </summary>
    Public Sub LoadSettings()
        If RNET_Enabled Then
            rbRNET.Checked = True
            lblRNET.Text = rbRNET.Text
        Else
            rbHiLoPwr.Checked = True
            lblRNET.Text = rbHiLoPwr.Text
        End If

        ' A True flag selects the Flat button here and in the TX pair that follows. For carrier
        ' detect and PTT polarity a True flag selects the Lo button.
        If RXDef_En Then
            rbRXFlat.Checked = True
            lblRXDeEmph.Text = rbRXFlat.Text
        Else
            rbRXDE.Checked = True
            lblRXDeEmph.Text = rbRXDE.Text
        End If
        If TX_PreEmph_En Then
            rbTXFlat.Checked = True
            lblTXPreEmph.Text = rbTXFlat.Text
        Else
            rbTXPre.Checked = True
            lblTXPreEmph.Text = rbTXPre.Text
        End If
        If RX_SQ_En Then
            rbSQ_En_On.Checked = True
            lblSqEn.Text = rbSQ_En_On.Text
        Else
            rbSQ_En_Off.Checked = True
            lblSqEn.Text = rbSQ_En_Off.Text
        End If

        If BCLO_En Then
            rbBCLO_On.Checked = True
            BCLO_.Text = rbBCLO_On.Text
        Else
            rbBCLO_Off.Checked = True
            BCLO_.Text = rbBCLO_Off.Text
        End If

        If CarDetPolOut Then
            rbCarDetLo.Checked = True
            lblCarDetPolOut.Text = rbCarDetLo.Text
        Else
            rbCarDetHi.Checked = True
            lblCarDetPolOut.Text = rbCarDetHi.Text
        End If
        If PTT_Pol Then
            rbPTT_Pol_Lo.Checked = True
            lblPTT_Pol.Text = rbPTT_Pol_Lo.Text
        Else
            rbPTT_Pol_Hi.Checked = True
            lblPTT_Pol.Text = rbPTT_Pol_Hi.Text
        End If


        ' TX_TimeOut goes through CStr and then CDbl, so any value whose text reads as 0 turns the
        ' timer off and leaves the box empty and disabled. A value of 30 shows "30" in the box and
        ' "30 sec" on the label.
        If CDbl(CStr(TX_TimeOut)) = 0 Then
            rtbTXTimeOut.Text = ""
            rbTXTimerOff.Checked = True
            lblTXTimer.Text = rbTXTimerOff.Text
            rtbTXTimeOut.Enabled = False
        Else
            rtbTXTimeOut.Text = TX_TimeOut
            rtbTXTimeOut.SelectionAlignment = HorizontalAlignment.Center
            rbTXTimerOn.Checked = True
            lblTXTimer.Text = rtbTXTimeOut.Text & " sec"
            rtbTXTimeOut.Enabled = True
        End If


        ' The red group is re-enabled on every call, so a disable left by an earlier Power_ON
        ' green setting does not stay once that setting changes.
        gbRedLed.Enabled = True

        ' Only Off and TX are matched; any other value leaves the previous red selection and label
        ' in place.
        Select Case RedLedCntl
            Case eRedLedCntl.Off
                rbRdOff.Checked = True
                lblRedLed.Text = rbRdOff.Text
            Case eRedLedCntl.TX
                rbTX.Checked = True
                lblRedLed.Text = rbTX.Text
        End Select

        ' This block runs after the red one, so Power_ON replaces whatever red choice was just
        ' shown: it forces Off and disables the red group.
        Select Case GreenLedCntl
            Case eGreenLedCntl.Off
                rbGrOFF.Checked = True
                lblGreenLed.Text = rbGrOFF.Text
            Case eGreenLedCntl.Power_ON
                rbPowerOn.Checked = True
                lblGreenLed.Text = rbPowerOn.Text
                rbRdOff.Checked = True
                lblRedLed.Text = rbRdOff.Text
                gbRedLed.Enabled = False
            Case eGreenLedCntl.CarDet
                rbCarDet.Checked = True
                lblGreenLed.Text = rbCarDet.Text
            Case eGreenLedCntl.RXSynth_Lock
                rbRXSynthLock.Checked = True
                lblGreenLed.Text = rbRXSynthLock.Text
            Case eGreenLedCntl.RXData
                rbRXData.Checked = True
                lblGreenLed.Text = rbRXData.Text
        End Select


        'Modem Prefs
        ' A baud rate outside the listed values leaves the previous selection and label in place.
        Select Case RadioData.ModemPrefs.ModemBaudRate
            Case Modem_Baud_Rate.BR_38400
                rbUart38400.Checked = True
                lblUart.Text = rbUart38400.Text
            Case Modem_Baud_Rate.BR_19200
                rbUart19200.Checked = True
                lblUart.Text = rbUart19200.Text
            Case Modem_Baud_Rate.BR_9600
                rbUart9600.Checked = True
                lblUart.Text = rbUart9600.Text
            Case Modem_Baud_Rate.BR_4800
                rbUart4800.Checked = True
                lblUart.Text = rbUart4800.Text
            Case Modem_Baud_Rate.BR_2400
                rbUart2400.Checked = True
                lblUart.Text = rbUart2400.Text
        End Select

        ' As with the baud rate, a mode outside the three listed leaves the earlier selection and
        ' label in place.
        Select Case RadioData.ModemPrefs.FlowControl
            Case FlowCntlModes.MODE_FC_NONE
                rbFloCntlNone.Checked = True
                lblFloCntl.Text = rbFloCntlNone.Text
            Case FlowCntlModes.MODE_CTS_RTS
                rbFloCntlHw.Checked = True
                lblFloCntl.Text = rbFloCntlHw.Text
            Case FlowCntlModes.MODE_XON_XOFF
                rbFloCntlXonXoff.Checked = True
                lblFloCntl.Text = rbFloCntlXonXoff.Text
        End Select

    End Sub

End Class
