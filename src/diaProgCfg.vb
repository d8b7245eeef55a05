''' <summary>
''' Selects and saves the serial port and speed used to reach the radio. Load raises Globals.startup
''' while frmMain.FindPorts fills the port list and frmMain.OpenINI loads settings, so
''' SelectedIndexChanged does not open ports during setup. Later port picks store the number after
''' "COM " in Globals.CurrComPort and call SetSerialPort. The test sends "$" up to five times until
''' CTS drops, then probes with Read_FWVer or TestSerialPort and closes the port. OK writes
''' TempIniData, with the current port and speed, in binary form to rcps.ini and enables
''' frmMain.cmdProgRadio.
''' </summary>
Public Class diaProgCfg
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Not Globals.startup Then
            If cbComPorts.Text = "No Comport Available" Then GoTo EndOnClick
            Globals.IniData = Globals.TempIniData
            ' Mid is 1-based, so "COM 12" gives "12".
            Globals.CurrComPort = Mid(cbComPorts.Text, 5)
            Globals.IniData.CurrComPort = Globals.CurrComPort
            Globals.IniData.ComSpeed = Globals.ComSpeed
            Dim filenum As Integer = FreeFile()
            FileOpen(filenum, Globals.MyPath & "\rcps.ini", OpenMode.Binary)
            FilePut(filenum, Globals.IniData)

            frmMain.cmdProgRadio.Enabled = True
            FileClose(filenum)
        End If
EndOnClick:

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cbComPorts_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cbComPorts.MouseDown
        If cbComPorts.Text = "No Comport Available" Then
            If frmMain.FindPorts(cbComPorts) Then
                frmMain.OpenINI(cbComPorts)
                cbComPorts.SelectedIndex = 0
                cbComSpeed.Text = Globals.ComSpeed
                OK_Button.Enabled = True
                cmdTest.Enabled = True
            Else
                cbComSpeed.Text = ""
                OK_Button.Enabled = False
                cmdTest.Enabled = False
            End If
        End If

    End Sub

    Private Sub cbComPorts_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles cbComPorts.PreviewKeyDown

    End Sub

    Private Sub cbComPorts_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbComPorts.SelectedIndexChanged
        If Not Globals.startup Then
            If cbComPorts.Text <> "No Comport Available" Then
                Dim ComPort As Integer = Mid(cbComPorts.Text, 5)
                If ComPort Then
                    Globals.CurrComPort = ComPort
                    If Not SetSerialPort(Globals.ComSpeed) Then
                    End If
                    Me.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub diaProgCfg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Globals.startup = True
        Globals.comavail = False
        OK_Button.Enabled = True
        If frmMain.FindPorts(cbComPorts) Then
            cbComPorts.SelectedIndex = 0
            frmMain.OpenINI(cbComPorts)
            cbComSpeed.Text = Globals.ComSpeed
            OK_Button.Enabled = True
            cmdTest.Enabled = True
        Else
            cbComSpeed.Text = ""
            OK_Button.Enabled = False
            cmdTest.Enabled = False
        End If
        Globals.startup = False
    End Sub

    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        If Globals.AvComPorts(Globals.CurrComPort) = "" Then
            For i As Integer = 0 To 255
                If Globals.AvComPorts(i) <> "" Then
                    Globals.CurrComPort = Globals.AvComPorts(i)
                    Exit For
                End If
            Next
        End If
        SetSerialPort(Globals.ComSpeed)
        Dim FoundFWVer As Boolean = False
        Dim TestOK As Boolean = False

        cmdTest.Text = "Testing at " & Globals.ComSpeed
        Me.Refresh()
        For i As Integer = 1 To 5
            SendChar("$", 100)
            If Not frmMain.SerialPort1.CtsHolding Then
                Exit For
            End If
        Next
        If Not frmMain.SerialPort1.CtsHolding Then
            If Not Read_FWVer() Then
                If TestSerialPort() Then
                    cbComSpeed.Text = Globals.ComSpeed
                    MsgBox("Comport " & Globals.CurrComPort & ", Com Speed " & Globals.ComSpeed & ".", MsgBoxStyle.OkOnly, "Com Port and Speed Found")

                Else
                    MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
                End If
            Else
                MsgBox("Comport " & Globals.CurrComPort & ", Com Speed " & Globals.ComSpeed & ".", MsgBoxStyle.OkOnly, "Test Passed")
            End If
        Else
            If TestSerialPort() Then
                cbComSpeed.Text = Globals.ComSpeed
                MsgBox("Comport " & Globals.CurrComPort & ", Com Speed " & Globals.ComSpeed & ".", MsgBoxStyle.OkOnly, "Com Port and Speed Found")
            Else
                MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            End If
        End If
        If frmMain.SerialPort1.IsOpen Then frmMain.SerialPort1.Close()
        cmdTest.Text = "Test Configuration"
        Me.Refresh()
        frmMain.Cursor = Cursors.Default
    End Sub

    Private Sub cbComSpeed_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbComSpeed.SelectedIndexChanged
        Globals.ComSpeed = cbComSpeed.SelectedItem
    End Sub
End Class
