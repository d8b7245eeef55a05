Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Align Power/Freq Table and Registers Sub Routines and Functions"

    Private Sub SortPwrTblbyFreq(ByVal sender As Object)
        Dim i As Short
        Dim j As Short
        Dim k As Short

        'Determine if the frequency is empty, if so remove it from the power/frequency table
        If Val(sender.Text) = 0 Then

            ' Rows above the removed one move down one place. The table holds five frequencies (0
            ' to 4), each with 13 pot values.
            For i = PwrTblFreqIndex To 3
                PwrTblFreq(i) = PwrTblFreq(i + 1)
                For j = 0 To 12
                    PwrTblPot(i, j) = PwrTblPot(i + 1, j)
                Next j
            Next i

            PwrTblFreq(LastFreq) = 0
            LastFreq -= 1

            'Determine if the current entry is larger than the last frequency in the power/Frequency table
        ElseIf LastFreq < 0 OrElse PwrTblFreq(LastFreq) < sender.Text Then

            ' A new highest frequency starts with a copy of the previous top row's pots. The first
            ' one of an empty table (LastFreq -1) keeps its own.
            LastFreq += 1
            PwrTblFreq(LastFreq) = sender.Text

            For j = LastPower To 0 Step -1
                PwrTblPot(LastFreq, j) = PwrTblPot(Math.Max(LastFreq - 1, 0), j)
            Next j

            'Replace the selected frequency
        ElseIf PwrTblFreqIndex < LastFreq Then
            PwrTblFreq(PwrTblFreqIndex) = sender.Text

        Else
            'Determine if the current entry is equal to any of the frequencies already present.
            For i = 0 To 4

                'If Equal, end sub-routine
                If PwrTblFreq(i) = sender.Text Then Return

                'Look for a frequency larger than the current entry
                If PwrTblFreq(i) > sender.Text Then

                    'Once a frequency larger than the current entry is found, move the frequencies and power levels up one position.
                    For k = LastFreq + 1 To i + 1 Step -1
                        ' Rows are shifted up from the end down to i + 1. When the loop ends, k
                        ' equals i, which is the slot the new frequency is written to. That row
                        ' keeps the pots of the entry that used to be there.
                        PwrTblFreq(k) = PwrTblFreq(k - 1)
                        For j = LastPower To 0 Step -1
                            PwrTblPot(k, j) = PwrTblPot(k - 1, j)
                        Next j
                    Next k

                    'We are now at the insertion point, add the current entry to the freq table
                    PwrTblFreq(k) = sender.text

                    Exit For
                End If
            Next i
            LastFreq += 1
        End If
    End Sub
    Private Sub cmbPwrTblFreq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPwrTblFreq.KeyPress

        ' Six items means five frequencies plus the "Not Selected or Add" entry, which is the most
        ' the table holds.
        If cmbPwrTblFreq.Text = "Not Selected or Add" And cmbPwrTblFreq.Items.Count = 6 Then
            MsgBox("Maxim number of frequences has been added to the list.")
            e.Handled = True
        ElseIf e.KeyChar = Chr(32) Then
            e.KeyChar = Chr(0)
        ElseIf e.KeyChar = Chr(27) Then
            e.KeyChar = Chr(0)
        Else
            If e.KeyChar = Chr(8) Then
                ' Backspace is left alone so the text can still be edited.
                GoTo FixSkip3
            ElseIf e.KeyChar = Chr(13) Then
                Me.Cursor = Cursors.WaitCursor

                Comm.Reset()
                Comm.PingRadio()

                ' A non-zero entry is formatted to width 9 before it is stored. Zero is passed
                ' through unchanged so the sort removes the row.
                If Val(sender.Text) <> 0 Then sender.text = formattedString2(Val(sender.text), 9)

                SortPwrTblbyFreq(sender)

                WritePwrTblFreq()
                WritePwrTblPots()
                Comm.SendChar(cmd_Update_EE, 500)
                ' While Reading is set, the SelectedIndexChanged handlers return at once, so
                ' refilling the combos sends no tuning commands.
                Reading = True

                Load_PwrTbl()
                Load_dgvPwrPot()
                Reading = False
                Me.Cursor = Cursors.Default

            Else
                ' Only digits are accepted for a frequency.
                If InStr("0123456789", e.KeyChar) <= 0 Then
                    e.KeyChar = Chr(0)
                End If
            End If
        End If
FixSkip3:
    End Sub
    Private Sub cmbPwrTblFreq_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPwrTblFreq.SelectedIndexChanged

        If Reading = True Then Exit Sub

        ' Table tuning always runs on the third channel entry.
        If cmbSelectChan.SelectedIndex <> 2 Then cmbSelectChan.SelectedIndex = 2

        rtbPwrTblPot.Text = PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex)
        rtbPwrTblPot.SelectionAlignment = HorizontalAlignment.Center
        hsPwrTblPot.Value = PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex)

        'Sets the current frequency index
        PwrTblFreqIndex = CShort(cmbPwrTblFreq.SelectedIndex)

        'Enable the channel tuning ram
        If TempRamChan = 0 Then Comm.SendCmd(cmd_En_Tmp_Ram, 1, 2, 1)

        'Place radio in channel tuning mode and instruct radio to use the new freq
        Comm.SendCmd(cmd_Wrt_Freq & PwrTblFreq(cmbPwrTblFreq.SelectedIndex) & "t" & Chr(13), 1, 2, 1)
        Comm.SendCmd(cmd_Set_Freq_Idx & formattedHexInt(cmbPwrTblFreq.SelectedIndex, 2) & Chr(13), 1, 2, 1)

        'Highlight corresponding data grid
        If cmbPwrTblFreq.SelectedIndex > LastFreq Then
            ' An index past LastFreq is the add row, which has no table data to highlight.
            dgvPwrPot.Rows(cmbPwrTblFreq.SelectedIndex).Selected = False
        Else
            dgvPwrPot.Rows(cmbPwrTblFreq.SelectedIndex).Selected = True
        End If

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub SortPwrTblbyPwr(ByVal sender As Object)
        Dim i As Short
        Dim k As Short
        Dim j As Short

        'Determine if the power level is empty, if so remove it from the power table
        If Val(sender.Text) = 0 Then
            LastPower -= 1

            ' The power table holds 13 levels (0 to 12). Each column carries one pot value for
            ' every frequency row (0 to 4).
            For i = PwrTblPwrLvlIndex To 12
                PwrTblPwrLvl(i) = PwrTblPwrLvl(i + 1)
                For j = 0 To 4
                    PwrTblPot(j, i) = PwrTblPot(j, i + 1)
                Next j
            Next i

            'Determine if the current entry is larger than the last power
        ElseIf PwrTblPwrLvl(LastPower) < sender.text * 100 Then
            LastPower += 1
            ' Power levels are stored as the typed value times 100, so 2.5 is kept as 250. Every
            ' comparison in this routine uses the same scaling.
            PwrTblPwrLvl(LastPower) = sender.text * 100

            For j = 4 To 0 Step -1
                PwrTblPot(j, LastPower) = PwrTblPot(j, LastPower - 1)
            Next j

            'Replace the selected power level
        ElseIf PwrTblPwrLvlIndex < LastPower Then
            PwrTblPwrLvl(PwrTblPwrLvlIndex) = sender.text * 100

        Else
            'Determine if the current entry is equal to any of the power levels already present in the table.
            For i = 0 To 12

                'If Equal, end subroutine
                If PwrTblPwrLvl(i) = sender.text * 100 Then Exit Sub

                'Look for a power larger than the current entry
                If PwrTblPwrLvl(i) > sender.text * 100 Then

                    'Once a power larger than the current entry is found, move the power level down one postion.
                    For k = 12 To Math.Max(i, 1) Step -1
                        ' Levels are shifted from slot 12 down to slot i, or to slot 1 when i is 0
                        ' as there is no slot -1. Slot i, the first larger level's, then takes the
                        ' new level with the pots of the level below it, or at slot 0 with its
                        ' own. Whatever was in slot 12 is overwritten.
                        PwrTblPwrLvl(k) = PwrTblPwrLvl(k - 1)

                        For j = 4 To 0 Step -1
                            PwrTblPot(j, k) = PwrTblPot(j, k - 1)
                        Next j

                    Next k

                    'We are now at the insertion point, add the current entry to the power table
                    PwrTblPwrLvl(i) = sender.text * 100

                    Exit For
                End If

            Next i
            LastPower += 1

        End If

    End Sub
    Private Sub cmbPwrTblPwrLvl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPwrTblPwrLvl.KeyPress

        ' Fourteen items means 13 power levels plus the "Not Selected or Add" entry.
        If cmbPwrTblPwrLvl.Text = "Not Selected or Add" And cmbPwrTblPwrLvl.Items.Count = 14 Then
            MsgBox("Maxim number of power levels have been added to the list.")
            e.Handled = True
        ElseIf e.KeyChar = Chr(32) Then
            e.KeyChar = Chr(0)
        ElseIf e.KeyChar = Chr(27) Then
            e.KeyChar = Chr(0)
        Else
            If e.KeyChar = Chr(8) Then
                GoTo FixSkippy
            ElseIf e.KeyChar = Chr(13) Then
                Me.Cursor = Cursors.WaitCursor

                Comm.Reset()
                Comm.PingRadio()

                ' Clearing TempRamChan makes the next frequency selection send *21 again.
                TempRamChan = 0

                SortPwrTblbyPwr(sender)


                WritePwrTblLvl()
                WritePwrTblPots()

                Reading = True
                Load_PwrTbl()
                Comm.SendChar(cmd_Update_EE, 500)
                Reading = False
                Me.Cursor = Cursors.Default
            Else
                ' Power levels accept digits and a decimal point.
                If InStr("0123456789.", e.KeyChar) <= 0 Then
                    e.KeyChar = Chr(0)
                End If
            End If
        End If
FixSkippy:
    End Sub
    Private Sub cmbPwrTblPwrLvl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPwrTblPwrLvl.SelectedIndexChanged

        If Reading = True Then Exit Sub

        rtbPwrTblPot.Text = PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex)
        rtbPwrTblPot.SelectionAlignment = HorizontalAlignment.Center
        hsPwrTblPot.Value = PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex)
        PwrTblPwrLvlIndex = CShort(cmbPwrTblPwrLvl.SelectedIndex)

    End Sub
    Private Sub hsPwrTblPot_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsPwrTblPot.Scroll

        ' No command is resent to the radio when the pot position did not change.
        If e.NewValue = e.OldValue Then
            Exit Sub
        End If

        rtbPwrTblPot.Text = CStr(e.NewValue)
        rtbPwrTblPot.SelectionAlignment = HorizontalAlignment.Center

        ' The table, the text box, the radio and the grid cell are all updated from the same value
        ' so they stay in step.
        PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex) = CInt(rtbPwrTblPot.Text)
        Me.Cursor = Cursors.WaitCursor

        Comm.SendCmd(cmd_Set_Pwr_Pot & formattedHexInt(CInt(rtbPwrTblPot.Text), 2) & Chr(13), 1, 2, 1)
        dgvPwrPot.Rows(cmbPwrTblFreq.SelectedIndex).Cells(cmbPwrTblPwrLvl.SelectedIndex).Value = PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex)
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub tcAlign_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tcAlign.Selecting

        Me.Cursor = Cursors.WaitCursor

        'Make sure that tx_rx is not running
        If cmdTX_RX.Text = "Transmitting" Then
            cmdTX_RX_Click(sender, e)
        End If

        ' tcAlignIndex holds the tab being left, and SelectedIndex holds the tab being entered.
        If tcAlignIndex = 1 And tcAlign.SelectedIndex <> 1 Then
            'Entry Just Left the Table Tab
            If cmbPwrTblFreq.SelectedIndex <> LastFreq + 1 And cmbPwrTblPwrLvl.SelectedIndex <> LastPower + 1 Then
                ' The radio is reset only when both combos are on real entries, not on the add
                ' rows at LastFreq + 1 and LastPower + 1.
                Comm.Reset()
                Comm.PingRadio()
                Me.Cursor = Cursors.Default
            End If
            cmbPwrTblFreq.Enabled = True
            cmbPwrTblPwrLvl.Enabled = True
            ' Both combos are left on their add rows for the next visit to this tab.
            cmbPwrTblFreq.SelectedIndex = LastFreq + 1
            cmbPwrTblPwrLvl.SelectedIndex = LastPower + 1
        End If

        If tcAlignIndex = 0 And tcAlign.SelectedIndex <> 0 Then
            If LastChannel <> 2 Then
                cmbSelectChan.SelectedIndex = 2
                LastChannel = 2
            End If
        End If

        If tcAlign.SelectedIndex = 0 Then
            tcAlignIndex = 0
        ElseIf tcAlign.SelectedIndex = 1 Then
            tcAlignIndex = 1
        ElseIf tcAlign.SelectedIndex = 2 Then
            Comm.SendChar(cmd_Radio_Status, 300)
            Me.Cursor = Cursors.Default

            Dim RXchan As Byte

            ' Only the second character of the *96 reply in Echo is used; its low two bits pick
            ' one of the four entries in cmbSelectChan, so a digit of 7 gives 7 And 3 = 3.
            RXchan = CByte(hex2num(Mid$(Echo, 2, 1)) And 3)
            ' The copy starts five characters after the position where "RX: " begins. If "RX: " is
            ' not found, InStr returns 0 and the copy starts at the fifth character.
            rtbRX_AlignFreq.Text = Mid$(cmbSelectChan.Items(RXchan).ToString, (InStr(cmbSelectChan.Items(RXchan).ToString, "RX: ", CompareMethod.Binary)) + 5)
            rtbRX_AlignFreq.SelectionAlignment = HorizontalAlignment.Center
            tcAlignIndex = 2
        End If

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub cmdProgSerNumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProgSerNumb.Click
        Dim SerNum As String = ""

        SerNum = rtbSerNumb.Text
        rtbSerNumb.SelectionAlignment = HorizontalAlignment.Center

        ' The serial number is written two characters at a time to 0054 through 0057, so 12345678
        ' goes out as 12, 34, 56 and 78. The first failure stops the sequence, which leaves the
        ' earlier pieces written and skips *04.
        If Comm.SendCmd(cmd_Wrt_RAM_wRst & "0054" & Mid$(SerNum, 1, 2) & Chr(13), 2, 2, 1) = False Then
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            Exit Sub
        End If

        If Comm.SendCmd(cmd_Wrt_RAM_wRst & "0055" & Mid$(SerNum, 3, 2) & Chr(13), 2, 2, 1) = False Then
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            Exit Sub
        End If

        If Comm.SendCmd(cmd_Wrt_RAM_wRst & "0056" & Mid$(SerNum, 5, 2) & Chr(13), 2, 2, 1) = False Then
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            Exit Sub
        End If

        If Comm.SendCmd(cmd_Wrt_RAM_wRst & "0057" & Mid$(SerNum, 7, 2) & Chr(13), 2, 2, 1) = False Then
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            Exit Sub
        End If

        Comm.SendCmd(cmd_Update_EE, 1, 2, 1)

        Me.Cursor = Cursors.Default
        Me.Refresh()

    End Sub
    Private Sub rtbSerNumb_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbSerNumb.KeyPress
        If e.KeyChar = Chr(13) Then
            e.KeyChar = Chr(0)
            ' MaxLength is set back to MyLength before the number is programmed.
            sender.MaxLength = MyLength
            cmdProgSerNumb_Click(sender, e)
        End If
    End Sub
    Private Sub rbReg(ByVal sender As Object, ByVal e As System.EventArgs) _
                                            Handles rbReg_H.Click, rbReg_L.Click, rbReg_I.Click, rbReg_D.Click
        Dim Result As String = ""

        rtbRegulator.Enabled = False
        lbl_Regulator.Visible = False

        ' The value sent is the character code of the first character of the button's caption,
        ' formatted to two places.
        Result = formattedHex(Asc(sender.Text), 2)
        rtbRegulator.Text = Result
        rtbRegulator.SelectionAlignment = HorizontalAlignment.Center

        ' Preset buttons write to 0053, while a typed code is written to 004F.
        If Comm.SendCmd(cmd_Wrt_RAM_w & EEModelReg & Result & Chr(13), 2, 2, 1) Then
            Comm.SendCmd(cmd_Update_EE, 1, 2, 1)
        Else
            MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        End If

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub rbReg_Other_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbReg_Other.Click
        rtbRegulator.Text = ""
        rtbRegulator.Enabled = True
        rtbRegulator.Focus()
        Me.Refresh()
    End Sub
    Private Sub rtbReg_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRegulator.KeyPress
        If e.KeyChar = Chr(13) Then
            e.KeyChar = Chr(0)
            sender.MaxLength = MyLength

            ' The typed text is sent exactly as entered.
            If Comm.SendCmd(cmd_Wrt_RAM_w & EEModelSubBand & sender.text & Chr(13), 2, 2, 1) Then
                Comm.SendCmd(cmd_Update_EE, 1, 2, 1)
                lbl_Regulator.Visible = True
                ' The label shows the character whose code is the typed hex value.
                lbl_Regulator.Text = Chr(hex2num(sender.text))
            Else
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If

            Me.Cursor = Cursors.Default
        ElseIf Len(sender.text) = sender.MaxLength Then
            ' Once the text reaches MaxLength, every further key is dropped, including backspace.
            e.KeyChar = Chr(0)
        ElseIf InStr("abcdef", e.KeyChar) > 0 Then
            ' Lowercase a to f are converted to capitals; other characters pass through unchanged.
            e.KeyChar = UCase(e.KeyChar)
            Me.Cursor = Cursors.Default
        End If
        rtbRegulator.SelectionAlignment = HorizontalAlignment.Center
    End Sub

#End Region

End Class
