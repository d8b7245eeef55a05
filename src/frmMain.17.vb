' Form handlers that edit modem settings and push each committed value to the radio. A keypress
' filter admits only valid characters, and Enter commits. A commit updates the labels and
' RadioData.ModemPrefs, then writes the value into device RAM with Comm.SendChar as command,
' 4-digit address, data and a carriage return. The shared OldValue field holds the last accepted
' text, so Escape and Leave can put it back. Enter captures it, and a commit refreshes it, so only
' one box can be mid-edit at a time. Tab helpers take pages off tcMain into colRemovedTabs and put
' them back later.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "CBO's"

    Private Sub cbFSW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbFSW.KeyPress

        ' Spaces are swallowed because the sync word is sent as raw characters and may contain
        ' only printable non-space ASCII.
        If e.KeyChar = " " Then
            e.KeyChar = vbNullChar
            Exit Sub
        End If

        ' Escape drops the edit and restores the last text sent to the device.
        If e.KeyChar = Chr(27) Then
            e.KeyChar = ""
            sender.Text = OldValue
            Exit Sub
        End If

        ' Backspace passes through untouched so the user can still correct text.
        If e.KeyChar = vbBack Then
            Exit Sub
        End If

        If e.KeyChar = Chr(13) Then

            ' The length is checked only on Enter. Three characters become 6 symbols and twelve
            ' become 24, so the count always fits the single byte written in UpdateFSW.
            If Len(sender.text) < 3 Or Len(sender.text) > 12 Then
                MsgBox("The Frame Sync Word must be 3 to 12 ASCII characters long!", 16, "Invalid Frame Sync Word!")
                sender.Text = OldValue
                sender.Focus()
                Exit Sub
            End If

            UpdateFSW()
        Else
            ' Codes 33 to 126 are the printable ASCII characters without space, and any other key
            ' is blanked.
            If Asc(e.KeyChar) > 32 And Asc(e.KeyChar) < 127 Then
                Exit Sub
            Else
                e.KeyChar = vbNullChar
            End If
        End If
    End Sub

    Private Sub cbFSW_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFSW.SelectedIndexChanged
        ' While Reading is set, a selection change only shows the value and sends nothing to the
        ' device.
        If Reading Then Exit Sub
        UpdateFSW()
    End Sub

#End Region

#Region "Sub UpdateFSW()"


    Private Sub UpdateFSW()

        Dim NumSymbolsFSW As String

        ' The accepted text becomes the new restore point for Escape before anything is sent.
        OldValue = cbFSW.Text

        ' Each character counts as two symbols, so "ABCDE" gives "10" and NumSymbolsInFSW becomes
        ' 10.
        NumSymbolsFSW = CStr(Len(cbFSW.Text) * 2)

        RadioData.ModemPrefs.NumSymbolsInFSW = CByte(NumSymbolsFSW)

        lbl_n_Sym_FSW.Text = NumSymbolsFSW
        lbl_n_Sym_FSW2.Text = CStr(RadioData.ModemPrefs.NumSymbolsInFSW)

        RadioData.ModemPrefs.FSW = cbFSW.Text
        lblFSW3.Text = RadioData.ModemPrefs.FSW
        lblFSW.Text = RadioData.ModemPrefs.FSW

        ' The swap works on a copy, so cbFSW and ModemPrefs.FSW keep the typed order while only
        ' the transmitted string is rearranged.
        Dim fswToSend As String = cbFSW.Text
        FormatFSW(fswToSend)

        Cursor = Cursors.WaitCursor

        ' Two writes follow: the rearranged word at Ram_FSW, then its symbol count as two digits
        ' at Ram_n_FSW_sym. The order matches the label updates above.
        Comm.SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_FSW, 4) & fswToSend & Chr(13), 300)
        Comm.SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_n_FSW_sym, 4) & formattedHex(CByte(NumSymbolsFSW), 2) & Chr(13), 300)

        Cursor = Cursors.Default

    End Sub
#End Region

#Region "Sub FormatFSW(ByRef fsw As String)"
    ''' <summary>
    ''' Reverses the order of two-character pairs but keeps the characters within each pair in
    ''' place. "ABCD" becomes "CDAB". With an odd length, the lone last character is padded with a
    ''' leading "0" and goes first, so "ABCDE" becomes "0ECDAB".
    ''' </summary>
    Private Sub FormatFSW(ByRef fsw As String)

        Dim pos As Integer
        Dim reversed As String = ""

        ' Odd case: pos starts at Len - 2 because the last character has already been taken as the
        ' padded first pair. For "ABC", pos is 1, giving "0C" and then "AB".
        If Len(fsw) Mod 2 > 0 Then
            pos = Len(fsw) - 2
            reversed = reversed & "0" & Microsoft.VisualBasic.Right(fsw, 1)
            Do While pos > 0
                reversed = reversed & Mid(fsw, pos, 2)
                pos = pos - 2
            Loop
        Else
            ' Even case: pos starts one before the end, so Mid takes the final pair first and
            ' steps back by two until pos drops to 0 or below.
            pos = Len(fsw) - 1
            Do While pos > 0
                reversed = reversed & Mid(fsw, pos, 2)
                pos = pos - 2
            Loop
        End If

        ' The result is written back through the ByRef parameter, replacing the caller's string.
        fsw = reversed

    End Sub
#End Region



#Region "RP_MsgRtyLim **********************************************************************"

    Private Sub rtbRP_MsgRtyLim_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_MsgRtyLim.Enter

        ' Snapshot taken on focus so that Escape, a failed check or Leave can return to it.
        OldValue = sender.Text

    End Sub

    Private Sub rtbRP_MsgRtyLim_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_MsgRtyLim.KeyPress

        If e.KeyChar = " " Then
            e.KeyChar = vbNullChar
            Exit Sub
        End If

        If e.KeyChar = Chr(27) Then
            e.KeyChar = ""
            sender.Text = OldValue
            Exit Sub
        End If

        If e.KeyChar = vbBack Then
            Exit Sub
        End If

        If e.KeyChar = Chr(13) Then
            ' Enter is consumed so it is not inserted into the rich text box as a new line.
            e.KeyChar = ""

            ' MaxLength is reset before validation. CompareMinMaxRTB then decides whether the text
            ' is accepted.
            sender.MaxLength = MyLength

            ' On a failed check, the old value comes back fully selected so the user can retype it
            ' at once.
            If CompareMinMaxRTB(sender) = False Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
            Else
                ' OldValue is updated before the write so the following Leave keeps the new text
                ' instead of reverting it.
                OldValue = sender.Text
                lblRP_MsgRtyLim.Text = rtbRP_MsgRtyLim.Text

                Cursor = Cursors.WaitCursor

                ' CByte needs the text to be a whole number from 0 to 255. The value goes out as
                ' two digits after the 4-digit RAM address.
                Comm.SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_MsgRtyLim, 4) & formattedHex(CByte(sender.Text), 2) & Chr(13), 300) '* + 53 + ADR + DATA

                Cursor = Cursors.Default

                RadioData.ModemPrefs.RP_MsgRtyLim = CByte(sender.Text)
                ' Or-ing the flag marks preamble settings as changed without clearing any other
                ' pending change bits.
                ChangesMade = ChangesMade Or ChangesMadeVals.M_PreambleInfo
            End If
        Else
            ' Only digits are allowed. InStr returns 0 when the key is not in the list, so every
            ' other key is blanked.
            If InStr("0123456789", e.KeyChar) <= 0 Then
                e.KeyChar = vbNullChar
                Exit Sub
            End If
        End If
    End Sub

    Private Sub rtbRP_MsgRtyLim_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_MsgRtyLim.Leave

        ' Leaving without Enter throws away any uncommitted typing, because OldValue changes only
        ' on Enter or a successful commit.
        If Not OldValue = sender.Text Then
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center

    End Sub

#End Region

#Region "RP_TimeOutTime **********************************************************************"

    Private Sub rtbRP_TimeOutTime_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_TimeOutTime.Enter

        ' Same snapshot as the other boxes. Every box shares the single OldValue field.
        OldValue = sender.Text

    End Sub

    Private Sub rtbRP_TimeOutTime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_TimeOutTime.KeyPress

        If e.KeyChar = " " Then
            e.KeyChar = vbNullChar
            Exit Sub
        End If

        If e.KeyChar = Chr(27) Then
            e.KeyChar = ""
            sender.Text = OldValue
            Exit Sub
        End If

        If e.KeyChar = vbBack Then
            Exit Sub
        End If

        If e.KeyChar = Chr(13) Then
            ' Enter is consumed so no new line reaches the box.
            e.KeyChar = ""

            sender.MaxLength = MyLength

            If CompareMinMaxRTB(sender) = False Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
            Else
                ' Refreshed before the write so that Leave keeps the committed value.
                OldValue = sender.Text
                lblRP_TimeOutTime.Text = rtbRP_TimeOutTime.Text

                Cursor = Cursors.WaitCursor

                ' Writes the single-byte value at Ram_RP_TimeOutTime. The text must convert to 0
                ' to 255 for CByte.
                Comm.SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_TimeOutTime, 4) & formattedHex(CByte(sender.Text), 2) & Chr(13), 300) '* + 53 + ADR + DATA

                Cursor = Cursors.Default

                RadioData.ModemPrefs.RP_TimeOutTime = CByte(sender.Text)
                ChangesMade = ChangesMade Or ChangesMadeVals.M_PreambleInfo
            End If
        Else
            If InStr("0123456789", e.KeyChar) <= 0 Then
                e.KeyChar = vbNullChar
                Exit Sub
            End If
        End If
    End Sub

    Private Sub rtbRP_TimeOutTime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_TimeOutTime.Leave

        ' Uncommitted edits are discarded on leaving.
        If Not OldValue = sender.Text Then
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center

    End Sub

#End Region

#Region "RP_DeadCarBefrSymSync **********************************************************************"

    Private Sub rtbRP_DeadCarBefrSymSync_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_DeadCarBefrSymSync.Enter

        OldValue = sender.Text

    End Sub

    Private Sub rtbRP_DeadCarBefrSymSync_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_DeadCarBefrSymSync.KeyPress

        If e.KeyChar = " " Then
            e.KeyChar = vbNullChar
            Exit Sub
        End If

        If e.KeyChar = Chr(27) Then
            e.KeyChar = ""
            sender.Text = OldValue
            ' This box recenters its text after Escape as well, because restoring Text can lose
            ' the centered alignment.
            sender.SelectionAlignment = HorizontalAlignment.Center
            Exit Sub
        End If

        If e.KeyChar = vbBack Then
            Exit Sub
        End If

        If e.KeyChar = Chr(13) Then
            e.KeyChar = ""

            sender.MaxLength = MyLength

            If CompareMinMaxRTB(sender) = False Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
            Else
                ' Alignment is reapplied before the value is stored and sent.
                sender.SelectionAlignment = HorizontalAlignment.Center
                OldValue = sender.Text
                lblRP_DeadCarBefrSymSync.Text = rtbRP_DeadCarBefrSymSync.Text

                Cursor = Cursors.WaitCursor

                ' Single-byte write at Ram_RP_DeadCarBefrSymSync, with the same command layout as
                ' the other boxes.
                Comm.SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_DeadCarBefrSymSync, 4) & formattedHex(CByte(sender.Text), 2) & Chr(13), 300) '* + 53 + ADR + DATA

                Cursor = Cursors.Default

                RadioData.ModemPrefs.RP_DeadCarBefrSymSync = CByte(sender.Text)
                ChangesMade = ChangesMade Or ChangesMadeVals.M_PreambleInfo
            End If
        Else
            ' Each accepted digit also recenters the line, unlike the sibling boxes, which only
            ' filter.
            If InStr("0123456789", e.KeyChar) > 0 Then
                sender.SelectionAlignment = HorizontalAlignment.Center
            Else
                e.KeyChar = vbNullChar
                Exit Sub
            End If
        End If
    End Sub

    Private Sub rtbRP_DeadCarBefrSymSync_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_DeadCarBefrSymSync.Leave

        ' Restores the last committed value when focus leaves without a commit.
        If Not OldValue = sender.Text Then
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center

    End Sub

#End Region

#Region "RP_PartPacketTimeOut **********************************************************************"

    Private Sub rtbRP_PartPacketTimeOut_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_PartPacketTimeOut.Enter

        ' Snapshot for Escape and Leave.
        OldValue = sender.Text

    End Sub

    Private Sub rtbRP_PartPacketTimeOut_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_PartPacketTimeOut.KeyPress

        If e.KeyChar = " " Then
            e.KeyChar = vbNullChar
            Exit Sub
        End If

        If e.KeyChar = Chr(27) Then
            e.KeyChar = ""
            sender.Text = OldValue
            Exit Sub
        End If

        If e.KeyChar = vbBack Then
            Exit Sub
        End If

        If e.KeyChar = Chr(13) Then
            e.KeyChar = ""

            ' Validation follows the same path as the other RP boxes.
            sender.MaxLength = MyLength

            If CompareMinMaxRTB(sender) = False Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
            Else
                ' Committed value becomes the new restore point before the device write.
                OldValue = sender.Text
                lblRP_PartPacketTimeOut.Text = rtbRP_PartPacketTimeOut.Text

                Cursor = Cursors.WaitCursor

                ' Single-byte write at Ram_RP_PartPacketTimeOut.
                Comm.SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_PartPacketTimeOut, 4) & formattedHex(CByte(sender.Text), 2) & Chr(13), 300) '* + 53 + ADR + DATA

                Cursor = Cursors.Default

                RadioData.ModemPrefs.RP_PartPacketTimeOut = CByte(sender.Text)
                ChangesMade = ChangesMade Or ChangesMadeVals.M_PreambleInfo
            End If
        Else
            If InStr("0123456789", e.KeyChar) <= 0 Then
                e.KeyChar = vbNullChar
                Exit Sub
            End If
        End If
    End Sub

    Private Sub rtbRP_PartPacketTimeOut_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_PartPacketTimeOut.Leave

        ' Discards uncommitted typing on leaving.
        If Not OldValue = sender.Text Then
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center

    End Sub

#End Region

#Region "Common Code"

    ''' <summary>
    ''' Shows a write error and puts the cursor back, since the writers set WaitCursor before
    ''' sending.
    ''' </summary>
    Public Sub BadWrite()
        MsgBox("Error Writing Data!", 16, "Data Write Error!")
        Cursor = Cursors.Default
    End Sub
#End Region

#Region "TabControl Manipulations"

#Region "Remove_Tab(Tab_Number)"
    Private Sub Remove_Tab(ByVal Tab_Number As Integer)

        ' Removing a page shifts the indices of every later tab in tcMain down by one, so callers
        ' must account for earlier removals.
        RemovedTab = tcMain.TabPages.Item(Tab_Number)

        ' The page is kept under its Name as key, so it can be restored later instead of being
        ' lost.
        colRemovedTabs.Add(RemovedTab, RemovedTab.Name)
        tcMain.Controls.Remove(RemovedTab)

    End Sub
#End Region

#Region "Restore_Tab(Tab_Number)"
    ''' <summary>
    ''' Tab_Number indexes colRemovedTabs, not tcMain, so it counts removed pages rather than
    ''' visible ones.
    ''' </summary>
    Private Sub Restore_Tab(ByVal Tab_Number As Integer)

        ' Controls.Add appends the page, so a restored tab appears after the existing tabs rather
        ' than at its old position.
        tcMain.Controls.Add(colRemovedTabs.Item(Tab_Number))
        colRemovedTabs.Remove(Tab_Number)

    End Sub
#End Region

#End Region

End Class
