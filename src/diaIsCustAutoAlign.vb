''' <summary>
''' Presents a dialog for choosing which customized deviation and ModBAL values to keep, using the
''' bit flags in Globals.CustDev and Globals.CustModBAL. On load, each flag decides whether its
''' group is shown, and bits &amp;H1 and &amp;H2 decide which checkboxes appear, all unchecked. OK
''' rebuilds both flags from the ticked boxes. Cancel leaves the globals unchanged.
''' </summary>
Public Class diaIsCustAutoAlign

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        'Clear any custom data.
        Globals.CustDev = 0
        Globals.CustModBAL = 0

        'Set deviation checkbox of values to keep.
        If cbDeviation1.Checked = True Then
            Globals.CustDev = Globals.CustDev Or &H1S
        End If
        If cbDeviation2.Checked = True Then
            Globals.CustDev = Globals.CustDev Or &H2S
        End If
        If cbModBal1.Checked = True Then
            Globals.CustModBAL = Globals.CustModBAL Or &H1S
        End If
        If cbModBal2.Checked = True Then
            Globals.CustModBAL = Globals.CustModBAL Or &H2S
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub diaIsCustAutoAlign_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        gbDeviation.Visible = True
        gbModBal.Visible = True

        'Hide a group when no customized data found.
        If Globals.CustDev = 0 Then gbDeviation.Visible = False
        If Globals.CustModBAL = 0 Then gbModBal.Visible = False

        'Hide all checkboxes.
        cbDeviation1.Visible = False
        cbDeviation2.Visible = False
        cbDeviation3.Visible = False
        cbDeviation4.Visible = False
        cbDeviation5.Visible = False
        cbDeviation6.Visible = False
        cbDeviation7.Visible = False
        cbDeviation8.Visible = False
        'Dev
        cbDeviation1.Checked = False
        cbDeviation2.Checked = False
        cbModBal1.Visible = False
        cbModBal2.Visible = False
        cbModBal3.Visible = False
        cbModBal4.Visible = False
        cbModBal5.Visible = False
        cbModBal6.Visible = False
        cbModBal7.Visible = False
        cbModBal8.Visible = False
        'BAL
        cbModBal1.Checked = False
        cbModBal2.Checked = False

        ' Only bits &H1 and &H2 reveal a box, and boxes 3 to 8 stay hidden; since shown boxes
        ' start unchecked, pressing OK without ticking any sets both flags to 0.
        If Globals.CustDev And &H1S Then cbDeviation1.Visible = True
        If Globals.CustDev And &H2S Then cbDeviation2.Visible = True
        If Globals.CustModBAL And &H1S Then cbModBal1.Visible = True
        If Globals.CustModBAL And &H2S Then cbModBal2.Visible = True

    End Sub
End Class
