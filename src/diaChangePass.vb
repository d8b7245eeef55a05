''' <summary>
''' Clicking OK stores the text of txtPW in Globals.StoredPW and does nothing else.
''' </summary>
Public Class diaChangePass
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Globals.StoredPW = txtPW.Text
    End Sub
End Class
