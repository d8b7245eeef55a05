Imports System.Threading
Imports System.IO.Ports

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub rtbTXGN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXGN.KeyPress
        If EnterKeypress(sender, e) And e.KeyChar = vbCr Then    ' Check for Enter
            e.KeyChar = ""
            sender.MaxLength = MyLength
            ' Hold value in case OK message box
            hsTXGN.Value = sender.Text

            OldValue = sender.Text

            ' Zero is left as typed because "###" would blank it.
            If Val(rtbTXGN.Text) <> 0 Then rtbTXGN.Text = Format(Val(rtbTXGN.Text), "###")
            sender.SelectionAlignment = HorizontalAlignment.Center
            lblTXGN2.Text = sender.Text

            ' The wait cursor covers the serial exchange in the update call.
            Cursor = Cursors.WaitCursor

            Call UpdateTXGN()

            ' Bit 8 is shared by both gain boxes, 16 by both squelch boxes and 32 by the transmit
            ' offset. Or keeps any flags already set.
            ChangesMade = ChangesMade Or 8
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rtbTXGN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXGN.Leave
        ' Leaving the box without pressing Enter discards the typed text and shows the last
        ' committed value again.
        If sender.Text <> OldValue Then
            sender.Text = Format(Val(OldValue), "##0")
        End If
        rtbTXGN.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsTXGN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsTXGN.Enter
        OldValue = rtbTXGN.Text
    End Sub

    Private Sub hsTXGN_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsTXGN.Scroll
        'Allows for the user to use arrow value without setting focus on scroll bar.
        If rtbTXGN.Focused = False Then rtbTXGN.Focus()

        ' Scroll also fires when the position does not move, for example when the thumb is
        ' released. Those events are skipped so no duplicate command is sent.
        If e.NewValue <> e.OldValue Then
            OldValue = e.NewValue

            ' "###" would show nothing for zero, so zero is written as "0" explicitly.
            If Val(e.NewValue) <> 0 Then
                rtbTXGN.Text = Format(Val(e.NewValue), "###")
            Else
                rtbTXGN.Text = "0"
            End If

            rtbTXGN.SelectionAlignment = HorizontalAlignment.Center
            lblTXGN2.Text = rtbTXGN.Text

            Cursor = Cursors.WaitCursor

            Call UpdateTXGN()

            ChangesMade = ChangesMade Or 8
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Sends the gain as *15 plus three digits and stores it as one byte. The box must hold 0 to
    ''' 255, or CByte throws OverflowException.
    ''' </summary>
    Private Sub UpdateTXGN()
        Dim TXGN_Sent As String

        ' Format with "###" turns zero into an empty string, so zero is sent as the literal "000"
        ' and does not go through formattedString.
        If Val(rtbTXGN.Text) = 0 Then
            TXGN_Sent = "000"
        Else
            TXGN_Sent = formattedString(rtbTXGN.Text, 3)
        End If

        'Send to Controller   Comm: *15xxx{cR}
        SendCmd(cmd_Aux_In_Lvl & TXGN_Sent & vbCr, 1, 2, 1)

        'Update Alignment Array
        currAlignmentData.AuxInGNArray(0, 0) = CByte(Val(rtbTXGN.Text))
        ' Row 1 mirrors row 0, so both rows always hold the same gain.
        currAlignmentData.AuxInGNArray(1, 0) = currAlignmentData.AuxInGNArray(0, 0)
    End Sub

    Private Sub rtbRXGN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXGN.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbRXGN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRXGN.KeyPress
        'Pass the keystroke to the underlying control.
        If EnterKeypress(rtbRXGN, e) And e.KeyChar = vbCr Then    ' Check for Enter
            e.KeyChar = ""
            sender.MaxLength = MyLength
            ' Hold value in case OK message box
            hsRXGN.Value = CInt(rtbRXGN.Text)
            OldValue = rtbRXGN.Text
            lblRXGN2.Text = rtbRXGN.Text

            If Val(rtbRXGN.Text) <> 0 Then rtbRXGN.Text = Format(Val(rtbRXGN.Text), "###")
            rtbRXGN.SelectionAlignment = HorizontalAlignment.Center

            Cursor = Cursors.WaitCursor

            Call UpdateRXGN()

            'Add the RXGN change too.
            ChangesMade = ChangesMade Or 8
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rtbRXGN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXGN.Leave
        If sender.Text <> OldValue Then
            sender.Text = Format(Val(OldValue), "##0")
        End If
        rtbRXGN.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsRXGN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsRXGN.Enter
        OldValue = rtbRXGN.Text
    End Sub

    Private Sub hsRXGN_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsRXGN.Scroll
        If rtbRXGN.Focused = False Then rtbRXGN.Focus()

        If e.NewValue <> e.OldValue Then
            OldValue = e.NewValue
            ' Hold value in case OK message box

            If Val(e.NewValue) <> 0 Then
                rtbRXGN.Text = Format(Val(e.NewValue), "###")
            Else
                rtbRXGN.Text = "0"
            End If

            rtbRXGN.SelectionAlignment = HorizontalAlignment.Center
            lblRXGN2.Text = rtbRXGN.Text

            Cursor = Cursors.WaitCursor

            Call UpdateRXGN()

            ChangesMade = ChangesMade Or 8
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Same as UpdateTXGN, but with command *10 and AuxOutGNArray. The value must fit in a byte.
    ''' </summary>
    Private Sub UpdateRXGN()
        Dim RXGN_Sent As String

        If Val(rtbRXGN.Text) = 0 Then
            RXGN_Sent = "000"
        Else
            RXGN_Sent = formattedString(rtbRXGN.Text, 3)
        End If

        'Send to Controller   Comm: *10xxx{cR}
        SendCmd(cmd_Aux_Out_Lvl & RXGN_Sent & vbCr, 1, 2, 1)

        'Update Alignment Array
        currAlignmentData.AuxOutGNArray(0, 0) = CByte(Val(rtbRXGN.Text))
        currAlignmentData.AuxOutGNArray(1, 0) = currAlignmentData.AuxOutGNArray(0, 0)
    End Sub

    'High Squelch Threshold
    Private Sub rtbHiSq_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbHiSq.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbHiSq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbHiSq.KeyPress
        'Pass the keystroke to the underlying control.
        If EnterKeypress(rtbHiSq, e) And e.KeyChar = vbCr Then    ' Check for Enter
            e.KeyChar = ""
            sender.MaxLength = MyLength
            ' Hold value in case OK message box
            hsHiSq.Value = CInt(rtbHiSq.Text * 10)
            rtbHiSq.Text = Format(Val(rtbHiSq.Text), "###.0")
            rtbHiSq.SelectionAlignment = HorizontalAlignment.Center
            OldValue = rtbHiSq.Text
            lblHiSq2.Text = rtbHiSq.Text

            Cursor = Cursors.WaitCursor

            Call UpdateHiSq()

            ChangesMade = ChangesMade Or 16
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rtbHiSq_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbHiSq.Leave
        If sender.Text <> OldValue Then
            sender.Text = Format(Val(OldValue), "###.0")
        End If
        rtbHiSq.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsHiSq_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsHiSq.Enter
        OldValue = rtbHiSq.Text
    End Sub

    Private Sub hsHiSq_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsHiSq.Scroll
        If rtbHiSq.Focused = False Then rtbHiSq.Focus()

        If e.NewValue <> e.OldValue Then
            ' Hold value in case OK message box
            rtbHiSq.Text = Format((e.NewValue / 10), "###.0")
            rtbHiSq.SelectionAlignment = HorizontalAlignment.Center

            ' OldValue gets the same formatted string as the box, so Leave finds no difference and
            ' keeps it. Scroll value 456 shows as 45.6.
            OldValue = Format((e.NewValue / 10), "###.0")
            lblHiSq2.Text = rtbHiSq.Text

            Cursor = Cursors.WaitCursor

            Call UpdateHiSq()

            ChangesMade = ChangesMade Or 16

            Cursor = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Sends the threshold in tenths as *11 plus four digits. Math.Abs drops any sign from the
    ''' command.
    ''' </summary>
    Private Sub UpdateHiSq()
        Dim HiSq As Integer
        Dim i As Integer

        'Send to Controller
        '   Comm: *11xxxx{cR}
        SendCmd(cmd_CD_On & formattedString(Math.Abs(Val(rtbHiSq.Text) * 10), 4) & vbCr, 1, 2, 1)

        'Update Alignment Array
        HiSq = rtbHiSq.Text * 10

        For i = 0 To 1
            ' Splits the threshold, counted in tenths, into a high byte in column 0 and a low byte
            ' in column 1, written to rows 0 and 1 alike. 45.6 becomes 456, stored as 1 and 200.
            currAlignmentData.CarDetOnSet(i, 0) = Int(HiSq / 256) And &HFF
            currAlignmentData.CarDetOnSet(i, 1) = Int(HiSq And &HFF)
        Next i
    End Sub

    'Low Squelch Threshold
    Private Sub rtbLoSqSet_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbLoSqSet.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbLoSqSet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbLoSqSet.KeyPress
        'Pass the keystroke to the underlying control.
        If EnterKeypress(rtbLoSqSet, e) And e.KeyChar = vbCr Then    ' Check for Enter
            e.KeyChar = ""
            sender.MaxLength = MyLength
            ' Hold value in case OK message box
            hsLoSqSet.Value = CInt(rtbLoSqSet.Text * 10)
            rtbLoSqSet.Text = Format(Val(rtbLoSqSet.Text), "###.0")
            rtbLoSqSet.SelectionAlignment = HorizontalAlignment.Center
            OldValue = rtbLoSqSet.Text
            lblLoSqSet2.Text = rtbLoSqSet.Text

            Cursor = Cursors.WaitCursor

            Call UpdateLoSqSet()

            ChangesMade = ChangesMade Or 16

            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rtbLoSqSet_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbLoSqSet.Leave
        If sender.Text <> OldValue Then
            sender.Text = Format(Val(OldValue), "###.0")
        End If
        rtbLoSqSet.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsLoSqSet_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsLoSqSet.Enter
        OldValue = rtbLoSqSet.Text
    End Sub

    Private Sub hsLoSqSet_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsLoSqSet.Scroll
        If rtbLoSqSet.Focused = False Then rtbLoSqSet.Focus()

        If e.NewValue <> e.OldValue Then
            ' Hold value in case OK message box
            rtbLoSqSet.Text = Format((e.NewValue / 10), "###.0")
            rtbLoSqSet.SelectionAlignment = HorizontalAlignment.Center

            OldValue = Format((e.NewValue / 10), "###.0")
            lblLoSqSet2.Text = rtbLoSqSet.Text

            Cursor = Cursors.WaitCursor

            Call UpdateLoSqSet()

            ChangesMade = ChangesMade Or 16

            Cursor = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Same as UpdateHiSq, but with command *12 and CarDetOffSet.
    ''' </summary>
    Private Sub UpdateLoSqSet()
        Dim LoSqSet As Single
        Dim i As Integer

        'Send to Controller
        '   Comm: *12xxxx{cR}
        SendCmd(cmd_CD_Off & formattedString(Math.Abs(Val(rtbLoSqSet.Text) * 10), 4) & vbCr, 1, 2, 1)

        LoSqSet = rtbLoSqSet.Text * 10

        'Update Alignment Array
        For i = 0 To 1
            ' Same high/low split as the high squelch threshold, column 0 high and column 1 low.
            ' 12.5 becomes 125, stored as 0 and 125.
            currAlignmentData.CarDetOffSet(i, 0) = Int(LoSqSet / 256) And &HFF
            currAlignmentData.CarDetOffSet(i, 1) = Int(LoSqSet And &HFF)
        Next i
    End Sub

    Private Sub rtbTXFreq_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbTXFreq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXFreq.KeyPress
        'Don't allow spaces.
        If e.KeyChar = " "c Then
            e.KeyChar = ""

        ElseIf e.KeyChar = Chr(27) Then     ' Check for Esc by checking the keyascii code.
            e.KeyChar = ""
            ' Esc restores the last committed value and moves the scroll bar and label back to it.
            sender.Text = OldValue      ' If Esc is being pressed, go back to original number.
            hsTXFreq.Value = CInt(rtbTXFreq.Text)
            lblTXFreq2.Text = rtbTXFreq.Text

        ElseIf e.KeyChar = vbBack Then     ' Check for Backspace Keys.
            'Allow this to happen.

        ElseIf e.KeyChar = vbCr Then    'Check for Enter
            e.KeyChar = ""
            sender.MaxLength = MyLength

            ' On a False result the box reverts to the last committed value and its text is
            ' selected for retyping. Nothing is sent and ChangesMade is left as it was.
            If CompareMinMaxRTB(rtbTXFreq) = False Then
                rtbTXFreq.Text = OldValue
                rtbTXFreq.Focus()
                rtbTXFreq.Select(0, rtbTXFreq.Text.Length)
            Else
                hsTXFreq.Value = CInt(rtbTXFreq.Text)
                OldValue = rtbTXFreq.Text
                lblTXFreq2.Text = rtbTXFreq.Text

                Cursor = Cursors.WaitCursor

                Call UpdateTXFreq()

                'Add the TXFreq change too.
                ChangesMade = ChangesMade Or 32
            End If
            Cursor = Cursors.Default

        ElseIf InStr("0123456789-", CStr(e.KeyChar)) <= 0 Then    'Allow certain numbers only.
            e.KeyChar = Chr(0)
        End If

        rtbTXFreq.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtbTXFreq_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq.Leave
        If sender.Text <> OldValue Then
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsTXFreq_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsTXFreq.Enter
        ' Stores the scroll position as text, so OldValue matches what rtbTXFreq shows after a
        ' scroll.
        OldValue = CStr(hsTXFreq.Value)
    End Sub

    Private Sub hsTXFreq_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsTXFreq.Scroll
        If rtbTXFreq.Focused = False Then rtbTXFreq.Focus()

        If e.NewValue <> e.OldValue Then
            rtbTXFreq.Text = e.NewValue

            rtbTXFreq.SelectionAlignment = HorizontalAlignment.Center

            OldValue = rtbTXFreq.Text
            lblTXFreq2.Text = rtbTXFreq.Text

            Cursor = Cursors.WaitCursor

            Call UpdateTXFreq()

            ChangesMade = ChangesMade Or 32
            Cursor = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' Reads the unit's switch state with *96 and sends the signed offset with *16. Then it stores
    ''' the same offset in TX_FR_REF.
    ''' </summary>
    Private Sub UpdateTXFreq()
        Dim TXF As Integer
        Dim i As Integer
        Dim RXTX As Byte

        'I had a problem with the freq not changing
        'fast enough through the regs on the unit, so the return value was
        'still based on the old frequency versus the set frequency.

        'Get the RXTX Switch to var RXTX
        SendCmd(cmd_Radio_Status, 6, 2, 1)
        ' Bit 3 of the hex digit in the second character of Echo decides the path below. When it
        ' is set, the *16 command is sent alone. When it is clear, *16 is wrapped between *13 and
        ' *14 with 100 ms pauses.
        RXTX = hex2num(Mid(Echo, 2, 1))

        If Val(rtbTXFreq.Text) < 0 Then
            If (RXTX And &H8) = &H8 Then
                ' Negative offsets go out as a minus sign plus the magnitude, so -20 is sent as
                ' "*16-" followed by 20 formatted to width 4.
                SendCmd(cmd_Neg_Freq_Trm & formattedString(Math.Abs(Val(rtbTXFreq.Text)), 4) & vbCr, 1, 2, 1)
            Else
                'Send to Controller
                SendCmd(cmd_KEY_PTT, 1, 2, 1)
                Thread.Sleep(100)
                SendCmd(cmd_Neg_Freq_Trm & formattedString(Math.Abs(Val(rtbTXFreq.Text)), 4) & vbCr, 1, 2, 1)
                Thread.Sleep(100)
                SendCmd(cmd_UN_KEY_PTT, 1, 2, 1)
            End If
        Else
            If (RXTX And &H8) = &H8 Then
                'Send to Controller
                SendCmd(cmd_Pos_Freq_Trm & formattedString(Val(rtbTXFreq.Text), 4) & vbCr, 1, 1, 1)
            Else
                'Send to Controller
                SendCmd(cmd_KEY_PTT, 1, 2, 1)
                Thread.Sleep(100)
                SendCmd(cmd_Pos_Freq_Trm & formattedString(Val(rtbTXFreq.Text), 4) & vbCr, 1, 1, 1)
                Thread.Sleep(100)
                SendCmd(cmd_UN_KEY_PTT, 1, 2, 1)
            End If
        End If

        'Update Alignment Array
        TXF = rtbTXFreq.Text
        ' Stores the offset as the radio keeps it, high byte in column 0 and low byte in column 1,
        ' as in the squelch arrays. For an offset of -20 (&HFFEC) that gives 255 in column 0 and
        ' 236 in column 1. Both rows get the same pair.
        For i = 0 To 1
            currAlignmentData.TX_FR_REF(i, 0) = Int(TXF / 256) And &HFF
            currAlignmentData.TX_FR_REF(i, 1) = Int(TXF And &HFF)
        Next i

        ' This pause runs on the UI thread, so the form does not respond during it. On the wrapped
        ' path the method blocks about 300 ms in total.
        System.Threading.Thread.Sleep(100)
    End Sub

End Class
