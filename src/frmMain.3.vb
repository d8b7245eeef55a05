' Holds part of the main form's logic for talking to a radio over SerialPort1: it reads its
' configuration into RadioData, writes that data or a full dump to files, flashes firmware from an
' S-record file through a bootloader, and switches between terminal and tab views. Replies from
' the radio arrive in the shared Echo string, which the firmware loop, Save_ALL and the alignment
' tab all read right after a SendCmd or SendChar call. ReadRadio and ReadRadio_All share one
' sequence: stop transmitting, force channel index 2, reset the radio if CTS is low, identify the
' model, then pull data. Reading, ChangesMade, LastChannel, tcMainIndex and tcAlignIndex are
' form-wide state that these steps set and other handlers test. The serial port must be configured
' (SetSerialPort) before any read, and SaveCFG relies on RadioDataToOutbuf filling outBuf before
' the 6145 bytes are written.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds rcps.ini from fixed defaults plus the port taken from sender, setting the form
    ''' fields and the IniData structure to the same values before writing the structure in binary
    ''' mode.
    ''' </summary>
    Public Sub FixRCPSfile(ByVal sender As Object)
        Dim FreeFileNum As Integer

        ' The port number after "COM " in the first list item is kept. sender is late bound, so it
        ' must expose Items with at least one entry.
        CurrComPort = Mid$(sender.Items.Item(0), 5)
        CurrFingerCode = "ATE"
        ModelName = "DTXM-X60"
        ComSpeed = 38400
        iniCfg1 = 0
        iniCfg2 = 0
        ' FreeFile returns a file number not yet in use, so this open does not clash with other
        ' files the program holds open.
        FreeFileNum = FreeFile()
        FileOpen(FreeFileNum, MyPath & "\rcps.ini", OpenMode.Binary)
        IniData.CurrComPort = CurrComPort
        IniData.CurrFingerCode = CurrFingerCode
        IniData.ModelName = ModelName
        IniData.ComSpeed = ComSpeed
        IniData.iniCfg1 = iniCfg1
        IniData.iniCfg2 = iniCfg2
        ' FilePut with no record number writes IniData at the current position, which is the start
        ' of a freshly opened file, so it overwrites the old record in place.
        FilePut(FreeFileNum, IniData)
        FileClose(FreeFileNum)

    End Sub
    ''' <summary>
    ''' Hides the audio and squelch controls, shrinks the summary layout to 8 rows and 140 pixels,
    ''' and drops one alignment tab.
    ''' </summary>
    Private Sub TrimAudio()
        tlpSumCarDet.Visible = False
        tlpSumAuxGain.Visible = False
        tlpSumGenSet.RowCount = 8
        tlpSumGenSet.Height = 140
        lblSqEn.Visible = False
        lblSqEn2.Visible = False
        lblCarDetPolOut.Visible = False
        lblCarDetPolOut2.Visible = False
        lblTXPreEmph.Visible = False
        lblTXPreEmph2.Visible = False
        lblRXDeEmph.Visible = False
        lblRXDeEmph2.Visible = False
        cmdMonitor.Visible = False
        gbTXPreEmphasis.Visible = False
        gbRXDeEmphasis.Visible = False
        gbCDLogicLvl.Visible = False
        gbSQEnabled.Visible = False
        gbTXGN.Visible = False
        gbRXGN.Visible = False
        gbHiSq.Visible = False
        gbLoSqSet.Visible = False

        rbRalredorProt.Visible = False

        ' Removes whatever page is at index 2 at the time of the call, so a second call would
        ' remove a different page.
        tcAlign.Controls.Remove(tcAlign.TabPages(2))

        gbSumGenSet.Height = 155

    End Sub

    ''' <summary>
    ''' Hides four controls that the other paths in this file never touch.
    ''' </summary>
    Private Sub Trim4Beta()
        gbABPinType.Visible = False
        gbTX_BCLO.Visible = False
        gbUartRate.Visible = False
        rbOldRestore.Visible = False
    End Sub
    Private Sub cmdProgCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProgCfg.Click

        ' Shown modally, so this handler does not return until the dialog closes.
        diaProgCfg.ShowDialog()
    End Sub


    ''' <summary>
    ''' Reports whether the numbered COM port can be opened now, by trying to open and then close it
    ''' on SerialPort1.
    ''' </summary>
    Function IsComPortAvailable(ByVal portNum As Integer) As Boolean


        ' Any error from Open, such as a missing or busy port, is skipped, so ThisAvailable stays
        ' False and the function returns False instead of throwing.
        On Error Resume Next
        Dim FreeFileNum As Integer
        Dim ThisAvailable As Boolean = False
        FreeFileNum = FreeFile()
        ' This leaves SerialPort1.PortName changed after the call, so callers that want another
        ' port must set it again.
        SerialPort1.PortName = "COM" & portNum

        SerialPort1.Open()
        If SerialPort1.IsOpen Then
            ThisAvailable = True
        End If
        SerialPort1.Close()
        IsComPortAvailable = ThisAvailable

    End Function

    ''' <summary>
    ''' Runs only when comavail is set. On a successful read it swaps the splash panel for the menu
    ''' and main layout and starts Timer1. On a failed read it closes the port and ignores any error
    ''' from doing so.
    ''' </summary>
    Private Sub cmdProgRadio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProgRadio.Click
        If comavail = True Then
            ' The port speed must be applied before ReadRadio, because ReadRadio checks CtsHolding
            ' and sends commands on the port as it stands.
            SetSerialPort(ComSpeed)
            If ReadRadio() Then
                MenuStrip1.Visible = True
                panSplash.Visible = False
                ReadFullConfigToolStripMenuItem.Enabled = True
                TableLayoutPanel2.BringToFront()
                Timer1.Start()
                Splash = False
            Else
                If SerialPort1.IsOpen = True Then
                    Try
                        SerialPort1.Close()
                    Catch ex As Exception
                    Finally
                    End Try
                End If
            End If

        Else
            MsgBox("Comport is not detected!", MsgBoxStyle.Critical, "No Comport!")

        End If
    End Sub

    ''' <summary>
    ''' Does nothing when no password is stored or the dialog is cancelled. Otherwise it sends the
    ''' stored password as hex character codes, padded with "FF" to ten bytes.
    ''' </summary>
    Private Sub ChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangePassword.Click
        Dim i, j As Integer
        Dim retstr As String = ""

        If StoredPW = "" Then
            Exit Sub
        End If
        diaChangePass.ShowDialog()
        If diaChangePass.DialogResult = DialogResult.Cancel Then
            Exit Sub
        End If


        ' Each character becomes its hex code, so "AB" gives "4142".
        For i = 1 To Len(StoredPW)
            retstr = retstr & Hex(Asc(Mid$(StoredPW, i, 1)))
        Next
        ' After the first loop i equals Len(StoredPW) + 1, so a 4-character password gets 6 "FF"
        ' pads (j = 5 to 10), ten bytes in all.
        For j = i To 10
            retstr = retstr & "FF"
        Next

        If SendCmd("*53" & formattedHexInt(296, 4) & retstr & vbCr, 1, 2, 1) = False Then
            BadWrite()
        End If

        Me.Cursor = Cursors.Default
        Me.Refresh()
    End Sub
    
    ''' <summary>
    ''' Returns True only when both the model handshake and the configuration read succeed. Every
    ''' exit hides the status group, restores the cursor and clears Reading. ChangesMade is cleared
    ''' only on the two paths that reach the end.
    ''' </summary>
    Private Function ReadRadio() As Boolean

        Dim readName As String
        Dim readfwrev As Single
        Dim readRadioType As Byte

        ReadRadio = False
        Reading = True

        If cmdTX_RX.Text = "Transmitting" Then
            ' Calls the TX/RX button handler to leave transmit before the radio is addressed.
            cmdTX_RX_Click(New Object, New System.EventArgs)
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Only indexes 1 and 3 and above are moved to 2. Index 0 and index 2 are left as they are,
        ' and only a moved selection disables the two group boxes.
        If cmbSelectChan.SelectedIndex <> 2 And cmbSelectChan.SelectedIndex > 0 Then
            cmbSelectChan.SelectedIndex = 2
            LastChannel = 2
            gbAALBE.Enabled = False
            gbAAUBE.Enabled = False
            tlpDevBal.Enabled = True

        End If
        ProgressBar1.Value = 0
        gbStatus.BringToFront()
        ProgressBar1.Visible = False
        gbStatus.Visible = True
        gbStatus.Refresh()

        readName = ""

        ' A low CTS line is read as a silent radio, and Reset is tried once before giving up.
        If SerialPort1.CtsHolding = False Then
            'assume radio not talking - reset it
            If Reset() = False Then
                Beep()
                MsgBox("CTS line did not respond to reset correctly, or radio is not powered up!", MsgBoxStyle.Critical, "CTS ERROR!")
                gbStatus.SendToBack()
                gbStatus.Visible = False
                Me.Cursor = Cursors.Default
                Reading = False
                Exit Function
            End If
        End If


        lblProg.Text = "Reading Radio"
        Me.Refresh()

        ' ListenForModel fills the three locals and MemMapId through its arguments. When it fails,
        ' msgtext holds a specific reason if it set one, otherwise a generic message is shown.
        If ListenForModel(readRadioType, readName, readfwrev, MemMapId) = False Then
            Beep()
            If msgtext = "" Then
                MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            Else
                MsgBox(msgtext, MsgBoxStyle.Critical, msgtitle)
            End If
            gbStatus.SendToBack()
            gbStatus.Visible = False
            Me.Cursor = Cursors.Default
            Reading = False
            Exit Function
        End If

        ProgressBar1.Value = 25
        ProgressBar1.Refresh()
        Me.Refresh()

        ' If the configuration read fails here, no message is shown and the function falls through
        ' to cleanup returning False.
        If ListenForcfgData() Then

            ' The raw bytes in inBuf are decoded into RadioData first, and only then does
            ' LoadMainFormData copy them into the controls.
            InBuftoRadioData(RadioData, inBuf)
            LoadMainFormData()
            ProgressBar1.Value = 100
            ProgressBar1.Refresh()
            Me.Refresh()
            ReadRadio = True

        End If

        gbStatus.SendToBack()
        gbStatus.Visible = False
        Me.Cursor = Cursors.Default
        Reading = False
        ChangesMade = 0

    End Function
    Private Sub cmdReadRadio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReadRadio.Click
        ReadRadio()

    End Sub
    ''' <summary>
    ''' Follows the same handshake as ReadRadio, then reads all data and writes it to a dump file
    ''' through Save_ALL instead of loading it into the form.
    ''' </summary>
    Private Function ReadRadio_All() As Boolean

        Dim readName As String
        Dim readfwrev As Single
        Dim readRadioType As Byte

        ReadRadio_All = False
        Reading = True

        If cmdTX_RX.Text = "Transmitting" Then
            cmdTX_RX_Click(New Object, New System.EventArgs)
        End If

        Me.Cursor = Cursors.WaitCursor

        If cmbSelectChan.SelectedIndex <> 2 And cmbSelectChan.SelectedIndex > 0 Then
            cmbSelectChan.SelectedIndex = 2
            LastChannel = 2
            gbAALBE.Enabled = False
            gbAAUBE.Enabled = False
            tlpDevBal.Enabled = True

        End If
        ProgressBar1.Value = 0
        gbStatus.BringToFront()
        ProgressBar1.Visible = False
        gbStatus.Visible = True
        gbStatus.Refresh()

        readName = ""

        If SerialPort1.CtsHolding = False Then
            'assume radio not talking - reset it
            If Reset() = False Then
                Beep()
                MsgBox("CTS line did not respond to reset correctly, or radio is not powered up!", MsgBoxStyle.Critical, "CTS ERROR!")
                gbStatus.SendToBack()
                gbStatus.Visible = False
                Me.Cursor = Cursors.Default
                Reading = False
                Exit Function
            End If
        End If


        lblProg.Text = "Reading Radio"
        Me.Refresh()

        If ListenForModel(readRadioType, readName, readfwrev, MemMapId) = False Then
            Beep()
            If msgtext = "" Then
                MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            Else
                MsgBox(msgtext, MsgBoxStyle.Critical, msgtitle)
            End If
            gbStatus.SendToBack()
            gbStatus.Visible = False
            Me.Cursor = Cursors.Default
            Reading = False
            Exit Function
        End If

        ' This check reads the form's fwrev field, not the local readfwrev that ListenForModel has
        ' just filled. Revisions below 1.16 stop here with a message.
        If fwrev < 1.16F Then
            MsgBox("Radio is not capable of reading all data!", MsgBoxStyle.Critical, "Radio Read Error!")
            gbStatus.SendToBack()
            gbStatus.Visible = False
            Me.Cursor = Cursors.Default
            Reading = False
            Exit Function

        End If
        ProgressBar1.Value = 25
        ProgressBar1.Refresh()
        Me.Refresh()

        If ListenForAllData() Then
            ' Save_ALL writes Echo to disk, so it must run before any other command replaces Echo.
            Save_ALL()
            ProgressBar1.Value = 100
            ProgressBar1.Refresh()
            Me.Refresh()
            ReadRadio_All = True

        End If

        gbStatus.SendToBack()
        gbStatus.Visible = False
        Me.Cursor = Cursors.Default
        Reading = False
        ChangesMade = 0

    End Function

    Private Sub ReadFullConfigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadFullConfigToolStripMenuItem.Click
        ReadRadio_All()

    End Sub

    ''' <summary>
    ''' The menu item's Checked state holds the mode. A checked item means terminal mode is on, and
    ''' clicking it restores the tabs and menus. An unchecked item hides the tabs, shows the
    ''' terminal box and disables the file, radio and edit menus.
    ''' </summary>
    Private Sub TerminalModeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerminalModeToolStripMenuItem.Click
        Me.Refresh()

        If TerminalModeToolStripMenuItem.Checked = True Then
            cmdClone.Enabled = True

            cmdReadRadio.Enabled = True

            gbterminal.Visible = False
            tcMain.Visible = True
            TerminalModeToolStripMenuItem.Checked = False

            ReadRadioToolStripMenuItem.Enabled = True
            ProgramRadioToolStripMenuItem.Enabled = True
            UpgradeFirmwareToolStripMenuItem.Enabled = True
            EditToolStripMenuItem.Enabled = True
            OpenFileToolStripMenuItem.Enabled = True
            SaveFileToolStripMenuItem.Enabled = True
            PrintToolStripMenuItem.Enabled = True

        Else
            cmdClone.Enabled = False

            cmdReadRadio.Enabled = False

            tcMain.Visible = False
            gbterminal.Visible = True
            TerminalModeToolStripMenuItem.Checked = True

            ReadRadioToolStripMenuItem.Enabled = False
            ProgramRadioToolStripMenuItem.Enabled = False
            UpgradeFirmwareToolStripMenuItem.Enabled = False
            EditToolStripMenuItem.Enabled = False
            OpenFileToolStripMenuItem.Enabled = False
            SaveFileToolStripMenuItem.Enabled = False
            PrintToolStripMenuItem.Enabled = False
            rtbTerminal.Focus()

        End If

    End Sub

    Private Sub ReadRadioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadRadioToolStripMenuItem.Click
        Me.Refresh()
        ReadRadio()

    End Sub

    Private Sub UpgradeFirmwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpgradeFirmwareToolStripMenuItem.Click
        Me.Refresh()
        ' The Boolean result is ignored here.
        Call UpgradeFirmwareMCF51QE128()

    End Sub
    ''' <summary>
    ''' Flashes firmware from an S19 file. It checks the header line, loads the records into memory,
    ''' sends the bootloader command, then sends each record character by character at 38400 baud
    ''' and checks the echo after each one. The result is False only when the bootloader command
    ''' fails. A cancelled file dialog, a wrong header, a cancelled error prompt and a finished
    ''' upgrade all leave it True.
    ''' </summary>
    Public Function UpgradeFirmwareMCF51QE128() As Boolean
        ' Static keeps one dialog instance across calls instead of creating a new one each time.
        Static fwOpenFileDialog As New OpenFileDialog
        Dim ErrReply As Integer
        Dim Erase_cmd_noechoBack, ftxtlen As Integer
        Dim ftxt(16383) As String
        Dim ftype As String
        Dim fcount, fprogress As Integer
        Dim fsize As Single
        Dim fbaud As Integer
        Dim fpass As Boolean
        Dim readfile As System.IO.StreamReader


startover:
        ' This loop never repeats on its own: every pass ends in Return or Exit Function, and a
        ' new pass starts only through GoTo startover.
        Do
            UpgradeFirmwareMCF51QE128 = True
            fcount = 0
            fwOpenFileDialog.Filter = "Radio Data Files (*.S19)|*.S19"
            fwOpenFileDialog.FilterIndex = 1
            fwOpenFileDialog.InitialDirectory = Application.StartupPath
            If fwOpenFileDialog.ShowDialog = DialogResult.OK Then

                fwOpenFileDialog.InitialDirectory = System.IO.Path.GetDirectoryName(fwOpenFileDialog.FileName)
                FileName = fwOpenFileDialog.FileName

                readfile = My.Computer.FileSystem.OpenTextFileReader(FileName)
                ' The first line must match exactly. The second line is read into ftype only to
                ' skip it, and ftype is overwritten per record later.
                If readfile.ReadLine = "RADIOTYPE=DTXM-460" Then
                    ftype = readfile.ReadLine
                    ftxtlen = 0
                    Do
                        ftxt(ftxtlen) = readfile.ReadLine

                        ' ReadLine returns Nothing at end of file, which VB compares equal to "",
                        ' so either a blank line or the end of the file stops loading. At most
                        ' 16384 lines are read.
                        If ftxt(ftxtlen) = "" Then
                            Exit Do
                        End If
                        ftxtlen += 1
                    Loop While ftxtlen <= 16383
                    readfile.Close()
                Else
                    readfile.Close()
                    MsgBox("Cannot Upgrade Firmware!,wrong radio type or older hardware version", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")
                    Me.Refresh()
                    Exit Function
                End If ' Radiotyoe=460
                ' fsize scales the record count to percent. With 500 records fsize is 5.2, so
                ' record 261 gives 261 / 5.2 = 50.19, stored as 50.
                fsize = ftxtlen / 100 + 0.2
            Else
                Me.Refresh()
                Exit Function
            End If

            lblProg.Text = "Updating firmware..."
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            gbStatus.BringToFront()
            gbStatus.Visible = True
            Me.Refresh()


            'check for boot mode
            'jump to boot loader
            SendCmd(cmd_Rd_Firm, 9, 2, 1)

            'if not in boot loader or comm problem on read, prompt user and exit
            If SendCmd(cmd_Bootloader, 0, 1, 1) = False Then
                MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
                gbStatus.Visible = False
                Me.Cursor = Cursors.Default
                Return False
            End If
            Threading.Thread.Sleep(10)
            SendChar(vbCr, 60)

            BootInProcess = True
            ' The current rate is saved so every exit path below can restore it after the
            ' bootloader runs at 38400.
            fbaud = SerialPort1.BaudRate
            SerialPort1.BaudRate = 38400
            lblProg.Text = "Programming firmware..."
            fcount = 1
            ' Records are sent from index 1, so the line stored in ftxt(0) is not sent. The loop
            ' ends at the first empty entry.
            Do While ftxt(fcount) <> ""
                ftype = Mid$(ftxt(fcount), 1, 2)
resend:
                fpass = True
                For ftxtlen = 1 To Len(ftxt(fcount))
                    SendChar(Mid$(ftxt(fcount), ftxtlen, 1), 0)
                Next ftxtlen

                If fcount = 1 Then
                    ' The first record gets a 3000 ms pause after its carriage return, while later
                    ' ones get 50 ms.
                    SendChar(vbCr, 3000) 'found too fast., receiver needs time to clear buffer?
                Else
                    SendChar(vbCr, 50)
                End If

                ' Data records expect an echo starting with lowercase "g". The S7 record, which
                ' ends an S-record file, expects uppercase "G".
                If Mid$(Echo, 1, 1) <> "g" And ftype <> "S7" Then
                    ErrReply = MsgBox("Error updating firmware. Do you want to retry? (Do not power down radio until you are finished retrying.)", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Firmware Update Error")
                    ' MsgBox returns 1 for OK and 2 for Cancel. OK restarts sending from record 1.
                    If ErrReply = 1 Then
                        fcount = 1
                        GoTo resend
                    ElseIf ErrReply = 2 Then
                        BootInProcess = False
                        gbStatus.Visible = False
                        SerialPort1.BaudRate = fbaud
                        Me.Refresh()
                        Me.Cursor = Cursors.Default
                        Exit Function
                    End If

                ElseIf Mid$(Echo, 1, 1) <> "G" And ftype = "S7" Then
                    ErrReply = MsgBox("Error updating firmware. Do you want to retry? (Do not power down radio until you are finished retrying.)", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Firmware Update Error")
                    If ErrReply = 1 Then
                        ' A failure on the S7 record goes back to choosing a file. The port goes
                        ' back to its own rate first, while BootInProcess stays set.
                        SerialPort1.BaudRate = fbaud
                        GoTo startover
                    ElseIf ErrReply = 2 Then
                        BootInProcess = False
                        gbStatus.Visible = False
                        SerialPort1.BaudRate = fbaud
                        Me.Refresh()
                        Me.Cursor = Cursors.Default
                        Exit Function
                    End If

                End If

                Erase_cmd_noechoBack = 0
                fcount += 1
                ' The Integer assignment rounds the quotient, and the clamp below keeps it within
                ' the bar's 0 to 100 range.
                fprogress = fcount / fsize

                If fprogress > 100 Then fprogress = 100

                ProgressBar1.Value = fprogress

                ProgressBar1.Refresh()
            Loop
            SerialPort1.BaudRate = fbaud

            Beep()
            gbStatus.Visible = False
            MsgBox("Upgrade firmware complete. Cycle the power on the radio.", MsgBoxStyle.OkOnly, "Upgrade Successful!")

            Me.Refresh()
            Me.Cursor = Cursors.Default
            Return UpgradeFirmwareMCF51QE128
        Loop

    End Function

    Private Sub OpenFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFileToolStripMenuItem.Click
        tcMain.SelectedTab = tpRestoreEE

    End Sub

    Private Sub SaveFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFileToolStripMenuItem.Click
        SaveCFG()
        EnableMenus()

    End Sub

    ''' <summary>
    ''' Converts RadioData into outBuf and writes it as a .cfg text file. The save and open dialogs
    ''' share their last folder.
    ''' </summary>
    Sub SaveCFG()
        Dim i As Integer
        Dim writefile As System.IO.StreamWriter
        Dim SaveReply As String

        Me.Refresh()

        ' If conversion fails, the user may cancel or still save what is in outBuf.
        If RadioDataToOutbuf(RadioData, RadioType, ModelName, fwrev, MemMapId) = False Then
            Beep()
            SaveReply = MsgBox(SaveDataErrorCheck, MsgBoxStyle.OkCancel, "Form System Error")
            ' SaveReply is a String holding the MsgBox result, so this comparison depends on VB's
            ' implicit conversion of vbCancel.
            If SaveReply = vbCancel Then
                EnableMenus()
                Exit Sub
            End If
        End If

        SaveFileDialog1.Filter = "Radio Data Files (*.cfg)|*.cfg"
        SaveFileDialog1.FilterIndex = 1

        If SaveFileDialog1.InitialDirectory = "" Then

            If OpenFileDialog1.InitialDirectory = "" Then
                SaveFileDialog1.InitialDirectory = Application.StartupPath
                OpenFileDialog1.InitialDirectory = Application.StartupPath
            Else
                SaveFileDialog1.InitialDirectory = OpenFileDialog1.InitialDirectory
            End If

        End If
        ' A previous name not ending in CFG, in any case, is cleared so the dialog does not
        ' suggest it.
        If UCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 3)) <> "CFG" Then
            SaveFileDialog1.FileName = ""
        End If

        If SaveFileDialog1.ShowDialog = DialogResult.OK Then

            SaveFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
            OpenFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)

            FileName = SaveFileDialog1.FileName
            writefile = My.Computer.FileSystem.OpenTextFileWriter(FileName, False)
            writefile.WriteLine("rrcp1")
            ' Mid$ from position 8 for 9 characters takes part of the model label's text, and
            ' Save_ALL writes the same slice.
            writefile.WriteLine(Mid$(lblModel.Text, 8, 9))

            ' Writes indexes 0 to 6144, 6145 bytes, as two hex digits each with no separator or
            ' final newline, giving a single 12290-character line.
            For i = 0 To 6144
                writefile.Write(formattedHexInt(outBuf(i), 2))

            Next
            writefile.Close()
        End If


    End Sub

    ''' <summary>
    ''' Writes the last reply in Echo to a new text file in MyDocumentsPath, named from the serial
    ''' number and DateString, then opens that folder in the shell.
    ''' </summary>
    Sub Save_ALL()
        Dim i As Integer
        Dim writefile As System.IO.StreamWriter
        Dim dumpFileName As String
        Dim strindex As Integer
        Dim dirData As System.IO.DirectoryInfo

        Me.Refresh()

        ' The Finally has no Catch, so an error from CreateDirectory still propagates out of this
        ' method.
        Try

            If System.IO.Directory.Exists(MyDocumentsPath) = False Then
                dirData = System.IO.Directory.CreateDirectory(MyDocumentsPath)

            End If
        Finally
            'Do Nothing

        End Try

        dumpFileName = MyDocumentsPath & "\" & RadioData.ReadOnlys.SERIALN & "_" & DateString

        ' An existing name gets the first free numeric suffix. If X.txt and X_1.txt exist, the
        ' dump goes to X_2.txt.
        If System.IO.File.Exists(dumpFileName & ".txt") = False Then

        Else
            strindex = 0
            Do
                strindex += 1
            Loop While System.IO.File.Exists(dumpFileName & "_" & strindex.ToString & ".txt")
            dumpFileName = dumpFileName & "_" & strindex.ToString

        End If

        dumpFileName = dumpFileName & ".txt"
        writefile = My.Computer.FileSystem.OpenTextFileWriter(dumpFileName, False)
        writefile.WriteLine(Mid$(lblModel.Text, 8, 9))


        writefile.Write(Echo)
        writefile.Close()
        ' Process.Start on a folder path opens it in the system file browser.
        Process.Start(MyDocumentsPath)


    End Sub
    ''' <summary>
    ''' Runs on each main-tab change. Entering Alignment forces channel index 2, shows a one-time
    ''' warning, and sets up the selected alignment sub-tab. Leaving the tab puts the radio back to
    ''' channel 2 or resets it.
    ''' </summary>
    Private Sub tcMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tcMain.Selecting
        Dim tpAlignReply As String

        ' In file-only mode the handler returns at once, and tcMainIndex is not updated.
        If ReadFileOnly Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        If cmdTX_RX.Text = "Transmitting" Then

            cmdTX_RX_Click(sender, e)

        End If

        If tcMain.SelectedTab.Text = "Alignment" Then

            If LastChannel <> 2 Then
                cmbSelectChan.SelectedIndex = 2
                LastChannel = 2
            End If

            ' alignwarn is cleared only after the user accepts, so cancelling brings the warning
            ' back next time. Cancelling returns to the tab index stored on the previous pass.
            If alignwarn = True Then
                Warnformtxt = "Warning! Changing the radio parameters from the factory preset" & vbCr & "defaults may reduce the radio's performance or render it inoperative."
                tpAlignReply = MsgBox(Warnformtxt, MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "Warning!")
                If tpAlignReply = vbCancel Then
                    tcMain.SelectedIndex = tcMainIndex
                    Exit Sub
                Else
                    alignwarn = False
                End If

            End If

            cmbPwrTblFreq.Enabled = True
            cmbPwrTblPwrLvl.Enabled = True

            ' The combo indexes are the stored values plus one, so LastFreq 0 selects item 1.
            cmbPwrTblFreq.SelectedIndex = LastFreq + 1
            cmbPwrTblPwrLvl.SelectedIndex = LastPower + 1

            If tcAlignIndex = 0 And LastChannel <> 2 Then
                cmbSelectChan.SelectedIndex = 2
                LastChannel = 2
            End If

            If tcAlign.SelectedIndex = 0 Then
                tcAlignIndex = 0

            ElseIf tcAlign.SelectedIndex = 1 Then
                tcAlignIndex = 1
                            
            ElseIf tcAlign.SelectedIndex = 2 Then
                SendCmd(cmd_Radio_Status, 4, 2, 1)
                Me.Cursor = Cursors.Default
                Dim rx_frequency_index As Byte
                ' The second character of the status reply is read as a hex digit and masked with
                ' And 3, giving 0 to 3 as a channel list index.
                rx_frequency_index = hex2num(Mid(Echo, 2, 1)) And 3
                ' InStr gives the position of "RX: ", and the text starts five characters past it,
                ' one past the end of the marker. If the marker is missing, InStr returns 0 and
                ' the text starts at character 5.
                rtbRX_AlignFreq.Text = Mid$(cmbSelectChan.Items.Item(rx_frequency_index).ToString, InStr(cmbSelectChan.Items.Item(rx_frequency_index).ToString, "RX: ") + 5)
                rtbRX_AlignFreq.SelectionAlignment = HorizontalAlignment.Center

                tcAlignIndex = 2
            End If
        Else
            If tcMainIndex = 6 Then 'power table
                If tcAlignIndex = 1 Then
                    ' Reset runs only when both combos differ from their stored indexes. A change
                    ' in just one of them does nothing.
                    If cmbPwrTblFreq.SelectedIndex <> LastFreq + 1 And _
                    cmbPwrTblPwrLvl.SelectedIndex <> LastPower + 1 Then
                        Reset()
                        Me.Cursor = Cursors.Default
                    End If


                ElseIf tcAlignIndex = 0 Or tcAlignIndex = 2 Then
                    If cmbSelectChan.SelectedIndex <> 2 Then
                        cmbSelectChan.SelectedIndex = 2
                        Me.Cursor = Cursors.Default
                    End If
                End If

            ElseIf cmbSelectChan.SelectedIndex <> 2 Then
                cmbSelectChan.SelectedIndex = 2
                Me.Cursor = Cursors.Default
            End If

        End If
        ' Stores the index for the next pass, where it serves as the tab to go back to on cancel.
        tcMainIndex = tcMain.SelectedIndex

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Turns all file, radio and tool menu items back on after terminal mode or a save has disabled
    ''' some of them.
    ''' </summary>
    Sub EnableMenus()

        OpenFileToolStripMenuItem.Enabled = True
        SaveFileToolStripMenuItem.Enabled = True
        PrintToolStripMenuItem.Enabled = True
        ReadRadioToolStripMenuItem.Enabled = True
        ProgramRadioToolStripMenuItem.Enabled = True
        TerminalModeToolStripMenuItem.Enabled = True
        UpgradeFirmwareToolStripMenuItem.Enabled = True
        RadioPersonalityToolStripMenuItem.Enabled = True
        ProgramIDToolStripMenuItem.Enabled = True
        SelcallMenuItem.Enabled = True
        PTuneRadioToolStripMenuItem.Enabled = True


    End Sub

End Class
