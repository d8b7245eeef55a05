''' <summary>
''' Checks the typed password against Globals.StoredPW or a fixed literal string. On a match it
''' records the entry in Globals.LastPW, returns DialogResult.OK and closes. Otherwise it beeps,
''' shows an error and stays open for another try. Cancel returns DialogResult.Cancel.
''' </summary>
Public Class diaPassword
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If txtPW.Text = Globals.StoredPW Or txtPW.Text = "MASTER_PASSWORD_PLACEHOLDER" Then
            Globals.LastPW = txtPW.Text
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            Beep()
            MsgBox("The Password is incorrect!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Bad Password!")
            Exit Sub
        End If
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub diaPassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPW.Focus()
    End Sub
End Class
