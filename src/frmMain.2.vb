' Sets up the main form: hover tips for the fields, opening the help document, a hidden key chord
' that loads a saved data file instead of a unit, and the startup sequence. frmMain_Load
' initializes the data structures, loads the tips and shows the splash panel. It then calls
' FindPorts to fill AvComPorts, comavail and the port list, and only after that calls OpenINI,
' which reads those results to restore the last-used port and settings. The key handler acts only
' while Splash is True. It copies outBuf into inBuf and hands that buffer to InBuftoRadioData and
' LoadMainFormData.
Imports System.Resources
Imports System.IO
Imports System.IO.Ports
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Tool Tips and Help"

    ' This runs during startup
    '       Multi line can be done with
    '       commas and newline characters
    Private Sub Load_Tool_Tips()

        ' Each of these tips is built from the field's Tag by ParseFieldMinMax2, so the Tag set in
        ' the designer decides the tip text; changing a Tag changes its tip.
        ToolTip1.SetToolTip(rtbTXGN, ParseFieldMinMax2(rtbTXGN.Tag))
        ToolTip1.SetToolTip(rtbRXGN, ParseFieldMinMax2(rtbRXGN.Tag))
        ToolTip1.SetToolTip(rtbHiSq, ParseFieldMinMax2(rtbHiSq.Tag))
        ToolTip1.SetToolTip(rtbLoSqSet, ParseFieldMinMax2(rtbLoSqSet.Tag))
        ToolTip1.SetToolTip(rtbTXFreq, ParseFieldMinMax2(rtbTXFreq.Tag))
        ToolTip1.SetToolTip(rtbRXFreq, ParseFieldMinMax2(rtbRXFreq.Tag))
        ToolTip1.SetToolTip(rtbData_RX_Offset, ParseFieldMinMax2(rtbData_RX_Offset.Tag))
        ToolTip1.SetToolTip(rtbADEVH, ParseFieldMinMax2(rtbADEVH.Tag))
        ToolTip1.SetToolTip(rtbADEVL, ParseFieldMinMax2(rtbADEVL.Tag))
        ToolTip1.SetToolTip(rtbABALH, ParseFieldMinMax2(rtbABALH.Tag))
        ToolTip1.SetToolTip(rtbABALL, ParseFieldMinMax2(rtbABALL.Tag))
        ToolTip1.SetToolTip(rtbCOMNLOPWR, ParseFieldMinMax2(rtbCOMNLOPWR.Tag))
        ToolTip1.SetToolTip(rtbCOMNHIPWR, ParseFieldMinMax2(rtbCOMNHIPWR.Tag))

        ' The per-channel fields get their tips from their Tags in the same way.
        ToolTip1.SetToolTip(rtbDevCh1, ParseFieldMinMax2(rtbDevCh1.Tag))
        ToolTip1.SetToolTip(rtbDevCh2, ParseFieldMinMax2(rtbDevCh2.Tag))
        ToolTip1.SetToolTip(rtbMODBALCh1, ParseFieldMinMax2(rtbMODBALCh1.Tag))
        ToolTip1.SetToolTip(rtbMODBALCh2, ParseFieldMinMax2(rtbMODBALCh2.Tag))
        ToolTip1.SetToolTip(rtbPWRLCh1, ParseFieldMinMax2(rtbPWRLCh1.Tag))
        ToolTip1.SetToolTip(rtbPWRLCh2, ParseFieldMinMax2(rtbPWRLCh2.Tag))
        ToolTip1.SetToolTip(rtbPWRHCh1, ParseFieldMinMax2(rtbPWRHCh1.Tag))
        ToolTip1.SetToolTip(rtbPWRHCh2, ParseFieldMinMax2(rtbPWRHCh2.Tag))

        ' vbNewLine splits the tip into two lines in the balloon.
        ToolTip1.SetToolTip(rbStrProt, "When Streaming is selected, the modem uses a Frame Sync Word (FSW)." & vbNewLine & _
                                        " All components in the system MUST be using the same protocol.")

        ToolTip1.SetToolTip(rbRalredorProt, "When Protocol 2.00 is selected, the protocol is controlled by the modem." & vbNewLine & _
                                          " All components in the system MUST be using the same protocol.")

        ToolTip1.SetToolTip(rbBER, "When Bit Error Rate (BER) is selected,")

        ' These 0 to 255 ranges are only tip text; nothing in this method checks the values.
        ToolTip1.SetToolTip(rtbRP_SYSTEM_ID, "The System ID is a number from 0 to 255. ")
        ToolTip1.SetToolTip(rtbRP_GROUP_ID, "The Group ID is a number from 0 to 255. ")
        ToolTip1.SetToolTip(rtbRP_UNIT_ID, "The Unit ID is a number from 0 to 255.")
        ToolTip1.SetToolTip(rtbRP_SUBUNIT_ID, "The Sub Unit ID is a number from 0 to 255. ")
        ToolTip1.SetToolTip(rtbRP_DD_SYSTEM_ID, "The Default Destination System ID is a number from 0 to 255. ")
        ToolTip1.SetToolTip(rtbRP_DD_GROUP_ID, "The Default Destination Group ID is a number from 0 to 255. ")
        ToolTip1.SetToolTip(rtbRP_DD_UNIT_ID, "The Default Destination Unit ID is a number from 0 to 255.")
        ToolTip1.SetToolTip(rtbRP_DD_SUBUNIT_ID, "The Default Destination Sub Unit ID is a number from 0 to 255. ")

        ToolTip1.SetToolTip(rtbRP_SYSTEM_MASK, "The System Mask is a number from 0 to 255. ")
        ToolTip1.SetToolTip(rtbRP_GROUP_MASK, "The Group Mask is a number from 0 to 255. ")
        ToolTip1.SetToolTip(rtbRP_UNIT_MASK, "The Unit Mask is a number from 0 to 255.")
        ToolTip1.SetToolTip(rtbRP_SUBUNIT_MASK, "The Sub Unit Mask is a number from 0 to 255. ")

        ' Each unit is 1.2 ms, so a value of 10 gives 12 ms.
        ToolTip1.SetToolTip(rtbRP_DeadCarBefrSymSync, "The Dead Carrier Before Symbol Sync is a number from 0 to 255. 1 = 1.2 ms.")
        ToolTip1.SetToolTip(rtbRP_MsgRtyLim, "The Message Retry Limit is a number from 1 to 255.")
        ' Each unit is 26.6 ms, so a value of 10 gives 266 ms.
        ToolTip1.SetToolTip(rtbRP_TimeOutTime, "The Time Out Time is a number from 1 to 255. 1 = 26.6 ms. It is only active with" & vbNewLine & _
                                            " when an Acknowledgment Required after TX is selected.")
        ToolTip1.SetToolTip(rtbRP_PartPacketTimeOut, "The Partial Packet Time Out Time is a number from 1 to 255. With 1 the being the minimum." & vbNewLine & _
                                                     " Each number increases the time by 26.6 ms.")

        ToolTip1.SetToolTip(chkAckReqd, "When selected an Acknowledgment is Required after each transmission.")

        ' Both buttons of a pair get the same text, so the same tip appears whichever one is
        ' hovered.
        ToolTip1.SetToolTip(rbHiLoPwr, "The A/B input will select between High and Low power, or between channels A and B.")
        ToolTip1.SetToolTip(rbRNET, "The A/B input will select between High and Low power, or between channels A and B.")

        ToolTip1.SetToolTip(rbTXPre, "TX Pre-Emphasis will select between having the TX audio input frequency response Pre-Emphasized or Flat.")
        ToolTip1.SetToolTip(rbTXFlat, "TX Pre-Emphasis will select between having the TX audio input frequency response Pre-Emphasized or Flat.")
        ToolTip1.SetToolTip(rbBCLO_On, "When ON, the modem will not begin transmitting until the active channel is clear.")
        ToolTip1.SetToolTip(rbBCLO_Off, "When ON, the modem will not begin transmitting until the active channel is clear.")
        ToolTip1.SetToolTip(rbFloCntlNone, "Flow Control determines if the sending of data, is controled by Hardware or Software (Xon/Xoff)." & vbNewLine & _
                "When None is selected, no flow control is enabled.")
        ToolTip1.SetToolTip(rbFloCntlHw, "Flow Control determines if the sending of data, is controled by Hardware or Software (Xon/Xoff)." & vbNewLine & _
                "When None is selected, no flow control is enabled.")
        ToolTip1.SetToolTip(rbFloCntlXonXoff, "Flow Control determines if the sending of data, is controled by Hardware or Software (Xon/Xoff)." & vbNewLine & _
                "When None is selected, no flow control is enabled.")

        ToolTip1.SetToolTip(rbRXDE, "RX De-Emphasis will select between having the RX audio output frequency response DE-Emphasized or Flat.")
        ToolTip1.SetToolTip(rbRXFlat, "RX De-Emphasis will select between having the RX audio output frequency response DE-Emphasized or Flat.")

        ToolTip1.SetToolTip(rbTXTimerOn, "When ON, the TX Timeout Timer will limit the length of the transmissions to the time programmed in the Time Out Time.")
        ToolTip1.SetToolTip(rbTXTimerOff, "When ON, the TX Timeout Timer will limit the length of the transmissions to the time programmed in the Time Out Time.")
        ToolTip1.SetToolTip(rtbTXTimeOut, "The amount of time the radio will continuously transmit. (1 - 255 seconds)")

        ToolTip1.SetToolTip(rbDiscCoupAC, "Will select whether the receiver is AC or DC coulped.")
        ToolTip1.SetToolTip(rbDiscCoupDC, "Will select whether the receiver is AC or DC coulped.")
        ToolTip1.SetToolTip(rbPTT_Pol_Hi, "The Test Pin Input Logic Level selects between a high or low input level to cause the radio to transmit.")
        ToolTip1.SetToolTip(rbPTT_Pol_Lo, "The Test Pin Input Logic Level selects between a high or low input level to cause the radio to transmit.")

    End Sub 'Load_Tool_Tips

    ' Help file handling
    Private Sub ViewHelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ViewHelpToolStripMenuItem.Click

        OpenHelpFile()

    End Sub 'ViewHelpToolStripMenuItem_Click

    ' Open the help file
    Private Sub OpenHelpFile()

        Dim startInfo As New System.Diagnostics.ProcessStartInfo
        startInfo.Verb = "Open"
        startInfo.WindowStyle = ProcessWindowStyle.Normal
        startInfo.UseShellExecute = True

        ' The bare file name is resolved against the current working directory and opened by the
        ' program the shell associates with it; if the file is missing, Process.Start throws.
        System.Diagnostics.Process.Start("RCCR_programmer.pdf")

    End Sub 'OpenHelpFile

    ' Use to launch the form when
    '  a special key sequence is pressed.
    Private Sub frmMain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' The chord works only while the splash panel is up; Splash is cleared below, so later
        ' presses do nothing.
        If Splash = False Then

        ElseIf e.Alt And e.KeyCode = Keys.L And e.Shift Then
            ' Alt+Shift+L loads a saved data file. The loop below copies outBuf, so ReadEEFile's
            ' data is taken from that buffer.
            ReadFileOnly = True
            Reading = True
            If ReadEEFile() Then

                Dim currbuffer As Integer
                ' The bounds are inclusive, so 6145 bytes (0 to 6144) are copied, and both buffers
                ' must hold at least that many.
                For currbuffer = 0 To 6144
                    inBuf(currbuffer) = outBuf(currbuffer)
                Next currbuffer
                ' A saved file holds the common power words (652-655) high byte first; turn them
                ' back as a restore does.
                inBuf(Ram_COMNLOPWR) = outBuf(&H28D) : inBuf(&H28D) = outBuf(Ram_COMNLOPWR)
                inBuf(Ram_COMNHIPWR) = outBuf(&H28F) : inBuf(&H28F) = outBuf(Ram_COMNHIPWR)
                ' Create the structures from the raw data
                InBuftoRadioData(RadioData, inBuf)
                ' The main form's fields are filled once the raw bytes have been turned into
                ' RadioData.
                LoadMainFormData()
                MenuStrip1.Visible = True
                ' With data from a file, the menu bar is shown but the Radio menu stays disabled.
                RadioToolStripMenuItem.Enabled = False

                TableLayoutPanel2.Visible = False
                panSplash.Visible = False
                tcMain.Visible = True
                TableLayoutPanel2.BringToFront()
                ' Set flag telling program it is no longer in a splash state
                Splash = False
            Else
                ' End stops the program at once, without the normal form closing sequence.
                MsgBox("Error Reading Data. Program ending.")
                End
            End If

        End If

    End Sub 'frmMain_KeyDown

#End Region 'Tool Tips and Help

#Region "Form Loading and Unloading"

    ' Load Configuration
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' TrimAudio runs only when AudioModel is False.
        If AudioModel = False Then
            Call TrimAudio()
        End If

        ' Tabs are removed from the highest index down (8, then 7, then 5), so each removal leaves
        ' the lower indices unchanged. A different order would remove the wrong pages.
        If debugEn = False Then
            tcMain.Controls.Remove(tcMain.TabPages(8))
        End If

        If AlignEn = False Then
            tcMain.Controls.Remove(tcMain.TabPages(7))
        End If

        If UsageEn = False Then
            tcMain.Controls.Remove(tcMain.TabPages(5))
        End If

        gbterminal.Visible = False

        CompLocation = "Anytown, Exampleland"


        If My.Application.Info.Version.MinorRevision > 0 Then
            Me.Text = Application.ProductName & " ver: " & Application.ProductVersion & " Beta"

        Else

            Me.Text = Application.ProductName & " ver: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build

        End If


        lblWelcome.Text = "Welcome to the " & Application.CompanyName & " " & _
                            Application.ProductName & Chr(13) & Chr(10) & _
                            "programmer. Please have the unit turned" & Chr(13) & Chr(10) & _
                            "on to prepare for establishing a serial" & Chr(13) & Chr(10) & _
                            "link when we goto the next screen."

        ' One specific company name gets ", Inc." added before the location; any other name is
        ' shown as it is.
        If Application.CompanyName = "Ralredor" Then

            lblcpyrt.Text = My.Application.Info.Copyright & " " & Application.CompanyName & ", Inc. " & CompLocation
        Else
            lblcpyrt.Text = My.Application.Info.Copyright & " " & Application.CompanyName & " " & CompLocation
        End If

        ' Make sure all variables in structure RadioData are set to 0
        RadioData.Initialize()
        ' Make sure all variables in strcuture currAlignmentData are set to 0
        currAlignmentData.Initialize()
        ' DestRadio is reset here as well, so none of the three structures keeps values from an
        ' earlier run.
        DestRadio.Initialize()

        ' Set INI Directories to be app startup directory
        OpenFileDialog1.InitialDirectory = Application.StartupPath
        ' Both file dialogs start in the program's own folder.
        SaveFileDialog1.InitialDirectory = Application.StartupPath


        'This will load all the tool tips
        Load_Tool_Tips()

        ' Hide Menus and splash screen till loaded
        MenuStrip1.Visible = False
        ' The full-read menu item is disabled while the splash panel is showing.
        ReadFullConfigToolStripMenuItem.Enabled = False

        ' Show Menus and splash screen 
        panSplash.Visible = True

        panSplash.BringToFront()

        ' The form is shown before the port scan, so the splash panel is already painted while
        ' ports are found.
        Me.Show()

        ' This call must come before OpenINI, which uses comavail and AvComPorts as set here.
        FindPorts(diaProgCfg.cbComPorts)

        ' Check for existance of C:\Users\Public\Documents\Ralredor
        ' directory. If not create it. This is done so the radio programmer
        ' can create a temp file
        FindPath()

        ' if it exists, open it and find all com ports with a radio connected
        OpenINI(diaProgCfg.cbComPorts)

        ' If the saved port was not found, programming is disabled and CurrComPort falls back to
        ' 0.
        If AvComPorts(CurrComPort) = 0 Then
            cmdProgRadio.Enabled = False
            CurrComPort = 0
        End If

        ' startup is cleared only after every loading step above has run.
        startup = False

    End Sub 'frmMain_Load

    ''' <summary>
    ''' sender is late bound and needs Items and SelectedIndex, as a combo box has. Returns True
    ''' when at least one port was recorded.
    ''' </summary>
    Public Function FindPorts(sender As Object) As Boolean

        Dim Aport As String
        Dim portNum As Short

        FindPorts = False
        comavail = False

        ' Any error below, such as a port number outside the array, is skipped and execution
        ' continues with the next statement.
        On Error Resume Next

        ' All 256 entries are cleared, so ports left over from an earlier scan are dropped.
        Array.Clear(AvComPorts, 0, 256)

        sender.Items.Clear()

        Dim ports() As String = IO.Ports.SerialPort.GetPortNames()

        For Each Aport In ports

            ' Mid(Aport, 4) takes the text after the first three characters. For example, "COM7"
            ' gives "7", Val gives 7, and AvComPorts(7) becomes 7. A name with no number gives 0
            ' and is skipped.
            If Val(Mid(Aport, 4)) > 0 Then
                AvComPorts(Mid(Aport, 4)) = Mid(Aport, 4)
                comavail = True
                FindPorts = True
            End If

        Next

        If comavail Then
            ' Only ports 1 to 50 are listed, so a port such as COM60 is recorded in AvComPorts but
            ' never shown.
            For portNum = 1 To 50
                If AvComPorts(portNum) <> 0 Then
                    If AvComPorts(portNum) <> 0 Then
                        sender.Items.Add("COM " & AvComPorts(portNum))
                    End If
                End If
            Next portNum
        Else
            ' If the system reported no usable names, ports 1 to 50 are probed one at a time with
            ' IsComPortAvailable.
            For portNum = 1 To 50
                If IsComPortAvailable(portNum) Then

                    AvComPorts(portNum) = portNum
                    sender.Items.Add("COM " & AvComPorts(portNum))
                    comavail = True
                    FindPorts = True
                End If
            Next portNum
        End If

        ' With no ports, a placeholder entry is added and selected, so the list is never empty.
        If FindPorts = False Then
            sender.Items.Add("No Comport Available")
            sender.SelectedIndex = 0
        End If

    End Function 'FindPorts

    ' Create the temp file directory in the Users Public Directory if it is missing
    Private Sub FindPath()

        Dim DirInfo As DirectoryInfo
        Dim MyDir As String
        ' The directory is whatever MyPath holds.
        MyDir = MyPath

        Try

            ' CreateDirectory also creates any missing parent folders. The Try has no Catch, so a
            ' failure still reaches the caller.
            If Directory.Exists(MyDir) = False Then
                DirInfo = Directory.CreateDirectory(MyDir)
            End If
        Finally

        End Try

    End Sub 'FindPath


    ' Open INI and user files for Programmer (Window/Calibration Files)
    Public Function OpenINI(sender As Object) As Boolean

        Dim FNumIni As Integer

        Dim Successful As Boolean = True

        ' Check to see if Comport
        If comavail Then

            ' check to see if the multi user file exists.
            '  if it exists open it and grab data and check
            ' to make sure its consistant with the Comports.

            If Len(Dir(MyPath & "\rcps.ini")) Then

                ' If any step of reading the file fails, execution jumps to bad, which disables
                ' programming, closes the file and rebuilds it with FixRCPSfile.
                On Error GoTo bad
                FNumIni = FreeFile()

                FileOpen(FNumIni, MyPath & "\rcps.ini", OpenMode.Binary)
                ' FileGet reads IniData in binary, so the file's layout must match the structure's
                ' field layout.
                FileGet(FNumIni, IniData)

                CurrComPort = IniData.CurrComPort
                ' RTrim strips the trailing spaces that pad the stored strings.
                CurrFingerCode = RTrim(IniData.CurrFingerCode)

                ModelName = RTrim(IniData.ModelName)
                ComSpeed = RTrim(IniData.ComSpeed)

                iniCfg1 = IniData.iniCfg1
                iniCfg2 = IniData.iniCfg2

                ' Only ports 1 to 256 are accepted; 0 or anything higher goes to the rebuild
                ' branch.
                If CurrComPort = 0 Or CurrComPort > 256 Then
bad:
                    cmdProgRadio.Enabled = False
                    FileClose(FNumIni)

                    FixRCPSfile(sender)
                End If

                ' The saved port is shown only if FindPorts found it; otherwise the first list
                ' entry is selected.
                If AvComPorts(CurrComPort) > 0 Then
                    sender.Text = "COM " & CurrComPort
                Else
                    sender.SelectedIndex = 0
                End If

            Else
                ' rcps file doesnt exist should create it
                FixRCPSfile(sender)
                cmdProgRadio.Enabled = False
            End If

            FileClose(FNumIni)

            ' A second copy of the loaded settings is kept in TempIniData.
            TempIniData = IniData

            Me.Refresh()
            OpenINI = Successful

        Else
            ' With no ports found, the settings file is not read and the placeholder entry is
            ' selected; the function still returns Successful.
            sender.Items.Add("No Comport Available")
            sender.SelectedIndex = 0
            OpenINI = Successful

        End If

    End Function 'OpenINI

#End Region 'Form Loading and Unloading

End Class
