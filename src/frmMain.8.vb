' Handles the main form's menu, closing, usage export and settings events, and turns radio-button
' choices into commands sent to the connected modem through SendCmd. Option handlers set shared
' Boolean fields, then ProgEEFLAG packs them into two flag bytes and writes them. The LED and
' baud-rate handlers send their own commands. Every settings handler returns at once while Reading
' is set, so code can set controls without starting writes. Writes OR bit values into ChangesMade,
' which the closing handler checks before offering to commit. The frequency boxes share OldValue
' and ChanIndex, which are set on Enter and used on Leave.
Option Explicit On
Imports DTXM2_PCPS.Structures
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Me.Close raises frmMain_FormClosing, so quitting from the menu gets the same transmit stop
    ''' and the same prompts as the window's close box.
    ''' </summary>
    Private Sub QuitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaves transmit if it is active, then offers to commit unsaved changes unless the splash
    ''' screen is up, then asks how to exit. OK saves the configuration and ends the process, Yes
    ''' ends it without saving, and any other result cancels the close. End terminates the
    ''' application at once, so no code after it runs.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Answer As Windows.Forms.DialogResult

        ' Transmit state is read only from the button caption, and the match is exact. The click
        ' handler is then called as if the user had pressed the button.
        If cmdTX_RX.Text = "Transmitting" Then
            cmdTX_RX_Click(sender, e)
        End If

        If Splash Then Exit Sub 'no prompts while the splash screen is up: nothing has been read to commit or save
        ' ChangesMade is tested as a number: any non-zero value triggers the prompt, whether it
        ' came from a flag write (bit value 1) or an LED write (bit value 2).
        If ChangesMade Then
            Answer = ProgB4Exit.ShowDialog
            If Answer = Windows.Forms.DialogResult.OK Then
                CommitROM()
            End If
        End If
        ' This dialog appears even when nothing changed or the commit was declined.
        Answer = frmNormExit.ShowDialog
        If Answer = Windows.Forms.DialogResult.OK Then
            SaveCFG()
            End
        ElseIf Answer = Windows.Forms.DialogResult.Yes Then
            End
        Else
            ' The integer 1 converts to True, which keeps the form open.
            e.Cancel = 1
        End If
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewAboutToolStripMenuItem.Click
        MsgBox(My.Application.Info.ProductName & " ver: " & My.Application.Info.Version.ToString(3) & vbCrLf & My.Application.Info.Copyright, MsgBoxStyle.Information, "About")
    End Sub
    ''' <summary>
    ''' Appends a dated block of usage figures to a CSV file named after the serial-number label.
    ''' Each row joins two label texts with a comma, which gives two cells per row.
    ''' </summary>
    Private Sub SaveUsgData()
        Dim outPath As String
        Dim outfileNum As Integer
        ' The file number is reserved before the dialog opens and is used for both FileOpen and
        ' FileClose.
        outfileNum = FreeFile()

        Dim saveFile As SaveFileDialog = New SaveFileDialog
        Me.Refresh()

        ' With a serial label of "12345", the proposed file is usage12345.csv in the application
        ' directory.
        saveFile.FileName = My.Application.Info.DirectoryPath & "\" & "usage" & lblSN2.Text & ".csv"
        saveFile.Filter = "Comma Separated Value (*.csv)|*.csv"
        saveFile.FilterIndex = 2
        saveFile.RestoreDirectory = True
        ' The file is appended to rather than replaced, so choosing an existing file must not
        ' raise an overwrite warning.
        saveFile.OverwritePrompt = False
        If saveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            outPath = saveFile.FileName
            ' An existing file first gets an empty line that separates the new block from the last
            ' one. Both branches open in Append mode, and that mode also creates a missing file.
            If IO.File.Exists(outPath) Then
                FileOpen(outfileNum, outPath, OpenMode.Append)
                PrintLine(outfileNum, "")
            Else
                FileOpen(outfileNum, outPath, OpenMode.Append)
            End If
            ' Date and time follow the current culture's format, and the comma puts them in two
            ' separate cells.
            PrintLine(outfileNum, Today() & "," & TimeOfDay())
            PrintLine(outfileNum, "MODEL: " & lblModel2.Text)
            PrintLine(outfileNum, "SERIAL NUMBER: " & lblSN2.Text)
            PrintLine(outfileNum, lblRadioOnTime2.Text & "," & lblRadioOnTime.Text)
            PrintLine(outfileNum, lblTotal_TX_Time2.Text & "," & lblTotal_TX_Time.Text)
            PrintLine(outfileNum, lblNumofPTTs2.Text & "," & lblNumofPTTs.Text)
            PrintLine(outfileNum, lblMaxTemp2.Text & "," & lblMaxTemp.Text)
            PrintLine(outfileNum, lblMinTemp2.Text & "," & lblMinTemp.Text)
            PrintLine(outfileNum, lblTimeOver752.Text & "," & lblTimeOver75.Text)
            PrintLine(outfileNum, lblTimeOverFBTemp2.Text & "," & lblTimeOverFBTemp.Text)
            PrintLine(outfileNum, lblTOT_Act2.Text & "," & lblTOT_Act.Text)
            PrintLine(outfileNum, lblRXSynthOOL2.Text & "," & lblRXSynthOOL.Text)
            PrintLine(outfileNum, lblTXSynthOOL2.Text & "," & lblTXSynthOOL.Text)
            FileClose(outfileNum)
        End If
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' All printing is handed off to printfile.PrintDoc.
        printfile.PrintDoc()
    End Sub

    ''' <summary>
    ''' Shared Leave logic for the frequency boxes. If the text differs from the OldValue captured
    ''' on Enter, it is put back, so an edit survives leaving only if OldValue was set to the new
    ''' text before focus moved. sender is late-bound, so Text and SelectionAlignment are resolved
    ''' at run time on whatever control is passed in.
    ''' </summary>
    Private Sub txtRFFreq_Leave(ByRef sender As Object, ByRef e As System.EventArgs)
        If Not (OldValue = sender.Text) Then sender.Text = OldValue

        ' Centering is applied after any restore, so the box ends up centered in both cases.
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Records the active channel row and the text to restore on Leave. Each Enter overwrites the
    ''' shared OldValue, so only the most recently entered box is tracked.
    ''' </summary>
    Private Sub rtbTXFreq_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_1.Enter
        ChanIndex = 1
        OldValue = sender.Text

    End Sub

    ''' <summary>
    ''' EnterFreq gets the raw keystroke, the TX direction and the box. Afterwards the box is
    ''' re-centered and copied to its label, so the label follows every keystroke.
    ''' </summary>
    Private Sub rtbTXFreq_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXFreq_1.KeyPress
        EnterFreq(e, TX, sender)
        rtbTXFreq_1.SelectionAlignment = HorizontalAlignment.Center
        lblTXFreq_1.Text = rtbTXFreq_1.Text

    End Sub

    ''' <summary>
    ''' The restore runs first, so the label shows the restored text rather than an abandoned edit.
    ''' </summary>
    Private Sub rtbTXFreq_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_1.Leave
        txtRFFreq_Leave(sender, e)
        lblTXFreq_1.Text = rtbTXFreq_1.Text
    End Sub

    ''' <summary>
    ''' Same Enter logic for the channel 1 receive box.
    ''' </summary>
    Private Sub rtbRXFreq_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq_1.Enter
        ChanIndex = 1
        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' Same as the transmit box, but with the RX direction passed to EnterFreq.
    ''' </summary>
    Private Sub rtbRXFreq_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRXFreq_1.KeyPress
        EnterFreq(e, RX, sender)
        rtbRXFreq_1.SelectionAlignment = HorizontalAlignment.Center
        lblRXFreq_1.Text = rtbRXFreq_1.Text
    End Sub

    ''' <summary>
    ''' Restore first, then mirror into the channel 1 receive label.
    ''' </summary>
    Private Sub rtbRXFreq_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq_1.Leave
        txtRFFreq_Leave(sender, e)
        lblRXFreq_1.Text = rtbRXFreq_1.Text
    End Sub

    ''' <summary>
    ''' Channel 2 transmit box: the same pattern, with ChanIndex set to 2.
    ''' </summary>
    Private Sub rtbTXFreq_2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_2.Enter
        ChanIndex = 2
        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' Keystrokes go to EnterFreq as TX, and the result is mirrored into the channel 2 label.
    ''' </summary>
    Private Sub rtbTXFreq_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXFreq_2.KeyPress
        EnterFreq(e, TX, sender)
        rtbTXFreq_2.SelectionAlignment = HorizontalAlignment.Center
        lblTXFreq_2.Text = rtbTXFreq_2.Text
    End Sub

    Private Sub rtbTXFreq_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_2.Leave
        txtRFFreq_Leave(sender, e)
        lblTXFreq_2.Text = rtbTXFreq_2.Text
    End Sub

    ''' <summary>
    ''' Channel 2 receive box: the same pattern, with ChanIndex set to 2.
    ''' </summary>
    Private Sub rtbRXFreq_2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq_2.Enter
        ChanIndex = 2
        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' Keystrokes go to EnterFreq as RX, and the result is mirrored into the channel 2 receive
    ''' label.
    ''' </summary>
    Private Sub rtbRXFreq_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRXFreq_2.KeyPress
        EnterFreq(e, RX, sender)
        rtbRXFreq_2.SelectionAlignment = HorizontalAlignment.Center
        lblRXFreq_2.Text = rtbRXFreq_2.Text
    End Sub

    Private Sub rtbRXFreq_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq_2.Leave
        txtRFFreq_Leave(sender, e)
        lblRXFreq_2.Text = rtbRXFreq_2.Text
    End Sub

    ''' <summary>
    ''' Packs the option Booleans into two flag bytes and writes them to the radio. It returns True
    ''' only if every send succeeds. Example: with RNET and RXDef_En set, EEFlag1_0 = &amp;H01 Or
    ''' &amp;H10 = &amp;H11. With TX_PreEmph_En set, BCLO_En False, both mute enables True and the
    ''' rest False, EEFlag1_1 = &amp;H01 Or &amp;H04 = &amp;H05.
    ''' </summary>
    Private Function ProgEEFLAG() As Boolean
        ProgEEFLAG = False
        Me.Cursor = Cursors.WaitCursor
        ' Each byte is rebuilt from zero, so bits from an earlier call cannot persist. Bits &H2
        ' and &H4 of this byte, and &H20 of the second, are never set here.
        EEFlag1_0 = 0

        If RNET_Enabled Then EEFlag1_0 = EEFlag1_0 Or &H1&
        If CTSPol Then EEFlag1_0 = EEFlag1_0 Or &H8&
        If RXDef_En Then EEFlag1_0 = EEFlag1_0 Or &H10&

        EEFlag1_1 = 0
        If TX_PreEmph_En Then EEFlag1_1 = EEFlag1_1 Or &H1&
        If RX_SQ_En Then EEFlag1_1 = EEFlag1_1 Or &H2&
        ' Bits &H4, &H40 and &H80 have inverted sense: the bit is set when the option is off.
        If Not BCLO_En Then EEFlag1_1 = EEFlag1_1 Or &H4&
        If CarDetPolOut Then EEFlag1_1 = EEFlag1_1 Or &H8&
        If PTT_Pol Then EEFlag1_1 = EEFlag1_1 Or &H10&
        If Not TX_Aud_In_Mute_En Then EEFlag1_1 = EEFlag1_1 Or &H40&
        If Not RX_Aud_Out_Mute_En Then EEFlag1_1 = EEFlag1_1 Or &H80&



        ' With Init set, one write-without-reset command carries address 0 followed by both bytes
        ' in the order EEFlag1_0 then EEFlag1_1. Otherwise EEFlag1_0 goes to address 1 and
        ' EEFlag1_1 to address 0 as two commands, and a failed first write skips the second.
        If Init Then
            If SendCmd(cmd_Wrt_RAM_woRst & formattedHex(&H0, 4) & _
                                                 formattedHex(EEFlag1_0, 2) & _
                                                 formattedHex(EEFlag1_1, 2) & vbCr, 2, 2, 1) = False Then GoTo WriteErr
        Else
            If SendCmd(cmd_Wrt_RAM_w & formattedHex(&H1, 4) & formattedHex(EEFlag1_0, 2) & vbCr, 2, 2, 1) = False Then
                GoTo WriteErr

            End If
            If SendCmd(cmd_Wrt_RAM_w & formattedHex(&H0, 4) & formattedHex(EEFlag1_1, 2) & vbCr, 2, 2, 1) = False Then
                GoTo WriteErr
            End If
        End If
WriteOK:
        ' Success ORs in bit value 1 and keeps any bit value 2 already set by LED writes.
        ProgEEFLAG = True
        Me.Cursor = Cursors.Default
        ChangesMade = ChangesMade Or 1
        Exit Function

WriteErr:
        ' The function result stays at the False set at the start, and ChangesMade is left
        ' unchanged.
        MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Me.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' CheckedChanged fires on both buttons of the pair, so only the button that became checked
    ''' acts. RNET mode clears CSN_HiLo_Power, reloads the frequency data and then rewrites the
    ''' flags.
    ''' </summary>
    Private Sub rbRNET_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRNET.CheckedChanged

        If Reading Then Exit Sub
        If rbRNET.Checked Then
            RNET_Enabled = True
            CSN_HiLo_Power = False
            lblRNET.Text = rbRNET.Text
            Load_Frequency_Data()
            ProgEEFLAG()
        End If
    End Sub

    ''' <summary>
    ''' The mirror of rbRNET: it clears RNET_Enabled, so bit &amp;H1 of the first flag byte ends up
    ''' clear in the next write.
    ''' </summary>
    Private Sub rbHiLoPwr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbHiLoPwr.CheckedChanged
        If Reading Then Exit Sub
        If rbHiLoPwr.Checked Then
            RNET_Enabled = False
            CSN_HiLo_Power = True
            lblRNET.Text = rbHiLoPwr.Text
            Load_Frequency_Data()
            ProgEEFLAG()
        End If
    End Sub

    Private Sub rbMute_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMute.CheckedChanged

    End Sub
    Private Sub rbUnmute_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbUnmute.CheckedChanged


    End Sub
    Private Sub rbMicGainHi_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMicGainHi.CheckedChanged


    End Sub
    Private Sub rbMicGainLo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMicGainLo.CheckedChanged


    End Sub

    ''' <summary>
    ''' Choosing rbRXDE clears RXDef_En, so bit &amp;H10 of the first byte is set only when rbRXFlat
    ''' is chosen.
    ''' </summary>
    Private Sub rbRXDE_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRXDE.CheckedChanged
        If Reading Then Exit Sub
        If rbRXDE.Checked Then
            RXDef_En = False
            lblRXDeEmph.Text = rbRXDE.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbRXFlat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRXFlat.CheckedChanged
        If Reading Then Exit Sub
        If rbRXFlat.Checked Then
            RXDef_En = True
            lblRXDeEmph.Text = rbRXFlat.Text
            ProgEEFLAG()
        End If
    End Sub
    ''' <summary>
    ''' Choosing rbTXPre clears TX_PreEmph_En, so bit &amp;H1 of the second byte is set only for
    ''' rbTXFlat.
    ''' </summary>
    Private Sub rbTXPre_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTXPre.CheckedChanged
        If Reading Then Exit Sub
        If rbTXPre.Checked Then
            TX_PreEmph_En = False
            lblTXPreEmph.Text = rbTXPre.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbTXFlat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTXFlat.CheckedChanged
        If Reading Then Exit Sub
        If rbTXFlat.Checked Then
            TX_PreEmph_En = True
            lblTXPreEmph.Text = rbTXFlat.Text
            ProgEEFLAG()
        End If
    End Sub
    ''' <summary>
    ''' Sets RX_SQ_En, which sets bit &amp;H2 of the second byte.
    ''' </summary>
    Private Sub rbSQ_En_On_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSQ_En_On.CheckedChanged
        If Reading Then Exit Sub
        If rbSQ_En_On.Checked Then
            RX_SQ_En = True
            lblSqEn.Text = rbSQ_En_On.Text
            ProgEEFLAG()
        End If
    End Sub

    Private Sub rbSQ_En_Off_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSQ_En_Off.CheckedChanged
        If Reading Then Exit Sub
        If rbSQ_En_Off.Checked Then
            RX_SQ_En = False
            lblSqEn.Text = rbSQ_En_Off.Text
            ProgEEFLAG()
        End If
    End Sub

    ''' <summary>
    ''' BCLO on clears bit &amp;H4 of the second byte, because that bit is written inverted.
    ''' </summary>
    Private Sub rbBCLO_On_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBCLO_On.CheckedChanged
        If Reading Then Exit Sub
        If rbBCLO_On.Checked Then
            BCLO_En = True
            BCLO_.Text = rbBCLO_On.Text
            ProgEEFLAG()
        End If
    End Sub

    ''' <summary>
    ''' BCLO off sets bit &amp;H4 of the second byte.
    ''' </summary>
    Private Sub rbBCLO_Off_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBCLO_Off.CheckedChanged
        If Reading Then Exit Sub
        If rbBCLO_Off.Checked Then
            BCLO_En = False
            BCLO_.Text = rbBCLO_Off.Text
            ProgEEFLAG()
        End If
    End Sub

    ''' <summary>
    ''' Choosing rbCarDetHi clears CarDetPolOut, so bit &amp;H8 of the second byte is set only for
    ''' rbCarDetLo.
    ''' </summary>
    Private Sub rbCarDetHi_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCarDetHi.CheckedChanged
        If Reading Then Exit Sub
        If rbCarDetHi.Checked Then
            CarDetPolOut = False
            lblCarDetPolOut.Text = rbCarDetHi.Text
            ProgEEFLAG()
        End If
    End Sub

    Private Sub rbCarDetLo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCarDetLo.CheckedChanged
        If Reading Then Exit Sub
        If rbCarDetLo.Checked Then
            CarDetPolOut = True
            lblCarDetPolOut.Text = rbCarDetLo.Text
            ProgEEFLAG()
        End If
    End Sub

    ''' <summary>
    ''' Choosing rbPTT_Pol_Hi clears PTT_Pol, so bit &amp;H10 of the second byte is set only for
    ''' rbPTT_Pol_Lo.
    ''' </summary>
    Private Sub rbPTT_Pol_Hi_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPTT_Pol_Hi.CheckedChanged
        If Reading Then Exit Sub
        If rbPTT_Pol_Hi.Checked Then
            PTT_Pol = False
            lblPTT_Pol.Text = rbPTT_Pol_Hi.Text
            ProgEEFLAG()
        End If
    End Sub
    Private Sub rbPTT_Pol_Lo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPTT_Pol_Lo.CheckedChanged
        If Reading Then Exit Sub
        If rbPTT_Pol_Lo.Checked Then
            PTT_Pol = True
            lblPTT_Pol.Text = rbPTT_Pol_Lo.Text
            ProgEEFLAG()
        End If
    End Sub


    ''' <summary>
    ''' Green LED choices do not go through ProgEEFLAG; each one sends its own fixed command string.
    ''' The red LED group is re-enabled, since the power-on choice disables it. ChangesMade gains
    ''' bit value 2 whether or not the send succeeded.
    ''' </summary>
    Private Sub rbGrOFF_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbGrOFF.CheckedChanged
        If Reading Then Exit Sub
        If rbGrOFF.Checked Then
            lblGreenLed.Text = rbGrOFF.Text
            GreenLedCntl = eGreenLedCntl.Off
            gbRedLed.Enabled = True
            If SendCmd("*420" & vbCr, 1, 2, 1) = False Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            ChangesMade = ChangesMade Or 2

            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' If rbRdOff was not already checked, checking it here raises rbRdOff_CheckedChanged at once,
    ''' because Reading is False at this point. The red-off command is therefore sent before this
    ''' handler's own command. If rbRdOff was already checked, no event fires and only the green
    ''' command is sent.
    ''' </summary>
    Private Sub rbPowerOn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPowerOn.CheckedChanged
        If Reading Then Exit Sub
        If rbPowerOn.Checked Then
            lblGreenLed.Text = rbPowerOn.Text
            GreenLedCntl = eGreenLedCntl.Power_ON
            rbRdOff.Checked = True
            lblRedLed.Text = rbRdOff.Text
            gbRedLed.Enabled = False
            If SendCmd("*421" & vbCr, 1, 2, 1) = False Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            ChangesMade = ChangesMade Or 2

            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the other green LED choices, with its own command string. The red LED group
    ''' is re-enabled.
    ''' </summary>
    Private Sub rbCarDet_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCarDet.CheckedChanged
        If Reading Then Exit Sub
        If rbCarDet.Checked Then
            lblGreenLed.Text = rbCarDet.Text
            GreenLedCntl = eGreenLedCntl.CarDet
            gbRedLed.Enabled = True
            If SendCmd("*422" & vbCr, 1, 2, 1) = False Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            ChangesMade = ChangesMade Or 2

            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, with its own command string. The red LED group is re-enabled.
    ''' </summary>
    Private Sub rbRXSynthLock_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRXSynthLock.CheckedChanged
        If Reading Then Exit Sub
        If rbRXSynthLock.Checked Then
            lblGreenLed.Text = rbRXSynthLock.Text
            GreenLedCntl = eGreenLedCntl.RXSynth_Lock
            gbRedLed.Enabled = True
            If SendCmd("*423" & vbCr, 1, 2, 1) = False Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            ChangesMade = ChangesMade Or 2

            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, with its own command string. The red LED group is re-enabled.
    ''' </summary>
    Private Sub rbRXData_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRXData.CheckedChanged
        If Reading Then Exit Sub
        If rbRXData.Checked Then
            lblGreenLed.Text = rbRXData.Text
            GreenLedCntl = eGreenLedCntl.RXData
            gbRedLed.Enabled = True
            If SendCmd("*424" & vbCr, 1, 2, 1) = False Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            ChangesMade = ChangesMade Or 2

            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Red LED choices send their own fixed command and set bit value 2 in ChangesMade, as the
    ''' green choices do.
    ''' </summary>
    Private Sub rbRdOff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRdOff.CheckedChanged
        If Reading Then Exit Sub
        If rbRdOff.Checked Then
            lblRedLed.Text = rbRdOff.Text
            RedLedCntl = eRedLedCntl.Off
            If SendCmd("*410" & vbCr, 1, 2, 1) = False Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            ChangesMade = ChangesMade Or 2

            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as rbRdOff, with a different command string.
    ''' </summary>
    Private Sub rbTX_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTX.CheckedChanged
        If Reading Then Exit Sub
        If rbTX.Checked Then
            lblRedLed.Text = rbTX.Text
            RedLedCntl = eRedLedCntl.TX
            If SendCmd("*411" & vbCr, 1, 2, 1) = False Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            ChangesMade = ChangesMade Or 2

            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' The sender's caption doubles as the new baud rate, so it must convert to a number such as
    ''' 19200. The caller must already have stored the matching preference in RadioData, because
    ''' that stored value is what gets sent to the radio.
    ''' </summary>
    Private Sub SaveBaudRate(ByVal sender As Object)


        Dim outfile As Integer

        Me.Cursor = Cursors.WaitCursor

        lblUart.Text = sender.Text
        ComSpeed = sender.Text
        Dim Sent As Boolean
        If Init Then
            Sent = SendCmd(cmd_Wrt_RAM_woRst & formattedHexInt(Ram_modem_baud_rate, 4) & formattedHex(RadioData.ModemPrefs.ModemBaudRate, 2) & vbCr, _
                 1, 2, 1)
        Else
            Sent = SendCmd(cmd_Wrt_RAM_w & formattedHexInt(Ram_modem_baud_rate, 4) & formattedHex(RadioData.ModemPrefs.ModemBaudRate, 2) & vbCr, _
                 1, 2, 1)
        End If
        ' A rate change the radio did not take leaves the PC at the speed the radio still uses.
        If Not Sent Then
            ' A failed send puts ComSpeed back to the port's current rate and leaves the PC port
            ' unchanged.
            ComSpeed = SerialPort1.BaudRate
            BadWrite()
            Exit Sub
        End If

        ' The PC side switches only after the radio accepted the write, so later commands go out
        ' at the new rate.
        SerialPort1.BaudRate = ComSpeed
        ' Name is late-bound. For a named control the update command is sent, and ChangesMade is
        ' reset to 0, because the update also stores the pending programming the callers' prompt
        ' mentions.
        If sender.name <> "" Then
            SendCmd(cmd_Update_EE, 1, 2, 1) ' Send Com Speed Change and return to Command State
            ChangesMade = 0
        End If

        ' The new speed is written to rcps.ini as a binary IniData record, so the next start opens
        ' the port at this rate.
        IniData.ComSpeed = ComSpeed
        outfile = FreeFile()
        FileOpen(outfile, MyPath & "\rcps.ini", OpenMode.Binary)
        FilePut(outfile, IniData)
        FileClose(outfile)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Asks for confirmation first. On No, Reading is raised while the button for the stored rate
    ''' is re-checked, so that programmatic change sends nothing, and then Reading is cleared. A
    ''' stored rate outside the five cases leaves the clicked button checked. On Yes, the new rate
    ''' is stored before SaveBaudRate, which sends that stored value.
    ''' </summary>
    Private Sub rbUart38400_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbUart38400.CheckedChanged
        If Reading Then Exit Sub
        If rbUart38400.Checked Then
            Dim Response As Integer

            Response = MsgBox("This will change the baud rate that the PC communicates with " & vbCr & _
            "the modem. It will also update any programming changed since " & vbCr & _
            "the last time the modem was read. Do you wish to continue?", _
            MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Modem Protocol")
            If Response = vbNo Then
                Reading = True
                ' Example: if 9600 is stored and the user declines 38400, rbUart9600 is checked
                ' again, and that unchecks rbUart38400.
                Select Case RadioData.ModemPrefs.ModemBaudRate
                    Case Modem_Baud_Rate.BR_38400
                        rbUart38400.Checked = True
                    Case Modem_Baud_Rate.BR_19200
                        rbUart19200.Checked = True
                    Case Modem_Baud_Rate.BR_9600
                        rbUart9600.Checked = True
                    Case Modem_Baud_Rate.BR_4800
                        rbUart4800.Checked = True
                    Case Modem_Baud_Rate.BR_2400
                        rbUart2400.Checked = True
                End Select
                Reading = False
                Exit Sub
            End If
            RadioData.ModemPrefs.ModemBaudRate = Modem_Baud_Rate.BR_38400
            SaveBaudRate(sender)
        End If
    End Sub

    ''' <summary>
    ''' Same confirm-or-revert flow as the 38400 handler, for 19200.
    ''' </summary>
    Private Sub rbUart19200_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbUart19200.CheckedChanged
        If Reading Then Exit Sub
        If rbUart19200.Checked Then
            Dim Response As Integer

            Response = MsgBox("This will change the baud rate that the PC communicates with " & vbCr & _
            "the modem. It will also update any programming changed since " & vbCr & _
            "the last time the modem was read. Do you wish to continue?", _
            MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Modem Protocol")
            If Response = vbNo Then
                Reading = True
                Select Case RadioData.ModemPrefs.ModemBaudRate
                    Case Modem_Baud_Rate.BR_38400
                        rbUart38400.Checked = True
                    Case Modem_Baud_Rate.BR_19200
                        rbUart19200.Checked = True
                    Case Modem_Baud_Rate.BR_9600
                        rbUart9600.Checked = True
                    Case Modem_Baud_Rate.BR_4800
                        rbUart4800.Checked = True
                    Case Modem_Baud_Rate.BR_2400
                        rbUart2400.Checked = True
                End Select
                Reading = False
                Exit Sub
            End If
            RadioData.ModemPrefs.ModemBaudRate = Modem_Baud_Rate.BR_19200
            SaveBaudRate(sender)
        End If
    End Sub

    ''' <summary>
    ''' Same confirm-or-revert flow, for 9600.
    ''' </summary>
    Private Sub rbUart9600_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbUart9600.CheckedChanged
        If Reading Then Exit Sub
        If rbUart9600.Checked Then
            Dim Response As Integer

            Response = MsgBox("This will change the baud rate that the PC communicates with " & vbCr & _
            "the modem. It will also update any programming changed since " & vbCr & _
            "the last time the modem was read. Do you wish to continue?", _
            MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Modem Protocol")
            If Response = vbNo Then
                Reading = True
                Select Case RadioData.ModemPrefs.ModemBaudRate
                    Case Modem_Baud_Rate.BR_38400
                        rbUart38400.Checked = True
                    Case Modem_Baud_Rate.BR_19200
                        rbUart19200.Checked = True
                    Case Modem_Baud_Rate.BR_9600
                        rbUart9600.Checked = True
                    Case Modem_Baud_Rate.BR_4800
                        rbUart4800.Checked = True
                    Case Modem_Baud_Rate.BR_2400
                        rbUart2400.Checked = True
                End Select
                Reading = False
                Exit Sub
            End If
            RadioData.ModemPrefs.ModemBaudRate = Modem_Baud_Rate.BR_9600
            SaveBaudRate(sender)
        End If
    End Sub

    ''' <summary>
    ''' Same confirm-or-revert flow, for 4800.
    ''' </summary>
    Private Sub rbUart4800_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbUart4800.CheckedChanged
        If Reading Then Exit Sub
        If rbUart4800.Checked Then
            Dim Response As Integer

            Response = MsgBox("This will change the baud rate that the PC communicates with " & vbCr & _
            "the modem. It will also update any programming changed since " & vbCr & _
            "the last time the modem was read. Do you wish to continue?", _
            MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Modem Protocol")
            If Response = vbNo Then
                Reading = True
                Select Case RadioData.ModemPrefs.ModemBaudRate
                    Case Modem_Baud_Rate.BR_38400
                        rbUart38400.Checked = True
                    Case Modem_Baud_Rate.BR_19200
                        rbUart19200.Checked = True
                    Case Modem_Baud_Rate.BR_9600
                        rbUart9600.Checked = True
                    Case Modem_Baud_Rate.BR_4800
                        rbUart4800.Checked = True
                    Case Modem_Baud_Rate.BR_2400
                        rbUart2400.Checked = True
                End Select
                Reading = False
                Exit Sub
            End If
            RadioData.ModemPrefs.ModemBaudRate = Modem_Baud_Rate.BR_4800
            SaveBaudRate(sender)
        End If
    End Sub
End Class
