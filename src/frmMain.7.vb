' Filters keystrokes in the main form's numeric fields, moves the radio between channels, and
' toggles its transmit and squelch states. Commands go to the radio through SendCmd. Several
' pieces of state are shared across these handlers. OldValue and MyLength let a refused entry be
' undone. TempRamChan and LastChannel record which RAM and which combo entry the radio was last
' set to. The captions of cmdTX_RX and cmdMonitor serve as the on/off state. The channel and
' monitor handlers first call the TX/RX handler to un-key the transmitter whenever its caption
' reads "Transmitting".
Imports System.IO.Ports
Imports System.Threading
Imports DTXM2_PCPS.TuningComm
Imports DTXM2_PCPS.Structures

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    'First function called by user typed field on main screen
    Public Function EnterKeypress(ByRef sender As Object, ByRef e As KeyPressEventArgs) As Boolean

        ' Defaults to True. Only an Enter whose value CompareMinMaxRTB refuses makes this return
        ' False, so the caller can tell a rejected commit from any other key.
        EnterKeypress = True

        ' The controls are grouped by name. The two common power boxes and every per-channel power
        ' box (names containing rtbPWRLCh or rtbPWRHCh) take unsigned decimal numbers.
        If sender.name = "rtbCOMNHIPWR" _
            Or sender.name = "rtbCOMNLOPWR" _
            Or InStr(sender.name, "rtbPWRLCh") > 0 _
            Or InStr(sender.name, "rtbPWRHCh") > 0 Then
            ' Setting KeyChar to Chr(0) discards the key. Backspace passes through, and so does
            ' Enter unless its value is refused.
            If e.KeyChar = Chr(32) Then
                e.KeyChar = Chr(0)
            ElseIf e.KeyChar = Chr(27) Then 'Esc
                e.KeyChar = Chr(0)
                sender.text = OldValue
                sender.SelectionAlignment = HorizontalAlignment.Center
            ElseIf e.KeyChar = Chr(Keys.Back) Then 'backspace
            ElseIf e.KeyChar = Chr(Keys.Enter) Then
                'If not in range undo change and exit
                If CompareMinMaxRTB(sender) Then
                Else
                    ' Rejected value: restore the old text and length limit, reselect it all so
                    ' the next typing replaces it, and discard the Enter.
                    sender.Text = OldValue
                    sender.MaxLength = MyLength
                    sender.focus()
                    sender.select(0, sender.text.Length)
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    e.KeyChar = Chr(0)
                    EnterKeypress = False
                End If
            ElseIf InStr("0123456789.", e.KeyChar) > 0 Then
                ' A second decimal point is dropped. For example, with "12.5" already in the box,
                ' typing '.' is discarded.
                If e.KeyChar = Chr(46) And InStr(1, sender.Text, Chr(46), vbTextCompare) <> 0 Then 'If there already is a '.'
                    e.KeyChar = Chr(0)
                End If
            Else
                e.KeyChar = Chr(0)
            End If

        ElseIf sender.name = "rtbHiSq" _
            Or sender.name = "rtbLoSqSet" _
            Or sender.name = "rtbCD_CAL_HI" _
            Or sender.name = "rtbCD_CAL_LOW" Then
            ' The squelch and CD calibration boxes also accept '-' and are steered towards holding
            ' a negative number.
            If e.KeyChar = Chr(32) Then
                e.KeyChar = Chr(0)
            ElseIf e.KeyChar = Chr(27) Then 'Esc
                e.KeyChar = Chr(0)
                sender.text = OldValue
            ElseIf e.KeyChar = Chr(Keys.Back) Then 'backspace
            ElseIf e.KeyChar = Chr(Keys.Enter) Then
                'If not in range undo change and exit
                If CompareMinMaxRTB(sender) Then
                Else
                    sender.Text = OldValue
                    sender.MaxLength = MyLength
                    sender.focus()
                    sender.select(0, sender.text.Length)
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    e.KeyChar = Chr(0)
                    EnterKeypress = False
                End If
            ElseIf InStr("0123456789.-", e.KeyChar) > 0 Then
                ' A digit or '.' typed while the text has no sign gets a '-' put in front of the
                ' text, then is appended by hand, and the key itself is discarded so it is not
                ' entered twice. For example, "12" plus '3' becomes "-123", and an empty box plus
                ' '5' becomes "-5".
                If (Not (e.KeyChar = Chr(45)) And InStr(1, sender.Text, Chr(45), vbTextCompare) = 0) Then
                    sender.Text = Chr(45) & sender.Text
                    sender.AppendText(e.KeyChar)
                    e.KeyChar = Chr(0)
                ElseIf (e.KeyChar = Chr(45) And InStr(1, sender.Text, Chr(45), vbTextCompare) <> 0) Then
                    ' Typing '-' when the text already holds one clears the box. The '-' key
                    ' itself is not discarded, so the box is left holding just the sign.
                    sender.Text = ""
                End If
            Else
                e.KeyChar = Chr(0)
            End If

        Else
            ' Every other field takes whole numbers only, with no sign or decimal point.
            If e.KeyChar = Chr(32) Then
                e.KeyChar = Chr(0)
            ElseIf e.KeyChar = Chr(27) Then 'Esc
                e.KeyChar = Chr(0)
                sender.text = OldValue
                sender.SelectionAlignment = HorizontalAlignment.Center
            ElseIf e.KeyChar = Chr(Keys.Back) Then 'backspace
            ElseIf e.KeyChar = Chr(Keys.Enter) Then
                'If not in range undo change and exit
                If CompareMinMaxRTB(sender) Then
                Else
                    sender.Text = OldValue
                    sender.MaxLength = MyLength
                    sender.focus()
                    sender.select(0, sender.text.Length)
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    e.KeyChar = Chr(0)
                    EnterKeypress = False
                End If
            ElseIf InStr("0123456789", e.KeyChar) > 0 Then
            Else
                e.KeyChar = Chr(0)
            End If
        End If


    End Function

    ''' <summary>
    ''' Rewrites the combo entry for the 1-based ChanIndex at list position ChanIndex - 1, which is
    ''' also the FreqCh row it reads. It removes and reinserts the entry so the label shows the
    ''' current TX and RX frequencies.
    ''' </summary>
    Private Sub UpdateChanCmbo()
        cmbSelectChan.Items.RemoveAt(ChanIndex - 1)
        ' FreqCh holds hertz and is shown in MHz to six decimals. For example, 451250000 becomes
        ' "451.250000 MHz".
        cmbSelectChan.Items.Insert(ChanIndex - 1, "Channel " & ChanIndex & _
                                     "    TX:   " & Format(FreqCh(ChanIndex - 1, Sec.Transmit) / 1000000, "000.000000") & " MHz" & _
                                     ",    RX:  " & Format(FreqCh(ChanIndex - 1, Sec.Receive) / 1000000, "000.000000") & " MHz")
    End Sub

    ''' <summary>
    ''' Retunes the radio to the chosen entry. Index 2 returns to the radio's own RAM channel, index
    ''' 3 sets the low band edge, index 4 sets the high band edge, and any other index loads that
    ''' FreqCh row into temporary RAM. While Reading is set, nothing is sent.
    ''' </summary>
    Private Sub cmbSelectChan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSelectChan.SelectedIndexChanged
        Dim freqHz As String

        'Cancel running changes if needed
        If Reading Then

        Else
            ' The transmitter is un-keyed before any retuning.
            If cmdTX_RX.Text = "Transmitting" Then
                cmdTX_RX_Click(sender, e)
            End If

            ' The custom balance/deviation check runs only when arriving at index 3 or 4 from some
            ' other entry, so moving between 3 and 4 skips it. Restoring LastChannel on cancel
            ' raises this handler again for that entry.
            If LastChannel <> 3 And LastChannel <> 4 And (cmbSelectChan.SelectedIndex = 3 Or cmbSelectChan.SelectedIndex = 4) Then
                If Not Check4CustBalDev() Then
                    cmbSelectChan.SelectedIndex = LastChannel
                    Exit Sub
                End If
            End If

            Select Case cmbSelectChan.SelectedIndex
                Case 2
                    If Not TempRamChan = 0 Then
                        Me.Cursor = Cursors.WaitCursor
                        ' cmd_En_Ram is sent only when temporary RAM is in use. Choosing 2 again
                        ' while already there sends nothing.
                        SendCmd(cmd_En_Ram, 1, 2, 1)
                        EdgeAlignDisable()
                        TempRamChan = 0
                        LastChannel = 2
                        gbAALBE.Enabled = False
                        gbAAUBE.Enabled = False
                        UpdateRNET()
                    End If

                Case 3
                    'TX RX Load If Save
                    Me.Cursor = Cursors.WaitCursor
                    ' Temporary RAM is enabled only on the first move away from entry 2. After
                    ' that, only the frequencies are rewritten.
                    If TempRamChan = 0 Then SendCmd(cmd_En_Tmp_Ram, 1, 2, 1)
                    ' RADFRQL is in MHz and is turned into a hertz string. For example, "450.5"
                    ' becomes "450500000". The same value is written with the "t" suffix for
                    ' transmit and the "r" suffix for receive.
                    freqHz = CStr(CDbl(RadioData.ReadOnlys.RADFRQL) * 1000000)
                    SendCmd(cmd_Wrt_Freq & freqHz & "t" & vbCr, 1, 2, 1)
                    SendCmd(cmd_Wrt_Freq & freqHz & "r" & vbCr, 1, 2, 1)
                    ' TempRamChan is 0 on the RAM channel, 1 at the low edge, and 2 at the high
                    ' edge or a FreqCh channel. Only zero versus nonzero is tested here.
                    TempRamChan = 1
                    LastChannel = 3
                    gbAALBE.Enabled = True
                    gbAAUBE.Enabled = False
                    EdgeAlignEnable()
                Case 4
                    Me.Cursor = Cursors.WaitCursor
                    If TempRamChan = 0 Then SendCmd(cmd_En_Tmp_Ram, 1, 2, 1)
                    freqHz = CStr(CDbl(RadioData.ReadOnlys.RADFRQH) * 1000000)
                    SendCmd(cmd_Wrt_Freq & freqHz & "t" & vbCr, 1, 2, 1)
                    SendCmd(cmd_Wrt_Freq & freqHz & "r" & vbCr, 1, 2, 1)
                    TempRamChan = 2
                    LastChannel = 4
                    gbAALBE.Enabled = False
                    gbAAUBE.Enabled = True
                    EdgeAlignEnable()
                Case Else
                    ' A row whose TX and RX are both 0 counts as empty. Setting index 2 below
                    ' raises this handler again for the RAM channel.
                    If FreqCh(cmbSelectChan.SelectedIndex, Sec.Transmit) = 0 And FreqCh(cmbSelectChan.SelectedIndex, Sec.Receive) = 0 Then
                        MsgBox("The selected channel does not have frequency data.", 0, "No Channel Data")
                        cmbSelectChan.SelectedIndex = 2
                        LastChannel = 2
                    Else
                        Me.Cursor = Cursors.WaitCursor
                        If TempRamChan = 0 Then SendCmd(cmd_En_Tmp_Ram, 1, 2, 1)
                        ' FreqCh rows are already in hertz, so unlike the band edges they are sent
                        ' without scaling.
                        freqHz = CStr(FreqCh(cmbSelectChan.SelectedIndex, Sec.Transmit))
                        SendCmd(cmd_Wrt_Freq & freqHz & "t" & vbCr, 1, 2, 1)
                        freqHz = CStr(FreqCh(cmbSelectChan.SelectedIndex, Sec.Receive))
                        SendCmd(cmd_Wrt_Freq & freqHz & "r" & vbCr, 1, 2, 1)
                        TempRamChan = 2 'Temp Ram
                        LastChannel = cmbSelectChan.SelectedIndex
                        gbAALBE.Enabled = False
                        gbAAUBE.Enabled = False
                        EdgeAlignDisable()
                    End If
            End Select
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Builds two-bit masks from the first two custom balance and deviation entries, and shows
    ''' diaIsCustAutoAlign when either mask is nonzero. Returns False only if that dialog is
    ''' cancelled. With no custom values set, it returns True without asking.
    ''' </summary>
    Public Function Check4CustBalDev() As Boolean
        CustModBAL = 0
        CustDev = 0
        ' Bit 1 stands for entry 0 and bit 2 for entry 1. For example, CustMODBAL(0)=5 and
        ' CustMODBAL(1)=0 give CustModBAL=1. Masking with -1 keeps every bit, so the test is
        ' simply "nonzero".
        If (currAlignmentData.CustMODBAL(0) And -1) <> 0 Then CustModBAL = CustModBAL Or &H1
        If (currAlignmentData.CustDEV(0) And -1) <> 0 Then CustDev = CustDev Or &H1
        If (currAlignmentData.CustMODBAL(1) And -1) <> 0 Then CustModBAL = CustModBAL Or &H2
        If (currAlignmentData.CustDEV(1) And -1) <> 0 Then CustDev = CustDev Or &H2

        Check4CustBalDev = True
        ' The masks are snapshotted before the dialog. Only a change made while it was open
        ' triggers the refresh and re-sort below.
        Dim TempCustModBAL As Byte = CustModBAL
        Dim TempCustDev As Byte = CustDev
        If (CustDev > 0) Or (CustModBAL > 0) Then
            If diaIsCustAutoAlign.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Check4CustBalDev = False
            End If
        End If

        If Not TempCustModBAL = CustModBAL Then
            UpdateAbalH()
            SortABal()
        End If
        If Not TempCustDev = CustDev Then
            UpdateADEVH()
            SortADev()
        End If

    End Function

    ''' <summary>
    ''' While a band-edge channel is selected, the deviation/balance table is locked.
    ''' </summary>
    Private Sub EdgeAlignEnable()
        tlpDevBal.Enabled = False
    End Sub

    ''' <summary>
    ''' Leaving the band edges pushes the common power, TX frequency, and deviation/balance fields
    ''' back out through their Update routines, then unlocks the table. Gain and squelch are
    ''' included only for AudioModel.
    ''' </summary>
    Private Sub EdgeAlignDisable()
        UpdateCOMNLOPWR()
        UpdateCOMNHIPWR()
        If AudioModel Then
            UpdateTXGN()
            UpdateRXGN()
            UpdateHiSq()
            UpdateLoSqSet()
        End If
        UpdateTXFreq()
        ' The RX frequency is rewritten only when bit 1024 of ChangesMade is set.
        If (ChangesMade And 1024) = 1024 Then UpdateRXFreq()
        UpdateADEVH()
        UpdateADEVL()
        UpdateAbalH()
        UpdateAbalL()
        tlpDevBal.Enabled = True
    End Sub

    ''' <summary>
    ''' Toggles between keyed and un-keyed by reading the button's own caption. On the power-table
    ''' alignment page (tab 6, sub-page 1), keying also tunes to the selected table frequency and
    ''' applies the pot value.
    ''' </summary>
    Private Sub cmdTX_RX_Click(sender As Object, e As EventArgs) Handles cmdTX_RX.Click
        If tcMainIndex = 6 Then
            If tcAlign.SelectedIndex = 1 Then
                If cmdTX_RX.Text = "Receiving" Then
                    'If pressed to transmit the PA table file
                    If cmbPwrTblFreq.Text = "Not Selected or Add" Or cmbPwrTblPwrLvl.Text = "Not Selected or Add" Then
                        MsgBox("No Frequency or Power Level Selected!", 0, "Setup Error")
                    Else
                        hsPwrTblPot.Enabled = True
                        ' Temporary RAM is enabled once, so the table frequency can be written
                        ' without touching stored channels.
                        If TempRamChan = 0 Then
                            SendCmd(cmd_En_Tmp_Ram, 1, 2, 1) 'Restore Preset Channel
                            TempRamChan = 1
                        End If
                        If debugEn Then
                            lblalignTemp.Visible = True
                            Timer2.Start()
                        End If

                        'Frequency
                        SendCmd(cmd_Wrt_Freq & PwrTblFreq(cmbPwrTblFreq.SelectedIndex) & "t" & vbCr, 1, 2, 1)
                        'Set to Xmit Freq
                        SendCmd(cmd_KEY_PTT, 1, 2, 1)
                        'Pot Setting
                        SendCmd(cmd_Set_Pwr_Pot & formattedHexInt(CInt(rtbPwrTblPot.Text), 2) & vbCr, 1, 2, 1)

                        ' At this point the frequency has been written before keying, and the pot
                        ' has been set while keyed. The two combos are locked so the table entry
                        ' being transmitted cannot change until un-keyed.
                        cmdTX_RX.BackColor = SystemColors.ButtonHighlight
                        cmdTX_RX.Text = "Transmitting"
                        cmbPwrTblFreq.Enabled = False
                        cmbPwrTblPwrLvl.Enabled = False
                    End If
                Else
                    ' Un-keying disables the pot slider and unlocks the combos. Temporary RAM
                    ' stays active.
                    hsPwrTblPot.Enabled = False
                    'If pressed to stop transmit PA table Data
                    SendCmd(cmd_UN_KEY_PTT, 1, 2, 1)

                    cmdTX_RX.BackColor = SystemColors.ButtonFace
                    cmdTX_RX.Text = "Receiving"
                    cmbPwrTblFreq.Enabled = True
                    cmbPwrTblPwrLvl.Enabled = True
                    If debugEn Then
                        Timer2.Stop()
                    End If
                End If
                Me.Cursor = Cursors.Default
            Else
                'for other alignments
                If cmdTX_RX.Text = "Receiving" Then
                    'If pressed to transmit
                    SendCmd(cmd_KEY_PTT, 1, 2, 1)
                    ' On other alignment pages, only PTT is toggled, with no tuning or pot
                    ' setting.
                    cmdTX_RX.BackColor = SystemColors.ButtonHighlight
                    cmdTX_RX.Text = "Transmitting"
                Else
                    'If pressed to stop transmit
                    SendCmd(cmd_UN_KEY_PTT, 1, 2, 1)
                    cmdTX_RX.BackColor = SystemColors.ButtonFace
                    cmdTX_RX.Text = "Receiving"
                End If
                Me.Cursor = Cursors.Default
            End If

        Else
            ' Outside tab 6, the button does the same plain PTT toggle.
            If cmdTX_RX.Text = "Receiving" Then
                'If pressed to transmit
                SendCmd(cmd_KEY_PTT, 1, 2, 1)
                cmdTX_RX.BackColor = SystemColors.ButtonHighlight
                cmdTX_RX.Text = "Transmitting"
            Else
                'If pressed to stop transmit
                SendCmd(cmd_UN_KEY_PTT, 1, 2, 1)
                cmdTX_RX.BackColor = SystemColors.ButtonFace
                cmdTX_RX.Text = "Receiving"
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Switches the squelch between open and normal, using the caption as the current state. Any
    ''' other caption leaves the radio untouched.
    ''' </summary>
    Private Sub cmdMonitor_Click(sender As Object, e As EventArgs) Handles cmdMonitor.Click

        ' The transmitter is un-keyed first, so the squelch change applies to receive.
        If cmdTX_RX.Text = "Transmitting" Then cmdTX_RX_Click(sender, e)

        Select Case cmdMonitor.Text

            Case "Open Squelch"
                SendCmd(cmd_Set_Norm_SQ, 1, 2, 1)
                cmdMonitor.BackColor = SystemColors.ButtonFace
                cmdMonitor.Text = "Monitor"

            Case "Monitor"
                SendCmd(cmd_Set_Open_SQ, 1, 2, 1)
                cmdMonitor.BackColor = SystemColors.ButtonHighlight
                cmdMonitor.Text = "Open Squelch"
        End Select
        Me.Cursor = Cursors.Default
    End Sub


End Class
