' Form handlers for tuning radio alignment values: the RX frequency offset, high and low
' deviation, high and low modulation balance, and the channel 1 deviation. Each value has a rich
' text box and most have a matching scroll bar. Entering a control saves the current text in the
' shared OldValue field. Pressing Enter or moving the bar sends the value to the radio, records it
' in currAlignmentData and sets a bit in ChangesMade: 1024 for RX frequency, 128 for deviation,
' 256 for balance. Every Update routine copies the radio's reply from Echo into Echo2, and the
' Sort routine that runs after it reads the per-channel bytes back from Echo2, so Update must come
' first.
Imports System.Math
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "RX Freq Control"
    ''' <summary>
    ''' AdjRXFreq limits this setup to the first entry of an editing session; the Leave handlers
    ''' clear it. Besides saving OldValue, it shows the selected channel and its local oscillator
    ''' frequency in the combo text. VHF models add 43.65 MHz and other models subtract it.
    ''' </summary>
    Private Sub rtbRXFreq_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq.Enter
        If AdjRXFreq = False Then
            AdjRXFreq = True
            OldValue = sender.Text
            Dim bytChan As Byte
            If cmbSelectChan.SelectedIndex = 2 Then
                SendChar(cmd_Radio_Status, 300)
                ' Mid is 1-based, so this reads the two hex digits at characters 5 and 6 of the
                ' status reply, and And 7 keeps the low three bits. For example "0B" is 11, 11 And
                ' 7 = 3, and the label shows channel 4.
                bytChan = hex2num(Mid(Echo, 5, 2)) And 7
                If VHFmodel Then
                    ' FreqCh holds hertz in column 1, so dividing by 1000000 gives MHz. For
                    ' example 150000000 on a VHF model shows 193.65.
                    cmbSelectChan.Text = "Hardware Chan Select " & (bytChan + 1) & " *Local Oscillator:  " & (FreqCh(bytChan, 1) / 1000000 + 43.65) & " MHz  * "
                Else
                    cmbSelectChan.Text = "Hardware Chan Select " & (bytChan + 1) & " *Local Oscillator:  " & (FreqCh(bytChan, 1) / 1000000 - 43.65) & " MHz  * "
                End If
            ElseIf cmbSelectChan.SelectedIndex = 3 Then
                'Channel A selected
                If VHFmodel Then
                    ' RADFRQL is used as is, with no division by 1000000. The channel number comes
                    ' from the list index, so it reads 4.
                    cmbSelectChan.Text = "Hardware Chan Select " & (cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & (RadioData.ReadOnlys.RADFRQL + 43.65) & " MHz  * "
                Else
                    cmbSelectChan.Text = "Hardware Chan Select " & (cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & (RadioData.ReadOnlys.RADFRQL - 43.65) & " MHz  * "
                End If
            ElseIf cmbSelectChan.SelectedIndex = 4 Then
                If VHFmodel Then
                    cmbSelectChan.Text = "Hardware Chan Select " & (cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & (RadioData.ReadOnlys.RADFRQH + 43.65) & " MHz  * "
                Else
                    cmbSelectChan.Text = "Hardware Chan Select " & (cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & (RadioData.ReadOnlys.RADFRQH - 43.65) & " MHz  * "
                End If
            Else
                If VHFmodel Then
                    ' Any other index is used directly as the FreqCh row, so every remaining list
                    ' entry must match a row of that array.
                    cmbSelectChan.Text = "Hardware Chan Select " & (cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & (FreqCh(cmbSelectChan.SelectedIndex, 1) / 1000000 + 43.65) & " MHz  * "
                Else
                    cmbSelectChan.Text = "Hardware Chan Select " & (cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & (FreqCh(cmbSelectChan.SelectedIndex, 1) / 1000000 - 43.65) & " MHz  * "
                End If
            End If
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Space is swallowed. Escape restores OldValue into the box, the scroll bar and the label.
    ''' Backspace passes through unchanged. Enter validates and commits, and any other key is
    ''' allowed only if it is a digit or a minus sign. Assigning an empty string makes the key a
    ''' null character, which the box does not insert.
    ''' </summary>
    Private Sub rtbRXFreq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRXFreq.KeyPress
        If e.KeyChar = " "c Then
            e.KeyChar = ""
        ElseIf e.KeyChar = Chr(27) Then
            e.KeyChar = ""
            rtbRXFreq.Text = OldValue
            ' The scroll bar takes the text converted to a number, so OldValue must hold numeric
            ' text here.
            hsRXFreq.Value = rtbRXFreq.Text
            lblRXFreq2.Text = rtbRXFreq.Text
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = ""
            sender.MaxLength = MyLength
            ' When the value is out of range, the old value is restored and fully selected, so the
            ' user can retype it at once.
            If CompareMinMaxRTB(rtbRXFreq) = False Then 'Check within min and max values
                rtbRXFreq.Text = OldValue
                rtbRXFreq.Focus()
                rtbRXFreq.Select(0, rtbRXFreq.Text.Length)
            Else
                Cursor = Cursors.WaitCursor
                ' OldValue is updated only after UpdateRXFreq returns, because that routine puts
                ' OldValue back into the box if the radio is transmitting.
                UpdateRXFreq()
                hsRXFreq.Value = rtbRXFreq.Text
                OldValue = rtbRXFreq.Text
                ChangesMade = ChangesMade Or 1024
                Cursor = Cursors.Default
            End If
            lblRXFreq2.Text = rtbRXFreq.Text
        ElseIf InStr("0123456789-", e.KeyChar) <= 0 Then
            e.KeyChar = ""
        End If
        rtbRXFreq.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    ''' <summary>
    ''' Clearing AdjRXFreq makes the next entry re-read the channel. The combo goes back to index 2;
    ''' if it is already there, only its text is reset, since the Enter handler overwrote it.
    ''' </summary>
    Private Sub rtbRXFreq_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq.Leave
        AdjRXFreq = False
        If cmbSelectChan.SelectedIndex = 2 Then
            cmbSelectChan.Text = "Channel Controlled by Hardware"
        Else
            cmbSelectChan.SelectedIndex = 2
        End If
    End Sub
    Private Sub hsRXFreq_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsRXFreq.Scroll
        ' Focusing the box first runs rtbRXFreq_Enter when no edit is in progress, so OldValue and
        ' the oscillator label are captured before the new value lands.
        If AdjRXFreq = False Then rtbRXFreq.Focus()
        If Not (e.NewValue = e.OldValue) Then
            rtbRXFreq.Text = e.NewValue
            Cursor = Cursors.WaitCursor
            UpdateRXFreq()
            OldValue = rtbRXFreq.Text
            rtbRXFreq.SelectionAlignment = HorizontalAlignment.Center
            ChangesMade = ChangesMade Or 1024
            Cursor = Cursors.Default
            ' The bar is set again from the text because UpdateRXFreq may have reverted the text
            ' while transmitting, which moves the bar back.
            hsRXFreq.Value = rtbRXFreq.Text
            lblRXFreq2.Text = rtbRXFreq.Text
        End If
    End Sub
    Private Sub hsRXFreq_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsRXFreq.Leave
        AdjRXFreq = False
        If cmbSelectChan.SelectedIndex = 2 Then
            cmbSelectChan.Text = "Channel Controlled by Hardware"
        Else
            cmbSelectChan.SelectedIndex = 2
        End If
    End Sub
    ''' <summary>
    ''' Queries the radio status before sending anything. Bit 3 of the hex digit at character 2 of
    ''' the reply means transmitting; for example "9" is 1001 binary, so the send is refused.
    ''' </summary>
    Private Sub UpdateRXFreq()
        SendChar(cmd_Radio_Status, 300)
        Dim bytTestTX As Byte = hex2num(Mid(Echo, 2, 1))
        Dim FreqOffset As Integer
        If (bytTestTX And 8) = 8 Then 'VPI is transmitting
            rtbRXFreq.Text = OldValue
            rtbRXFreq.SelectionAlignment = HorizontalAlignment.Center
            MsgBox("RX frequency can not be set while transmitting.", MsgBoxStyle.Critical, "Radio is Transmitting")
        Else
            ' Val reads the leading number, so "-20" gives -20. A negative offset is sent as the
            ' negative-trim command followed by formattedString(20, 4); zero or a positive offset
            ' uses the positive-trim command.
            FreqOffset = Val(rtbRXFreq.Text)
            If FreqOffset < 0 Then
                SendCmd(cmd_Neg_Freq_Trm & formattedString(Abs(Val(rtbRXFreq.Text)), 4) & vbCr, 1, 2, 1)
            Else
                SendCmd(cmd_Pos_Freq_Trm & formattedString(FreqOffset, 4) & vbCr, 1, 2, 1)

            End If
        End If

        'DATA  22E1=chnl  22E0=chnl
        FreqOffset = CDbl(rtbRXFreq.Text)  'LO REF save
        ' Both reference slots get the offset as the radio keeps it, a 16-bit word with the high
        ' byte in column 0 and the low byte in column 1. For -20 this is &HFFEC, so column 0 = 255
        ' and column 1 = 236. This also runs when the radio was transmitting. The text was reset
        ' to OldValue in that case, so the old offset is stored again.
        For bytChan = 0 To 1 ' REFFR
            currAlignmentData.RX_FR_REF(bytChan, 0) = Int(FreqOffset / 256) And 255 'ModFreq
            currAlignmentData.RX_FR_REF(bytChan, 1) = Int(FreqOffset And 255) 'ModFreq
        Next bytChan
    End Sub
#End Region

#Region "ADEVH Control"
    Private Sub rtbADEVH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbADEVH.Enter
        ' All editors share this one OldValue field, so it always holds the saved text of the
        ' control entered last.
        OldValue = sender.Text

    End Sub
    Private Sub rtbADEVH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbADEVH.KeyPress
        ' EnterKeypress decides whether the key is handled at all, and only Enter commits. The
        ' scroll bar is synced before the send, and SortADev runs after UpdateADEVH so that Echo2
        ' holds the new reply.
        If EnterKeypress(rtbADEVH, e) = True Then
            If e.KeyChar = Chr(13) Then
                e.KeyChar = ""
                sender.MaxLength = MyLength
                hsADEVH.Value = rtbADEVH.Text
                OldValue = rtbADEVH.Text
                Cursor = Cursors.WaitCursor
                UpdateADEVH()
                ChangesMade = ChangesMade Or 128

                SortADev()
                Cursor = Cursors.Default
            End If
        End If
    End Sub
    Private Sub hsADEVH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsADEVH.Enter
        OldValue = rtbADEVH.Text
    End Sub
    Private Sub hsADEVH_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsADEVH.Scroll
        ' Focusing the box runs its Enter handler, which saves the text; the next lines then
        ' replace OldValue with the bar's new position.
        If rtbADEVH.Focused = False Then rtbADEVH.Focus()
        If e.NewValue <> e.OldValue Then
            rtbADEVH.Text = e.NewValue
            rtbADEVH.SelectionAlignment = HorizontalAlignment.Center
            OldValue = e.NewValue
            Cursor = Cursors.WaitCursor
            UpdateADEVH()
            ChangesMade = ChangesMade Or 128
            SortADev()
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Sends the high deviation command with the value at width 4, and keeps the reply in Echo2 for
    ''' SortADev.
    ''' </summary>
    Private Sub UpdateADEVH()
        SendCmd(cmd_Algn_Dev_Hi & formattedString(rtbADEVH.Text, 4) & vbCr, 10, 2, 1)
        'DATA  22E4=High Devfreq 22E6=Low devfereq
        Echo2 = Echo
        Dim bytChan As Integer
        For bytChan = 0 To 1
            ' CustDev is a bit mask, with bit 0 for channel 0 and bit 1 for channel 1. For example
            ' CustDev = 2 makes only channel 1 custom. A custom channel gets its own DEVIATION(ch,
            ' 1) written to its record at ch * SZ_CHANNEL_STRUCT + EEChanStart +
            ' EE_DeviationOffset and is flagged &H80; the other channel is flagged 0.
            If (CustDev And 2 ^ bytChan) Then
                ' If a write fails, BadWrite runs and the routine exits, so ADEVH below is not
                ' updated.
                If Not SendCmd20(formattedHexInt(bytChan * SZ_CHANNEL_STRUCT + EEChanStart + EE_DeviationOffset, 4), formattedString(currAlignmentData.DEVIATION(bytChan, 1), 4), bytChan) Then BadWrite() : Exit Sub
                currAlignmentData.CustDEV(bytChan) = &H80
            Else
                currAlignmentData.CustDEV(bytChan) = 0
            End If
        Next
        currAlignmentData.ADEVH = rtbADEVH.Text
    End Sub
#End Region

#Region "ADEVL Control"

    Private Sub rtbADEVL_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbADEVL.Enter
        OldValue = sender.Text
    End Sub
    Private Sub rtbADEVL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbADEVL.KeyPress
        If EnterKeypress(rtbADEVL, e) = True Then
            If e.KeyChar = Chr(13) Then
                e.KeyChar = ""
                sender.MaxLength = MyLength
                hsADEVL.Value = rtbADEVL.Text
                OldValue = rtbADEVL.Text
                Cursor = Cursors.WaitCursor
                UpdateADEVL()
                ChangesMade = ChangesMade Or 128

                SortADev()
                Cursor = Cursors.Default
            End If
        End If
    End Sub
    Private Sub hsADEVL_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsADEVL.Enter
        OldValue = rtbADEVL.Text
    End Sub
    Private Sub hsADEVL_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsADEVL.Scroll
        If rtbADEVL.Focused = False Then rtbADEVL.Focus()
        If e.NewValue <> e.OldValue Then
            rtbADEVL.Text = e.NewValue
            OldValue = e.NewValue
            rtbADEVL.SelectionAlignment = HorizontalAlignment.Center
            Cursor = Cursors.WaitCursor
            UpdateADEVL()
            ChangesMade = ChangesMade Or 128
            SortADev()
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Same flow as UpdateADEVH, but it sends the low deviation command and stores ADEVL.
    ''' </summary>
    Private Sub UpdateADEVL()
        SendCmd(cmd_Algn_Dev_Lo & formattedString(rtbADEVL.Text, 4) & vbCr, 10, 2, 1)
        'DATA  22E4=High Devfreq 22E6=Low devfereq
        Echo2 = Echo
        Dim bytChan As Integer
        For bytChan = 0 To 1
            If (CustDev And 2 ^ bytChan) Then
                If Not SendCmd20(formattedHexInt(bytChan * SZ_CHANNEL_STRUCT + EEChanStart + EE_DeviationOffset, 4), formattedString(currAlignmentData.DEVIATION(bytChan, 1), 4), bytChan) Then BadWrite() : Exit Sub
                currAlignmentData.CustDEV(bytChan) = &H80
            Else
                currAlignmentData.CustDEV(bytChan) = 0
            End If
        Next
        currAlignmentData.ADEVL = rtbADEVL.Text
    End Sub
    ''' <summary>
    ''' Only non-custom channels take their values from the reply. Each channel uses five
    ''' characters: channel 0 reads characters 1-2 into column 0 and 3-4 into column 1, and channel
    ''' 1 reads 6-7 and 8-9. LoadDevTable then redraws from currAlignmentData.
    ''' </summary>
    Private Sub SortADev()
        Dim bytChan As Integer
        For bytChan = 0 To 1
            If (CustDev And (2 ^ bytChan)) Then
            Else
                currAlignmentData.DEVIATION(bytChan, 1) = hex2num(Mid(Echo2, ((5 * bytChan) + 3), 2))
                currAlignmentData.DEVIATION(bytChan, 0) = hex2num(Mid(Echo2, ((5 * bytChan) + 1), 2))
            End If
        Next
        LoadDevTable()
    End Sub
#End Region

#Region "ABALH Control"
    Private Sub rtbAbalH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbABALH.Enter
        OldValue = sender.Text
    End Sub
    Private Sub rtbAbalH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbABALH.KeyPress
        If EnterKeypress(rtbABALH, e) = True Then
            If e.KeyChar = Chr(13) Then
                e.KeyChar = ""
                sender.MaxLength = MyLength
                hsABALH.Value = rtbABALH.Text
                OldValue = rtbABALH.Text
                Cursor = Cursors.WaitCursor
                UpdateAbalH()
                ChangesMade = ChangesMade Or 256
                SortABal()
                Cursor = Cursors.Default
            End If
        End If
    End Sub
    Private Sub hsAbalH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsABALH.Enter
        OldValue = rtbABALH.Text
    End Sub
    Private Sub hsAbalH_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsABALH.Scroll
        If rtbABALH.Focused = False Then rtbABALH.Focus()
        If e.NewValue <> e.OldValue Then
            rtbABALH.Text = e.NewValue
            OldValue = e.NewValue
            rtbABALH.SelectionAlignment = HorizontalAlignment.Center
            Cursor = Cursors.WaitCursor
            UpdateAbalH()
            ChangesMade = ChangesMade Or 256
            SortABal()
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub UpdateAbalH()
        ' Balance values are sent at width 3, while deviation values use width 4.
        SendCmd(cmd_Algn_BAL_Hi & formattedString(rtbABALH.Text, 3) & vbCr, 10, 2, 1)
        'DATA  25DC
        Echo2 = Echo
        Dim bytChan As Integer
        For bytChan = 0 To 1
            If (CustModBal And 2 ^ bytChan) Then
                ' A failed write here calls BadWrite but does not exit: the channel is still
                ' flagged &H80 and ABALH is still stored.
                If Not SendCmd19(formattedHexInt(bytChan * SZ_CHANNEL_STRUCT + EEChanStart + EE_ModBalOffset, 4), formattedString(currAlignmentData.MODBAL(bytChan, 1), 4), bytChan) Then BadWrite()
                currAlignmentData.CustMODBAL(bytChan) = &H80
            Else
                currAlignmentData.CustMODBAL(bytChan) = 0
            End If
        Next
        currAlignmentData.ABALH = rtbABALH.Text
    End Sub
#End Region

#Region "ABALL Control"
    Private Sub rtbABALL_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbABALL.Enter
        OldValue = sender.Text
    End Sub
    Private Sub rtbAbalL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbABALL.KeyPress
        If EnterKeypress(rtbABALL, e) = True Then
            If e.KeyChar = Chr(13) Then
                e.KeyChar = ""
                sender.MaxLength = MyLength
                hsABALL.Value = rtbABALL.Text
                OldValue = rtbABALL.Text
                Cursor = Cursors.WaitCursor
                UpdateAbalL()
                ChangesMade = ChangesMade Or 256
                SortABal()
                Cursor = Cursors.Default
            End If
        End If
    End Sub
    Private Sub hsABALL_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsABALL.Enter
        OldValue = rtbABALL.Text
    End Sub
    Private Sub hsAbalL_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsABALL.Scroll
        If rtbABALL.Focused = False Then rtbABALL.Focus()
        If e.NewValue <> e.OldValue Then
            rtbABALL.Text = e.NewValue
            OldValue = e.NewValue
            rtbABALL.SelectionAlignment = HorizontalAlignment.Center
            Cursor = Cursors.WaitCursor
            UpdateAbalL()
            ChangesMade = ChangesMade Or 256
            SortABal()
            Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Reads the balance reply with the same five-character-per-channel layout as SortADev; the
    ''' unary plus has no effect. Custom balance channels are left as they are, then LoadBalTable
    ''' redraws.
    ''' </summary>
    Private Sub SortABal()
        Dim bytChan As Integer
        For bytChan = 0 To 1
            If (CustModBal And (2 ^ bytChan)) Then
            Else
                currAlignmentData.MODBAL(bytChan, 1) = hex2num(Mid(Echo2, +(5 * bytChan) + 3, 2))
                currAlignmentData.MODBAL(bytChan, 0) = hex2num(Mid(Echo2, ((5 * bytChan) + 1), 2))
            End If
        Next
        LoadBalTable()
    End Sub
    ''' <summary>
    ''' Same flow as UpdateAbalH, but it sends the low balance command and stores ABALL.
    ''' </summary>
    Private Sub UpdateAbalL()
        SendCmd(cmd_Algn_BAL_Lo & formattedString(rtbABALL.Text, 3) & vbCr, 10, 2, 1)
        'DATA  25DC
        Echo2 = Echo
        Dim bytChan As Integer
        For bytChan = 0 To 1
            If (CustModBal And 2 ^ bytChan) Then
                If Not SendCmd19(formattedHexInt(bytChan * SZ_CHANNEL_STRUCT + EEChanStart + EE_ModBalOffset, 4), formattedString(currAlignmentData.MODBAL(bytChan, 1), 4), bytChan) Then BadWrite()
                currAlignmentData.CustMODBAL(bytChan) = &H80
            Else
                currAlignmentData.CustMODBAL(bytChan) = 0
            End If
        Next
        currAlignmentData.ABALL = rtbABALL.Text
    End Sub

#End Region

#Region "DEVCH1 Control"
    Private Sub rtbDevCh1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDevCh1.Enter
        OldValue = sender.Text
    End Sub
    ''' <summary>
    ''' Writes the typed value straight to address &amp;HBE for channel 0, with no scroll bar and no
    ''' radio reply. If the write fails, the handler exits before OldValue, the label or
    ''' currAlignmentData change.
    ''' </summary>
    Private Sub rtbDevCh1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbDevCh1.KeyPress
        If EnterKeypress(rtbDevCh1, e) = True Then
            If e.KeyChar = Chr(13) Then
                e.KeyChar = ""
                sender.MaxLength = MyLength
                If Not SendCmd20(formattedHexInt(&HBE, 4), formattedString(sender.Text, 4), 0) Then BadWrite() : Exit Sub
                OldValue = sender.Text
                lblDevCh1.Text = sender.Text
                ' CType to Byte needs the text to be a whole number from 0 to 255. The &H80 flag
                ' on the next line marks channel 0 as holding a custom deviation.
                currAlignmentData.DEVIATION(0, 1) = CType(sender.Text, Byte)
                currAlignmentData.CustDEV(0) = &H80
                ChangesMade = ChangesMade Or 128
                Cursor = Cursors.Default
            End If
        End If
    End Sub
#End Region

End Class
