' Lets the user edit four byte-sized station ID fields in rich text boxes and push each one to the
' radio. An Enter handler copies the box text into the shared OldValue. KeyPress lets through only
' digits and Backspace, treats Escape as undo and Enter as commit. A commit checks the range with
' CompareMinMaxRTB, rebuilds the dotted lblDDStationID label, writes the byte to radio RAM through
' SendChar, mirrors it into RadioData.ModemPrefs and flags ChangesMade. Leave puts OldValue back
' when the text differs from it, so edits not committed with Enter are thrown away.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    'Radio parameter field length

#Region "System RTB"


    ''' <summary>
    ''' Filters keys for the system ID box. Space and Escape are handled first, Backspace passes
    ''' through, Enter commits, and any other non-digit is dropped.
    ''' </summary>
    Private Sub rtbRP_DD_SYSTEM_ID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_DD_SYSTEM_ID.KeyPress
        'Sanity check entries
        If e.KeyChar = Chr(32) Then ' Block spaces
            ' Setting KeyChar to Chr(0) swallows the key, so the space never reaches the box.
            e.KeyChar = Chr(0)
            Exit Sub
        ElseIf e.KeyChar = Chr(27) Then 'ESCAPE key was pressed - undo any changes
            e.KeyChar = Chr(0)
            ' Escape brings back OldValue, which is the text stored on Enter or by the last
            ' commit, because OldValue is shared by every box in this region.
            sender.Text = OldValue
            Exit Sub
        End If
        ' Backspace skips all the checks below and reaches the box unchanged, so digits can still
        ' be deleted.
        If e.KeyChar <> Chr(&H8) Then    'backspace
            If e.KeyChar = Chr(&HD) Then 'enter key
                e.KeyChar = Chr(0)
                sender.MaxLength = MyLength
                ' A box holding only a line feed counts as empty. It is reverted and its text
                ' reselected so the user can retype it at once.
                If sender.text = vbLf Then
                    sender.Text = OldValue
                    sender.Focus()
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    sender.SelectAll()
                    Exit Sub
                End If
                ' When CompareMinMaxRTB rejects the value, nothing is sent to the radio. The old
                ' text comes back, selected and centred.
                If Not CompareMinMaxRTB(sender) Then
                    sender.Text = OldValue
                    sender.Focus()
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    sender.SelectAll()
                    Exit Sub
                End If
                ' Storing the committed text as OldValue stops the Leave handler from reverting
                ' it.
                OldValue = sender.Text

                lblDDStationID.Text = rtbRP_DD_SYSTEM_ID.Text & "." & rtbRP_DD_GROUP_ID.Text & "." & _
                                      rtbRP_DD_UNIT_ID.Text & "." & rtbRP_DD_SUBUNIT_ID.Text

                Me.Cursor = Cursors.WaitCursor
                ' The command is cmd_Wrt_RAM_w, then the RAM address as 4 hex digits, then the
                ' value as 2 hex digits, then a carriage return. CByte turns "12" into 12, and
                ' text above 255 would overflow it, so the range check above must keep the value
                ' within a byte.
                SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_DD_SYSTEM_ID, 4) & formattedHex(CByte(sender.Text), 2) & Chr(13), 300)
                ' The wait cursor is shown only while SendChar runs.
                Me.Cursor = Cursors.Default
                'this is not really necessary but keeps everything in sync 
                RadioData.ModemPrefs.RP_DD_SYSTEM_ID = CByte(sender.Text)
                ' Or 2048 sets one flag bit and keeps any bits already set. Committing again
                ' leaves it set.
                ChangesMade = ChangesMade Or 2048
                Exit Sub
            ElseIf InStr("0123456789", e.KeyChar) <= 0 Then
                e.KeyChar = Chr(0)
                Exit Sub
            End If
        End If
        Exit Sub

    End Sub

    ''' <summary>
    ''' Focus leaving without an Enter commit means the text differs from OldValue, so it is
    ''' reverted.
    ''' </summary>
    Private Sub rtbRP_DD_SYSTEM_ID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_DD_SYSTEM_ID.Leave
        If Not (OldValue = sender.Text) Then 'sanity check
            sender.Text = OldValue
        End If
        ' Alignment is set again because replacing the text can lose the centring.
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Stores the group ID text so Escape and Leave can restore it.
    ''' </summary>
    Private Sub rtbRP_DD_GROUP_ID_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_DD_GROUP_ID.Enter
        OldValue = sender.Text
    End Sub
    ''' <summary>
    ''' Works like the system ID handler but writes Ram_RP_DD_GROUP_ID and RP_DD_GROUP_ID.
    ''' </summary>
    Private Sub rtbRP_DD_GROUP_ID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_DD_GROUP_ID.KeyPress
        'Sanity check entries
        If e.KeyChar = Chr(32) Then ' Block spaces
            e.KeyChar = Chr(0)
            Exit Sub
        ElseIf e.KeyChar = Chr(27) Then 'ESCAPE key was pressed - undo any changes
            e.KeyChar = Chr(0)
            sender.Text = OldValue
            Exit Sub
        End If
        If e.KeyChar <> Chr(&H8) Then    'backspace
            If e.KeyChar = Chr(&HD) Then 'enter key
                e.KeyChar = Chr(0)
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
                lblDDStationID.Text = rtbRP_DD_SYSTEM_ID.Text & "." & rtbRP_DD_GROUP_ID.Text & "." & _
                                      rtbRP_DD_UNIT_ID.Text & "." & rtbRP_DD_SUBUNIT_ID.Text
                Me.Cursor = Cursors.WaitCursor
                ' Same command layout as the system ID write, aimed at the group ID RAM address.
                SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_DD_GROUP_ID, 4) & formattedHex(CByte(sender.Text), 2) & Chr(13), 300)
                Me.Cursor = Cursors.Default
                'this is not really necessary but keeps everything in sync 
                RadioData.ModemPrefs.RP_DD_GROUP_ID = CByte(sender.Text)
                ChangesMade = ChangesMade Or 2048
                Exit Sub
            ElseIf InStr("0123456789", e.KeyChar) <= 0 Then
                e.KeyChar = Chr(0)
                Exit Sub
            End If
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Throws away an uncommitted group ID edit when focus moves away.
    ''' </summary>
    Private Sub rtbRP_DD_GROUP_ID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_DD_GROUP_ID.Leave
        If Not (OldValue = sender.Text) Then 'sanity check
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    ''' <summary>
    ''' Stores the unit ID text so Escape and Leave can restore it.
    ''' </summary>
    Private Sub rtbRP_DD_UNIT_ID_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_DD_UNIT_ID.Enter
        OldValue = sender.Text
    End Sub
    ''' <summary>
    ''' Handles the unit ID the same way as the others, writing Ram_RP_DD_UNIT_ID and RP_DD_UNIT_ID.
    ''' Here MaxLength is reset only inside the lone line feed branch.
    ''' </summary>
    Private Sub rtbRP_DD_UNIT_ID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_DD_UNIT_ID.KeyPress
        'Sanity check entries
        If e.KeyChar = Chr(32) Then ' Block spaces
            e.KeyChar = Chr(0)
            Exit Sub
        ElseIf e.KeyChar = Chr(27) Then 'ESCAPE key was pressed - undo any changes
            e.KeyChar = Chr(0)
            sender.Text = OldValue
            Exit Sub
        End If
        If e.KeyChar <> Chr(&H8) Then    'backspace
            If e.KeyChar = Chr(&HD) Then 'enter key
                e.KeyChar = Chr(0)
                If sender.text = vbLf Then
                    sender.MaxLength = MyLength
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
                lblDDStationID.Text = rtbRP_DD_SYSTEM_ID.Text & "." & rtbRP_DD_GROUP_ID.Text & "." & _
                                      rtbRP_DD_UNIT_ID.Text & "." & rtbRP_DD_SUBUNIT_ID.Text
                Me.Cursor = Cursors.WaitCursor
                ' The unit ID byte goes to its own RAM address with the same command format.
                SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_DD_UNIT_ID, 4) & formattedHex(CByte(sender.Text), 2) & Chr(13), 300)
                Me.Cursor = Cursors.Default
                'this is not really necessary but keeps everything in sync 
                RadioData.ModemPrefs.RP_DD_UNIT_ID = CByte(sender.Text)
                ChangesMade = ChangesMade Or 2048
                Exit Sub
            ElseIf InStr("0123456789", e.KeyChar) <= 0 Then
                e.KeyChar = Chr(0)
                Exit Sub
            End If
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Restores the unit ID when focus leaves without a commit.
    ''' </summary>
    Private Sub rtbRP_DD_UNIT_ID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_DD_UNIT_ID.Leave
        If Not (OldValue = sender.Text) Then 'sanity check
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    ''' <summary>
    ''' Stores the subunit ID text so Escape and Leave can restore it.
    ''' </summary>
    Private Sub rtbRP_DD_SUBUNIT_ID_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_DD_SUBUNIT_ID.Enter
        OldValue = sender.Text
    End Sub
    ''' <summary>
    ''' Handles the subunit ID the same way, writing Ram_RP_DD_SUBUNIT_ID and RP_DD_SUBUNIT_ID.
    ''' </summary>
    Private Sub rtbRP_DD_SUBUNIT_ID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRP_DD_SUBUNIT_ID.KeyPress
        'Sanity check entries
        If e.KeyChar = Chr(32) Then ' Block spaces
            e.KeyChar = Chr(0)
            Exit Sub
        ElseIf e.KeyChar = Chr(27) Then 'ESCAPE key was pressed - undo any changes
            e.KeyChar = Chr(0)
            sender.Text = OldValue
            Exit Sub
        End If
        If e.KeyChar <> Chr(&H8) Then    'backspace
            If e.KeyChar = Chr(&HD) Then 'enter key
                e.KeyChar = Chr(0)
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
                lblDDStationID.Text = rtbRP_DD_SYSTEM_ID.Text & "." & rtbRP_DD_GROUP_ID.Text & "." & _
                                      rtbRP_DD_UNIT_ID.Text & "." & rtbRP_DD_SUBUNIT_ID.Text
                Me.Cursor = Cursors.WaitCursor
                ' Sends the subunit ID byte to its own RAM address.
                SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_DD_SUBUNIT_ID, 4) & formattedHex(CByte(sender.Text), 2) & Chr(13), 300)
                Me.Cursor = Cursors.Default
                'this is not really necessary but keeps everything in sync 
                RadioData.ModemPrefs.RP_DD_SUBUNIT_ID = CByte(sender.Text)
                ChangesMade = ChangesMade Or 2048
                Exit Sub
            ElseIf InStr("0123456789", e.KeyChar) <= 0 Then
                e.KeyChar = Chr(0)
                Exit Sub
            End If
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Restores the subunit ID when focus leaves without a commit.
    ''' </summary>
    Private Sub rtbRP_DD_SUBUNIT_ID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_DD_SUBUNIT_ID.Leave
        If Not (OldValue = sender.Text) Then 'sanity check
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' The system mask box saves into the same OldValue as the ID boxes, so entering it replaces
    ''' whatever value they could restore.
    ''' </summary>
    Private Sub rtbRP_SYSTEM_MASK_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRP_SYSTEM_MASK.Enter
        OldValue = sender.Text
    End Sub
#End Region
End Class
