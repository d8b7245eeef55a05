' Edit handlers for rich text boxes on the main form, where the user types a per-channel setting
' and commits it with Enter. Each box runs the same cycle: Enter saves its text in the shared
' OldValue field, KeyPress on Enter sends the value to the device and updates OldValue and the
' cached currAlignmentData, and Leave puts OldValue back if the text was changed but not
' committed. Deviation and MODBAL boxes write through Comm.SendCmd19 or SendCmd20 and stop at
' BadWrite on failure, while power and CD calibration boxes send a text command through SendCmd
' and check no result. ChangesMade collects a bit flag for each group edited. Because OldValue is
' one field shared by every box, each box's Enter handler must run before its KeyPress and Leave.
Imports System.Math

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uncommitted edits are discarded: whatever differs from OldValue, the text held at focus or
    ''' at the last successful commit, is replaced.
    ''' </summary>
    Private Sub rtbDevCh1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbDevCh1.Leave
        If sender.Text <> OldValue Then
            sender.Text = OldValue
        End If
        ' Alignment is applied again after the text may have been replaced, so the box stays
        ' centered.
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    ''' <summary>
    ''' Only one box has focus at a time, so a single OldValue field is enough for all of them.
    ''' </summary>
    Private Sub rtbDevCh2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDevCh2.Enter
        OldValue = sender.Text
    End Sub
    Private Sub rtbDevCh2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbDevCh2.KeyPress
        ' VB's And does not short-circuit, so EnterKeypress runs on every keystroke; the commit
        ' only happens when it returns True and the key is Enter.
        If EnterKeypress(rtbDevCh2, e) And e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            ' OldValue and the label change only after the write. If the write fails, leaving the
            ' box brings back the old value.
            If (Not Comm.SendCmd20(formattedHexInt(270, 4), formattedString(sender.Text, 4), 1)) Then
                BadWrite()
                Exit Sub
            End If
            OldValue = sender.Text
            lblDevCh2.Text = sender.Text
            ' The cache keeps this value as a byte, so this step expects text that converts to
            ' 0–255; row index 1 is channel 2, and channel 1 would use row 0.
            currAlignmentData.DEVIATION(1, 1) = CByte(sender.Text)
            ' 128 marks this channel's deviation as customized, and ChangesMade bit 128 records
            ' that deviation was edited; for example 256 Or 128 gives 384, keeping the MODBAL
            ' flag.
            currAlignmentData.CustDEV(1) = 128
            ChangesMade = ChangesMade Or 128
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub rtbDevCh2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDevCh2.Leave
        If (sender.Text <> OldValue) Then sender.Text = OldValue
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtbMODBALCh1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbMODBALCh1.Enter
        OldValue = sender.Text
    End Sub
    Private Sub rtbMODBALCh1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbMODBALCh1.KeyPress
        If EnterKeypress(rtbMODBALCh1, e) And e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            ' Channel 1 writes with 188 and a final argument of 0; channel 2 below uses 268 and 1.
            ' On failure OldValue, the label and the cache are left as they were.
            If (Not Comm.SendCmd19(formattedHexInt(188, 4), formattedString(sender.Text, 4), 0)) Then
                BadWrite()
                Exit Sub
            End If
            OldValue = sender.Text
            lblMODBALCh1.Text = sender.Text
            ' Row 0 holds channel 1; the same column 1 is used for both channels.
            currAlignmentData.MODBAL(0, 1) = CByte(sender.Text)
            currAlignmentData.CustMODBAL(0) = 128
            ' Bit 256 flags a MODBAL edit; both channels set the same bit.
            ChangesMade = ChangesMade Or 256
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub rtbMODBALCh1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbMODBALCh1.Leave
        If (sender.Text <> OldValue) Then sender.Text = OldValue
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    Private Sub rtbMODBALCh2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbMODBALCh2.Enter
        OldValue = sender.Text
    End Sub
    Private Sub rtbMODBALCh2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbMODBALCh2.KeyPress
        If EnterKeypress(rtbMODBALCh2, e) And e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            If (Not Comm.SendCmd19(formattedHexInt(268, 4), formattedString(sender.Text, 4), 1)) Then
                BadWrite()
                Exit Sub
            End If
            OldValue = sender.Text
            lblMODBALCh2.Text = sender.Text
            currAlignmentData.MODBAL(1, 1) = CByte(sender.Text)
            currAlignmentData.CustMODBAL(1) = 128
            ChangesMade = ChangesMade Or 256
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub rtbMODBALCh2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbMODBALCh2.Leave
        If (sender.Text <> OldValue) Then sender.Text = OldValue
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtbPWRLCh1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbPWRLCh1.Enter
        OldValue = sender.Text
    End Sub
    Private Sub rtbPWRLCh1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbPWRLCh1.KeyPress
        If EnterKeypress(rtbPWRLCh1, e) And e.KeyChar = Chr(Keys.Enter) Then
            Dim Cvalue As Integer
            e.KeyChar = ""
            sender.MaxLength = MyLength
            e.KeyChar = ""
            ' OldValue is updated before the send and whatever its outcome, so Leave will keep the
            ' new text even if the device did not accept it.
            OldValue = sender.Text
            ' The text is scaled by 100 through late-bound multiplication, so "12.5" becomes 1250.
            ' It is padded by formattedString, followed by channel digit "0" and a carriage
            ' return.
            SendCmd(cmd_Lo_Power + formattedString(CStr(sender.Text * 100), 4) + "0" + vbCr, 1, 2, 1)
            ChangesMade = ChangesMade Or 512
            ' Assigning to an Integer rounds the scaled value, so fractions past two decimals are
            ' lost.
            Cvalue = (100 * Val(rtbPWRLCh1.Text))
            ' The scaled value is split into high and low bytes: 1250 / 256 = 4.88 gives 4, and
            ' 1250 And 255 gives 226, since 4 × 256 + 226 = 1250.
            currAlignmentData.PWRL(0, 0) = Int(Cvalue / (2 ^ 8))
            currAlignmentData.PWRL(0, 1) = Int(Cvalue And 255)
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub rtbPWRLCh1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbPWRLCh1.Leave
        If (sender.Text <> OldValue) Then sender.Text = OldValue
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    Private Sub rtbPWRLCh2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbPWRLCh2.Enter
        OldValue = sender.Text
    End Sub
    Private Sub rtbPWRLCh2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbPWRLCh2.KeyPress
        If EnterKeypress(rtbPWRLCh2, e) And e.KeyChar = Chr(Keys.Enter) Then
            Dim Cvalue As Integer
            e.KeyChar = ""
            sender.MaxLength = MyLength
            OldValue = sender.Text
            ' Same as channel 1 except for channel digit "1" and row 1 of PWRL.
            SendCmd(cmd_Lo_Power + formattedString(CStr(sender.Text * 100), 4) + "1" + vbCr, 1, 2, 1)
            ChangesMade = ChangesMade Or 512
            Cvalue = (100 * Val(rtbPWRLCh2.Text))
            currAlignmentData.PWRL(1, 0) = Int(Cvalue / (2 ^ 8))
            currAlignmentData.PWRL(1, 1) = Int(Cvalue And 255)
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rtbPWRLCh2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbPWRLCh2.Leave
        If (sender.Text <> OldValue) Then sender.Text = OldValue
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtbPWRHCh1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbPWRHCh1.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbPWRHCh1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbPWRHCh1.KeyPress
        If EnterKeypress(rtbPWRHCh1, e) And e.KeyChar = Chr(Keys.Enter) Then
            Dim Cvalue As Integer
            e.KeyChar = ""
            sender.MaxLength = MyLength
            OldValue = sender.Text
            ' Same flow as the low-power boxes but with cmd_Hi_Power and the PWRH cache; both
            ' power groups set ChangesMade bit 512.
            SendCmd(cmd_Hi_Power + formattedString(CStr(sender.Text * 100), 4) + "0" + vbCr, 1, 2, 1)
            ChangesMade = ChangesMade Or 512
            Cvalue = (100 * Val(rtbPWRHCh1.Text))
            currAlignmentData.PWRH(0, 0) = Int(Cvalue / (2 ^ 8))
            currAlignmentData.PWRH(0, 1) = Int(Cvalue And 255)
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub rtbPWRHCh1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbPWRHCh1.Leave
        If (sender.Text <> OldValue) Then sender.Text = OldValue
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    Private Sub rtbPWRHCh2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbPWRHCh2.Enter
        OldValue = sender.Text
    End Sub
    Private Sub rtbPWRHCh2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbPWRHCh2.KeyPress
        If EnterKeypress(rtbPWRHCh2, e) And e.KeyChar = Chr(Keys.Enter) Then
            Dim Cvalue As Integer
            e.KeyChar = ""
            sender.MaxLength = MyLength
            OldValue = sender.Text
            ' Channel digit "1" selects channel 2 and fills row 1 of PWRH.
            SendCmd(cmd_Hi_Power + formattedString(CStr(sender.Text * 100), 4) + "1" + vbCr, 1, 2, 1)
            ChangesMade = ChangesMade Or 512
            Cvalue = (100 * Val(rtbPWRHCh2.Text))
            currAlignmentData.PWRH(1, 0) = Int(Cvalue / (2 ^ 8))
            currAlignmentData.PWRH(1, 1) = Int(Cvalue And 255)
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub rtbPWRHCh2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbPWRHCh2.Leave
        If (sender.Text <> OldValue) Then sender.Text = OldValue
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtbCD_CAL_LOW_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbCD_CAL_LOW.Enter
        OldValue = sender.Text
    End Sub
    Private Sub rtbCD_CAL_LOW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbCD_CAL_LOW.KeyPress
        If EnterKeypress(rtbCD_CAL_LOW, e) And e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            Cursor = Cursors.WaitCursor
            ' The entry is normalized to one decimal before anything else uses it: "12.34" becomes
            ' "12.3", and 0.5 becomes ".5" because the # places drop the leading zero.
            rtbCD_CAL_LOW.Text = Format(Val(rtbCD_CAL_LOW.Text), "###.0")
            rtbCD_CAL_LOW.SelectionAlignment = HorizontalAlignment.Center
            ' OldValue takes the normalized text, so Leave treats it as committed.
            OldValue = rtbCD_CAL_LOW.Text
            ' Only the magnitude is sent, in tenths: "-12.3" and "12.3" both send 123.
            SendCmd(cmd_CD_Lo_Cal_Pnt + formattedString(CStr(Abs(Val(rtbCD_CAL_LOW.Text) * 10)), 4) + vbCr, 1, 2, 1)
            ' The stored value is the 16-bit two's-complement negative of the tenths, whatever
            ' sign was typed: 123 gives 65536 - 123 = 65413.
            CD_CAL_LOW = 65536 - Abs(Val(rtbCD_CAL_LOW.Text) * 10)
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub rtbCD_CAL_LOW_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbCD_CAL_LOW.Leave
        ' The restored text gets the same one-decimal format that the commit applies.
        If (sender.Text <> OldValue) Then sender.Text = Format(Val(OldValue), "###.0")
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    Private Sub rtbCD_CAL_HI_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbCD_CAL_HI.Enter
        OldValue = sender.Text
    End Sub
    Private Sub rtbCD_CAL_HI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbCD_CAL_HI.KeyPress
        If EnterKeypress(rtbCD_CAL_HI, e) And e.KeyChar = Chr(Keys.Enter) Then
            e.KeyChar = ""
            Cursor = Cursors.WaitCursor
            rtbCD_CAL_HI.Text = Format(Val(rtbCD_CAL_HI.Text), "###.0")
            rtbCD_CAL_HI.SelectionAlignment = HorizontalAlignment.Center
            OldValue = rtbCD_CAL_HI.Text
            ' Same as the low point: the magnitude in tenths goes out with cmd_CD_Hi_Cal_Pnt.
            SendCmd(cmd_CD_Hi_Cal_Pnt + formattedString(CStr(Abs(Val(rtbCD_CAL_HI.Text) * 10)), 4) + vbCr, 1, 2, 1)
            ' CD_CAL_HI uses the same 65536-minus-tenths form, so 45.0 gives 65086.
            CD_CAL_HI = 65536 - Abs(Val(rtbCD_CAL_HI.Text) * 10)
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub rtbCD_CAL_HI_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbCD_CAL_HI.Leave
        If (sender.Text <> OldValue) Then sender.Text = Format(Val(OldValue), "###.0")
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
End Class
