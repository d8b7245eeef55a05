' Edits four numeric ID parts in rich text boxes and shows them joined with dots in lblSStationID.
' On Enter key, an accepted value is sent through SendChar and stored in
' Structures.RadioData.ModemPrefs. All boxes share the form field OldValue. Each box's Enter event
' must run before its KeyPress and Leave handlers, so that OldValue holds that box's last accepted
' text for ESC, rejection and focus loss to restore. Any edit not committed with the Enter key is
' discarded when focus leaves the box.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Captures the text on focus. This is the value that ESC, a rejected entry or leaving without
    ''' committing will put back.
    ''' </summary>
    Private Sub rtbRP_SYSTEM_ID_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbRP_SYSTEM_ID.Enter
        OldValue = sender.Text

    End Sub

    ''' <summary>
    ''' An Enter-key commit copies the new text into OldValue, so only text typed without pressing
    ''' Enter is reverted here. The box is centered again afterwards.
    ''' </summary>
    Private Sub rtbRP_SYSTEM_ID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_SYSTEM_ID.Leave
        If Not OldValue = sender.Text Then
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtbRP_SYSTEM_ID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_SYSTEM_ID.KeyPress
        ' Spaces are swallowed and never reach the box.
        If e.KeyChar = Chr(32) Then  'space
            e.KeyChar = ""
            Exit Sub
        ElseIf e.KeyChar = Chr(27) Then ' ESC
            e.KeyChar = ""
            sender.Text = OldValue
            Exit Sub
        ElseIf e.KeyChar = Chr(&H8) Then  ' backspace
            Exit Sub        ' do normal backspace
        ElseIf e.KeyChar = Chr(13) Then
            e.KeyChar = ""
            ' MaxLength is reset from the shared MyLength before the text is checked.
            sender.MaxLength = MyLength
            ' A box whose text is only a line feed counts as no entry. The old text is restored
            ' and reselected so the user can type over it.
            If sender.text = vbLf Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
                Exit Sub
            End If


            ' CompareMinMaxRTB decides whether the text is acceptable. On failure the old text
            ' comes back, selected, and nothing is written.
            If Not CompareMinMaxRTB(sender) Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
                Exit Sub
            End If

            ' OldValue is updated before anything is sent, so the Leave handler keeps the
            ' committed text instead of reverting it.
            OldValue = sender.Text
            lblSStationID.Text = rtbRP_SYSTEM_ID.Text & "." & _
                rtbRP_GROUP_ID.Text & "." & _
                rtbRP_UNIT_ID.Text & "." & _
                rtbRP_SUBUNIT_ID.Text

            ' The wait cursor covers the SendChar call, which is given 300 as its second argument.
            Me.Cursor = Cursors.WaitCursor
            ' The command joins cmd_Wrt_RAM_w, the address Ram_RP_SYSTEM_ID formatted to width 4,
            ' the value formatted to width 2, and a carriage return. CByte needs the text to be 0
            ' to 255. The key filter allows only digits, so that range rests on the
            ' CompareMinMaxRTB check above.
            SendChar(cmd_Wrt_RAM_w + formattedHexInt(Ram_RP_SYSTEM_ID, 4) + formattedHex(CByte(sender.Text), 2) + Chr(13), 300)
            Me.Cursor = Cursors.Default
            ' ModemPrefs is updated after the send, so it mirrors what was just written.
            Structures.RadioData.ModemPrefs.RP_SYSTEM_ID = CByte(sender.Text)
            ' Sets bit 2048 of ChangesMade and leaves the other bits as they are. All four ID
            ' boxes set this same bit.
            ChangesMade = ChangesMade Or 2048
            Exit Sub
        ElseIf InStr("0123456789", e.KeyChar) <= 0 Then
            e.KeyChar = Chr(0)   ' not numeric; ignore
            Exit Sub
        End If
    End Sub

    Private Sub rtbRP_GROUP_ID_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbRP_GROUP_ID.Enter
        OldValue = sender.Text

    End Sub

    Private Sub rtbRP_GROUP_ID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_GROUP_ID.Leave
        If Not OldValue = sender.Text Then
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Same flow as the SYSTEM_ID box, but it writes Ram_RP_GROUP_ID and stores RP_GROUP_ID.
    ''' </summary>
    Private Sub rtbRP_GROUP_ID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_GROUP_ID.KeyPress
        If e.KeyChar = Chr(32) Then  'space
            e.KeyChar = ""
            Exit Sub
        ElseIf e.KeyChar = Chr(27) Then ' ESC
            e.KeyChar = ""
            sender.Text = OldValue
            Exit Sub
        ElseIf e.KeyChar = Chr(&H8) Then  ' backspace
            Exit Sub        ' do normal backspace
        ElseIf e.KeyChar = Chr(13) Then
            e.KeyChar = ""
            sender.MaxLength = MyLength
            If sender.text = vbLf Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
                Exit Sub
            End If


            If Not CompareMinMaxRTB(sender) Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
                Exit Sub
            End If

            OldValue = sender.Text
            lblSStationID.Text = rtbRP_SYSTEM_ID.Text & "." & _
                rtbRP_GROUP_ID.Text & "." & _
                rtbRP_UNIT_ID.Text & "." & _
                rtbRP_SUBUNIT_ID.Text

            Me.Cursor = Cursors.WaitCursor
            ' Only the address and the ModemPrefs field differ from the SYSTEM_ID commit. The
            ' label still shows all four parts.
            SendChar(cmd_Wrt_RAM_w + formattedHexInt(Ram_RP_GROUP_ID, 4) + formattedHex(CByte(sender.Text), 2) + Chr(13), 300)
            Me.Cursor = Cursors.Default
            Structures.RadioData.ModemPrefs.RP_GROUP_ID = CByte(sender.Text)
            ChangesMade = ChangesMade Or 2048
            Exit Sub
        ElseIf InStr("0123456789", e.KeyChar) <= 0 Then
            e.KeyChar = Chr(0)   ' not numeric; ignore
            Exit Sub
        End If
    End Sub

    Private Sub rtbRP_UNIT_ID_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbRP_UNIT_ID.Enter
        OldValue = sender.Text

    End Sub

    Private Sub rtbRP_UNIT_ID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_UNIT_ID.Leave
        If Not OldValue = sender.Text Then
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Same flow again, for the UNIT_ID part of the dotted label.
    ''' </summary>
    Private Sub rtbRP_UNIT_ID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_UNIT_ID.KeyPress
        If e.KeyChar = Chr(32) Then  'space
            e.KeyChar = ""
            Exit Sub
        ElseIf e.KeyChar = Chr(27) Then ' ESC
            e.KeyChar = ""
            sender.Text = OldValue
            Exit Sub
        ElseIf e.KeyChar = Chr(&H8) Then  ' backspace
            Exit Sub        ' do normal backspace
        ElseIf e.KeyChar = Chr(13) Then
            e.KeyChar = ""
            sender.MaxLength = MyLength
            If sender.text = vbLf Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
                Exit Sub
            End If


            If Not CompareMinMaxRTB(sender) Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
                Exit Sub
            End If

            OldValue = sender.Text
            lblSStationID.Text = rtbRP_SYSTEM_ID.Text & "." & _
                rtbRP_GROUP_ID.Text & "." & _
                rtbRP_UNIT_ID.Text & "." & _
                rtbRP_SUBUNIT_ID.Text

            Me.Cursor = Cursors.WaitCursor
            ' Writes the unit byte to Ram_RP_UNIT_ID. It is the third part of lblSStationID.
            SendChar(cmd_Wrt_RAM_w + formattedHexInt(Ram_RP_UNIT_ID, 4) + formattedHex(CByte(sender.Text), 2) + Chr(13), 300)
            Me.Cursor = Cursors.Default
            Structures.RadioData.ModemPrefs.RP_UNIT_ID = CByte(sender.Text)
            ChangesMade = ChangesMade Or 2048
            Exit Sub
        ElseIf InStr("0123456789", e.KeyChar) <= 0 Then
            e.KeyChar = Chr(0)   ' not numeric; ignore
            Exit Sub
        End If
    End Sub

    Private Sub rtbRP_SUBUNIT_ID_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbRP_SUBUNIT_ID.Enter
        OldValue = sender.Text

    End Sub

    Private Sub rtbRP_SUBUNIT_ID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_SUBUNIT_ID.Leave
        If Not OldValue = sender.Text Then
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Same flow for the fourth and last part of the dotted label.
    ''' </summary>
    Private Sub rtbRP_SUBUNIT_ID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_SUBUNIT_ID.KeyPress
        If e.KeyChar = Chr(32) Then  'space
            e.KeyChar = ""
            Exit Sub
        ElseIf e.KeyChar = Chr(27) Then ' ESC
            e.KeyChar = ""
            sender.Text = OldValue
            Exit Sub
        ElseIf e.KeyChar = Chr(&H8) Then  ' backspace
            Exit Sub        ' do normal backspace
        ElseIf e.KeyChar = Chr(13) Then
            e.KeyChar = ""
            sender.MaxLength = MyLength
            If sender.text = vbLf Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
                Exit Sub
            End If


            If Not CompareMinMaxRTB(sender) Then
                sender.Text = OldValue
                sender.Focus()
                sender.SelectionAlignment = HorizontalAlignment.Center
                sender.SelectAll()
                Exit Sub
            End If

            OldValue = sender.Text
            lblSStationID.Text = rtbRP_SYSTEM_ID.Text & "." & _
                rtbRP_GROUP_ID.Text & "." & _
                rtbRP_UNIT_ID.Text & "." & _
                rtbRP_SUBUNIT_ID.Text

            Me.Cursor = Cursors.WaitCursor
            ' Writes the subunit byte to Ram_RP_SUBUNIT_ID, then stores RP_SUBUNIT_ID and sets the
            ' shared 2048 bit.
            SendChar(cmd_Wrt_RAM_w + formattedHexInt(Ram_RP_SUBUNIT_ID, 4) + formattedHex(CByte(sender.Text), 2) + Chr(13), 300)
            Me.Cursor = Cursors.Default
            Structures.RadioData.ModemPrefs.RP_SUBUNIT_ID = CByte(sender.Text)
            ChangesMade = ChangesMade Or 2048
            Exit Sub
        ElseIf InStr("0123456789", e.KeyChar) <= 0 Then
            e.KeyChar = Chr(0)   ' not numeric; ignore
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The DD_SYSTEM_ID box also captures its text into the shared OldValue when it gains focus.
    ''' </summary>
    Private Sub rtbRP_DD_SYSTEM_ID_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbRP_DD_SYSTEM_ID.Enter
        OldValue = sender.Text

    End Sub

End Class
