' Handles editing of the receive-path mask, which is four rich text boxes that each hold one byte
' and are shown together as a dotted value in lblMask. Each box's KeyPress handler lets only
' digits through and commits the value when Enter is pressed. A commit sends a RAM write through
' SendChar, stores the byte in Structures.RadioData.ModemPrefs and flags ChangesMade. The Enter
' handlers save the control's text in the shared OldValue field before any edit. The Leave
' handlers then put that saved text back if an edit was not committed, so Enter must run before
' KeyPress or Leave can revert correctly.
Option Explicit On

Imports System.Globalization.CultureInfo
Imports System.IO.Ports

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Modem - Receive Path"


    ''' <summary>
    ''' Keys are checked in a fixed order: space, Escape, Backspace, carriage return, then digits.
    ''' Any key that reaches the end and is not a digit is discarded.
    ''' </summary>
    Private Sub rtbRP_SYSTEM_MASK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_SYSTEM_MASK.KeyPress
        If e.KeyChar = " "c Then
            ' Setting KeyChar to ChrW(0) cancels the key, so the character never reaches the box.
            e.KeyChar = ChrW(0)
            Exit Sub
        End If
        If Asc(e.KeyChar) = 27 Then ' escape key pressed
            e.KeyChar = ChrW(0)
            ' Escape restores the text saved in OldValue, which comes from the last Enter or
            ' commit. OldValue is one field shared by every control in this region, so it only
            ' holds the value for the control that last received focus.
            sender.Text = OldValue
            Exit Sub
        End If
        If e.KeyChar = ControlChars.Back Then
            Exit Sub
        End If
        If e.KeyChar = ControlChars.Cr Then
            ' The carriage return is cancelled so that the box never gets a new line, and the
            ' current text is then treated as a commit.
            e.KeyChar = ChrW(0)
            ' If the text is only a line feed, the entry is treated as empty: the old text is
            ' restored and selected for retyping. In this handler MaxLength is reset to MyLength
            ' only on this branch; the other three handlers reset it before this check.
            If sender.text = ControlChars.Lf Then
                sender.MaxLength = MyLength
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
                Exit Sub
            End If
            ' If CompareMinMaxRTB rejects the text, the previous value comes back and is selected,
            ' and nothing is sent.
            If CompareMinMaxRTB(sender) = False Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
                Exit Sub
            Else
                ' OldValue is updated before anything else, so the Leave handler sees the
                ' committed text and does not revert it.
                OldValue = sender.Text
                ' lblMask joins the four boxes with dots. For example, boxes holding 255, 0, 12
                ' and 3 display as 255.0.12.3.
                lblMask.Text = rtbRP_SYSTEM_MASK.Text & "." & rtbRP_GROUP_MASK.Text & "." & rtbRP_UNIT_MASK.Text & "." & rtbRP_SUBUNIT_MASK.Text
                'send data
                Me.Cursor = Cursors.WaitCursor
                ' Every command here begins with cmd_Wrt_RAM_w ("*53") and ends with a carriage
                ' return; only the second field and the value
                ' differ between the four boxes.
                SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_SYSTEM_MASK, 4) & formattedHex(CByte(sender.Text), 2) & ControlChars.Cr, 300)
                ' The wait cursor covers only the SendChar call. The cursor is restored once that
                ' call returns.
                Me.Cursor = Cursors.Default
                ' The local copy in ModemPrefs is updated only after the command has been sent.
                Structures.RadioData.ModemPrefs.RP_SYSTEM_MASK = CByte(sender.Text)
                ' Or 2048 sets bit 11 of ChangesMade and leaves other flags alone. For example, 5
                ' Or 2048 gives 2053, and setting the bit again changes nothing.
                ChangesMade = ChangesMade Or 2048
                Exit Sub
            End If
        End If
        ' InStr is 1-based and returns 0 when the character is not found, so any non-digit is
        ' cancelled here. Digits fall through and are typed normally.
        If InStr("0123456789", e.KeyChar) <= 0 Then
            e.KeyChar = ChrW(0)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Leaving without a commit throws away typed digits by restoring OldValue. Alignment is
    ''' reapplied because replacing Text can reset it.
    ''' </summary>
    Private Sub rtbRP_SYSTEM_MASK_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_SYSTEM_MASK.Leave
        If Not OldValue = sender.text Then sender.Text = OldValue
        sender.SelectionAlignment = HorizontalAlignment.Center

    End Sub
    ''' <summary>
    ''' This saves the value that Escape, a failed check or Leave will restore.
    ''' </summary>
    Private Sub rtbRP_GROUP_MASK_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_GROUP_MASK.Enter
        OldValue = sender.Text
    End Sub
    Private Sub rtbRP_GROUP_MASK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_GROUP_MASK.KeyPress
        If e.KeyChar = " "c Then
            e.KeyChar = ChrW(0)
            Exit Sub
        End If
        If Asc(e.KeyChar) = 27 Then ' escape key pressed
            e.KeyChar = ChrW(0)
            sender.Text = OldValue
            Exit Sub
        End If
        If e.KeyChar = ControlChars.Back Then
            Exit Sub
        End If
        If e.KeyChar = ControlChars.Cr Then
            e.KeyChar = ChrW(0)
            ' Here MaxLength goes back to MyLength before the line-feed check, so it is reset on
            ' every carriage return.
            sender.MaxLength = MyLength
            If sender.text = ControlChars.Lf Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
                Exit Sub
            End If
            If CompareMinMaxRTB(sender) = False Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
                Exit Sub
            Else
                OldValue = sender.Text
                ' Every box redraws the whole label, so lblMask always shows all four current box
                ' texts.
                lblMask.Text = rtbRP_SYSTEM_MASK.Text & "." & rtbRP_GROUP_MASK.Text & "." & rtbRP_UNIT_MASK.Text & "." & rtbRP_SUBUNIT_MASK.Text
                'send data
                Me.Cursor = Cursors.WaitCursor
                ' CByte raises an exception for text outside 0 to 255 or for empty text. For that
                ' reason the conversion only happens after CompareMinMaxRTB has accepted the
                ' entry. The value goes into a 2-wide field after the 4-wide field for
                ' Ram_RP_GROUP_MASK.
                SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_GROUP_MASK, 4) & formattedHex(CByte(sender.Text), 2) & ControlChars.Cr, 300)
                Me.Cursor = Cursors.Default
                Structures.RadioData.ModemPrefs.RP_GROUP_MASK = CByte(sender.Text)
                ' All four mask boxes set the same bit 2048, so ChangesMade cannot tell which byte
                ' changed.
                ChangesMade = ChangesMade Or 2048
                Exit Sub
            End If
        End If
        If InStr("0123456789", e.KeyChar) <= 0 Then
            e.KeyChar = ChrW(0)
            Exit Sub
        End If
    End Sub
    Private Sub rtbRP_GROUP_MASK_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_GROUP_MASK.Leave
        If Not OldValue = sender.text Then sender.Text = OldValue
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    Private Sub rtbRP_UNIT_MASK_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_UNIT_MASK.Enter
        OldValue = sender.Text
    End Sub
    Private Sub rtbRP_UNIT_MASK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_UNIT_MASK.KeyPress
        If e.KeyChar = " "c Then
            e.KeyChar = ChrW(0)
            Exit Sub
        End If
        ' Escape behaves the same here as in the other boxes and cancels only the edit in
        ' progress.
        If Asc(e.KeyChar) = 27 Then ' escape key pressed
            e.KeyChar = ChrW(0)
            sender.Text = OldValue
            Exit Sub
        End If

        If e.KeyChar = ControlChars.Back Then
            Exit Sub
        End If
        If e.KeyChar = ControlChars.Cr Then
            e.KeyChar = ChrW(0)
            sender.MaxLength = MyLength
            If sender.text = ControlChars.Lf Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()

                Exit Sub
            End If
            If CompareMinMaxRTB(sender) = False Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
                Exit Sub
            Else
                OldValue = sender.Text
                lblMask.Text = rtbRP_SYSTEM_MASK.Text & "." & rtbRP_GROUP_MASK.Text & "." & rtbRP_UNIT_MASK.Text & "." & rtbRP_SUBUNIT_MASK.Text
                'send data
                Me.Cursor = Cursors.WaitCursor
                ' This is the same command layout as the other boxes; only Ram_RP_UNIT_MASK
                ' differs as the second field.
                SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_UNIT_MASK, 4) & formattedHex(CByte(sender.Text), 2) & ControlChars.Cr, 300)
                Me.Cursor = Cursors.Default
                Structures.RadioData.ModemPrefs.RP_UNIT_MASK = CByte(sender.Text)
                ChangesMade = ChangesMade Or 2048
                Exit Sub
            End If
        End If
        If InStr("0123456789", e.KeyChar) <= 0 Then
            e.KeyChar = ChrW(0)
            Exit Sub
        End If
    End Sub
    Private Sub rtbRP_UNIT_MASK_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_UNIT_MASK.Leave
        ' If the user tabs away after typing without pressing Enter, the edit is discarded.
        If Not OldValue = sender.text Then sender.Text = OldValue
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    Private Sub rtbRP_SUBUNIT_MASK_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_SUBUNIT_MASK.Enter
        OldValue = sender.Text
    End Sub
    Private Sub rtbRP_SUBUNIT_MASK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_SUBUNIT_MASK.KeyPress
        If e.KeyChar = " "c Then
            e.KeyChar = ChrW(0)
            Exit Sub
        End If
        If Asc(e.KeyChar) = 27 Then ' escape key pressed
            e.KeyChar = ChrW(0)
            sender.Text = OldValue
            Exit Sub
        End If

        If e.KeyChar = ControlChars.Back Then
            Exit Sub
        End If
        If e.KeyChar = ControlChars.Cr Then
            e.KeyChar = ChrW(0)
            sender.MaxLength = MyLength
            ' A box holding only a line feed counts as empty and is never converted with CByte.
            If sender.text = ControlChars.Lf Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
                Exit Sub
            End If
            If CompareMinMaxRTB(sender) = False Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
                Exit Sub
            Else
                OldValue = sender.Text
                lblMask.Text = rtbRP_SYSTEM_MASK.Text & "." & rtbRP_GROUP_MASK.Text & "." & rtbRP_UNIT_MASK.Text & "." & rtbRP_SUBUNIT_MASK.Text
                'send data
                Me.Cursor = Cursors.WaitCursor
                ' The sent value and the value stored in the next line come from the same
                ' CByte(sender.Text), so the radio and ModemPrefs get the same byte.
                SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_SUBUNIT_MASK, 4) & formattedHex(CByte(sender.Text), 2) & ControlChars.Cr, 300)
                Me.Cursor = Cursors.Default
                Structures.RadioData.ModemPrefs.RP_SUBUNIT_MASK = CByte(sender.Text)
                ChangesMade = ChangesMade Or 2048
                Exit Sub
            End If
        End If
        If InStr("0123456789", e.KeyChar) <= 0 Then
            e.KeyChar = ChrW(0)
            Exit Sub
        End If
    End Sub
    Private Sub rtbRP_SUBUNIT_MASK_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_SUBUNIT_MASK.Leave
        ' The comparison uses the shared OldValue. If another control's Enter ran in between, that
        ' control's saved text would be restored here.
        If Not OldValue = sender.text Then sender.Text = OldValue
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' The combo box's text is stored in the same OldValue field, which replaces whatever a mask
    ''' box had saved there.
    ''' </summary>
    Private Sub cbFSW_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFSW.Enter
        OldValue = sender.Text
    End Sub

#End Region

End Class
