''' <summary>
''' Lets the user pick one of three test modes and, when OK is pressed, copies that choice onto the
''' matching radio button of frmMain. Load unchecks all three buttons and disables OK. Each
''' CheckedChanged handler enables OK once its button becomes checked, so OK cannot be pressed
''' before a choice is made. Cancel closes the dialog and changes nothing on frmMain.
''' </summary>
Public Class diaTestModes

    ''' <summary>
    ''' DialogResult is set before Close so the caller sees OK. The ElseIf chain copies at most one
    ''' selection.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        If rbTestPinModePacket.Checked Then
            frmMain.rbTestPinModePacket.Checked = True
        ElseIf rbSQUARE_GEN.Checked Then
            frmMain.rbSQUARE_GEN.Checked = True
        ElseIf rbTXCarrierMode.Checked Then
            frmMain.rbTXCarrierMode.Checked = True
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub diaTestModes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Unchecking every button here means only the user's own click can fire a handler that
        ' re-enables OK.
        OK_Button.Enabled = False
        rbTestPinModePacket.Checked = False
        rbSQUARE_GEN.Checked = False
        rbTXCarrierMode.Checked = False
    End Sub

    ''' <summary>
    ''' This handler reacts only when the button becomes checked. The unchecked event is ignored, so
    ''' OK is never disabled again.
    ''' </summary>
    Private Sub rbTestPinModePacket_CheckedChanged(sender As Object, e As EventArgs) Handles rbTestPinModePacket.CheckedChanged
        If rbTestPinModePacket.Checked Then
            OK_Button.Enabled = True
        End If
    End Sub

    Private Sub rbSQUARE_GEN_CheckedChanged(sender As Object, e As EventArgs) Handles rbSQUARE_GEN.CheckedChanged
        If rbSQUARE_GEN.Checked Then
            OK_Button.Enabled = True
        End If
    End Sub

    Private Sub rbTXCarrierMode_CheckedChanged(sender As Object, e As EventArgs) Handles rbTXCarrierMode.CheckedChanged
        If rbTXCarrierMode.Checked Then
            OK_Button.Enabled = True
        End If
    End Sub
End Class
