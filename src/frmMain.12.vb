' Restores a radio's configuration from a saved .cfg file in one of two formats. The newer format
' starts with an "rrcp1" line, then a model line, then a hex line of 6144 bytes. The older format
' is a single hex line of 1024 bytes, and the model is worked out from two of its bytes. Each
' button handler leaves transmit mode and checks the file, which fills the shared outBuf. The Init
' routines then send channel frequencies and settings from outBuf to the radio, cmd_Update_EE is
' sent, and Reset and ReadRadio refresh the form from the radio. The Restore flag blocks a second
' restore while one is running, and ProgBar1Num is the step each radio write adds to ProgressBar1.
Option Explicit On

Imports System.IO
Imports System.IO.Ports
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Full restore from a new-format file: it confirms that a recognised radio is attached, then
    ''' runs EEPROM_Restore with full_restore set.
    ''' </summary>
    Private Sub rbFRestore_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles rbFRestore.Click
        Dim model As String = ""
        Dim radioFreq As Single
        Dim radioMode As Byte

        ProgressBar1.Value = 0
        Refresh()
        ' The button caption is the only transmit-state check here; clicking the handler again
        ' toggles the radio out of transmit before any configuration is written.
        If cmdTX_RX.Text = "Transmitting" Then cmdTX_RX_Click(sender, e)
        ' ListenForModel fills radioMode, model, radioFreq and MemMapId by reference; the locals
        ' are not used again after the call.
        If Not ListenForModel(radioMode, model, radioFreq, MemMapId) Then
            Beep()
            ' A failure message prepared by ListenForModel in msgtext/msgtitle is shown in
            ' preference to the generic one.
            If msgtext = "" Then
                MsgBox("Model not recognized!", MsgBoxStyle.Critical, "Model Error!")
            Else
                MsgBox(msgtext, MsgBoxStyle.Critical, msgtitle)
            End If

            ' Puts the status panel, cursor and Reading flag back to idle so the form is not left
            ' looking busy after a failed model check.
            gbStatus.SendToBack()
            gbStatus.Visible = False
            Cursor = Cursors.Default
            Reading = False
            Exit Sub
        End If
        ' full_restore is set before EEPROM_Restore because that path reads this flag, and it must
        ' match the chosen button.
        full_restore = True
        ' Each write the restore routines make to the radio advances the progress bar by this many
        ' units.
        ProgBar1Num = 2
        EEPROM_Restore()

        ' The radio buttons act as one-shot commands, so each is unchecked and the view returns to
        ' the first tab after use.
        rbFRestore.Checked = False
        tcMain.SelectedIndex = 0
    End Sub

    'restore from partial restore format (eg. cfg file)
    Private Sub rbPRestore_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles rbPRestore.Click
        Dim model As String = ""
        Dim radioFreq As Single
        Dim radioMode As Byte

        ProgressBar1.Value = 0
        Refresh()
        If cmdTX_RX.Text = "Transmitting" Then cmdTX_RX_Click(sender, e)
        If Not ListenForModel(radioMode, model, radioFreq, MemMapId) Then
            Beep()
            If msgtext = "" Then
                MsgBox("Model not recognized!", MsgBoxStyle.Critical, "Model Error!")
            Else
                MsgBox(msgtext, MsgBoxStyle.Critical, msgtitle)
            End If
            gbStatus.SendToBack()
            gbStatus.Visible = False
            Cursor = Cursors.Default
            Reading = False
            Exit Sub
        End If
        ' Same sequence as the full restore, except full_restore is False so the restore writes a
        ' partial set from the same new-format file.
        full_restore = False
        ProgBar1Num = 2
        ' Init is cleared both before and after EEPROM_Restore, so it is False after a partial
        ' restore whatever the restore set it to.
        Init = False
        EEPROM_Restore()
        Init = False
        rbPRestore.Checked = False
        tcMain.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Restore from an old single-line file, using the old channel and setting routines and a
    ''' larger progress step of 3.
    ''' </summary>
    Private Sub rbOldRestore_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles rbOldRestore.Click
        ' Does nothing while another restore holds the Restore flag.
        If Not Restore Then
            If cmdTX_RX.Text = "Transmitting" Then cmdTX_RX_Click(sender, e)
            If ReadEEFileOld() Then
                lblProg.Text = "Restoring EEPROM from config file"
                ProgBar1Num = 3
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True
                gbStatus.BringToFront()
                gbStatus.Visible = True
                Refresh()
                ' Restore is raised only after the file has been accepted, and it stays up until
                ' ReadRadio has refreshed the form.
                Restore = True
                InitOldChnlInfo()
                InitOldSettingInfo()
                ' cmd_Update_EE is sent after all channel and setting writes, so it comes only
                ' once the old-format data has reached the radio.
                SendChar(cmd_Update_EE, 500)

                'users at this point have the choice of saving tuning info
                'or not.  Saving tuning info is recommended to keep the 
                'saved informaiton in sync with the radio.  Therefore, changes=0

                ChangesMade = 0

                'update the new info
                Reset()
                ' The radio is read back after the reset so the form shows what the radio now
                ' holds, not what the file contained.
                ReadRadio()
                Restore = False
            End If
        End If
        rbOldRestore.Checked = False
        tcMain.SelectedIndex = 0
    End Sub

    'read data from CFG file (new type)
    Public Function ReadEEFile() As Boolean
        ' Lets the user pick a new-format file and loads its 6144 data bytes into outBuf; returns
        ' True only when the header and, unless ReadFileOnly is set, the model line match.
        Dim i As Integer
        Dim j As Integer
        Dim isFileOk As Boolean = False
        Dim fileLine As String

        Refresh()

        OpenFileDialog1.Filter = "Radio Data Files (*.cfg)|*.cfg"
        OpenFileDialog1.FilterIndex = 1
        ' Folder fallback: a folder last used by either dialog is reused, and if neither has one,
        ' both start in the application folder.
        If OpenFileDialog1.InitialDirectory = "" Then
            If SaveFileDialog1.InitialDirectory = "" Then
                SaveFileDialog1.InitialDirectory = Application.StartupPath
                OpenFileDialog1.InitialDirectory = Application.StartupPath
            Else
                OpenFileDialog1.InitialDirectory = SaveFileDialog1.InitialDirectory
            End If
        End If

        ' A remembered name that does not end in CFG (in any letter case) is cleared so the dialog
        ' does not offer it.
        If UCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 3)) <> "CFG" Then
            OpenFileDialog1.FileName = ""
        End If

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Both dialogs remember the chosen file's folder, so the next open or save starts
            ' there.
            SaveFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            OpenFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            FileName = OpenFileDialog1.FileName

            Dim fileReader = My.Computer.FileSystem.OpenTextFileReader(FileName)
            fileLine = fileReader.ReadLine
            ' Old-format files have hex data on their first line, so a missing "rrcp1" header
            ' rejects them here; Exit Function then returns False.
            If fileLine <> "rrcp1" Then
                MsgBox("This file cannot be restored using this option.", MsgBoxStyle.Critical, "Incorrect Option")
                fileReader.Close()
                Exit Function
            End If
            fileLine = fileReader.ReadLine
            ' With ReadFileOnly the model line just read is skipped without comparison, and the
            ' third line is taken as data.
            If ReadFileOnly Then
                fileLine = fileReader.ReadLine
                j = 0
                ' The index steps over 1, 3 ... 12287, taking two hex characters per pass, so 6144
                ' bytes land in outBuf(0) to outBuf(6143).
                For i = 1 To 12288 Step 2
                    outBuf(j) = hex2num(Mid(fileLine, i, 2))
                    j += 1
                Next i
            Else
                ' The model line must equal the 9 characters of lblModel.Text starting at position
                ' 8; any difference rejects the file before outBuf is touched.
                If fileLine = Mid(lblModel.Text, 8, 9) Then
                    fileLine = fileReader.ReadLine
                    j = 0
                    For i = 1 To 12288 Step 2
                        outBuf(j) = hex2num(Mid(fileLine, i, 2))
                        j += 1
                    Next i
                Else
                    MsgBox("This file cannot be restored into this radio.", MsgBoxStyle.Critical, "Incorrect Model")
                    fileReader.Close()
                    Exit Function
                End If
            End If

            ' isFileOk is set only when every check passed and the data line was parsed; a
            ' cancelled dialog returns False.
            isFileOk = True
            fileReader.Close()
        End If
        Return isFileOk
    End Function

    'read data from CFG file (old type)
    Public Function ReadEEFileOld() As Boolean
        ' Loads an old-format file into outBuf and accepts it only when the model code implied by
        ' its bytes matches the model shown on the form.
        Dim i As Integer
        Dim j As Integer
        Dim isFileOk As Boolean = False
        Dim fileLine As String

        Refresh()

        OpenFileDialog1.Filter = "Radio Data Files (*.cfg)|*.cfg"
        OpenFileDialog1.FilterIndex = 1
        If OpenFileDialog1.InitialDirectory = "" Then
            If SaveFileDialog1.InitialDirectory = "" Then
                SaveFileDialog1.InitialDirectory = Application.StartupPath
                OpenFileDialog1.InitialDirectory = Application.StartupPath
            Else
                OpenFileDialog1.InitialDirectory = SaveFileDialog1.InitialDirectory
            End If
        End If

        If UCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 3)) <> "CFG" Then
            OpenFileDialog1.FileName = ""
        End If

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SaveFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            OpenFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            FileName = OpenFileDialog1.FileName

            Dim fileReader = My.Computer.FileSystem.OpenTextFileReader(FileName)
            fileLine = fileReader.ReadLine
            ' The reverse of ReadEEFile's check: a file that starts with "rrcp1" is new format and
            ' is refused here.
            If fileLine = "rrcp1" Then
                MsgBox("This file cannot be restored using this option.", MsgBoxStyle.Critical, "Incorrect Option")
                fileReader.Close()
                Exit Function
            End If
            j = 0
            ' The first line itself is the data: i runs 1, 3 ... 2047, so 1024 bytes fill
            ' outBuf(0) to outBuf(1023).
            For i = 1 To 2048 Step 2
                outBuf(j) = hex2num(Mid(fileLine, i, 2))
                j = j + 1
            Next i
            ' i and j are reused to hold bytes 37 and 38, whose bits select the model code
            ' compared below.
            i = outBuf(37)
            j = outBuf(38)

            'check if correct model
            If (i And &H80) = &H0 Then
                ' Bit &H80 of byte 37 clear means VHF; bit &H4 of byte 38 then picks the code. For
                ' example, 37 = &H00 and 38 = &H04 give "260", and 37 = &H80 and 38 = &H00 give
                ' "460". VHFmodel is changed before the match test, so it changes even when the
                ' file is then refused.
                VHFmodel = True
                If (j And &H4) = &H0 Then
                    fileLine = "160"
                Else
                    fileLine = "260"
                End If
            Else
                VHFmodel = False
                If (j And &H4) = &H0 Then
                    fileLine = "460"
                Else
                    fileLine = "360"
                End If
            End If

            ' Compares the 3 characters of lblModel.Text starting at position 13 with the derived
            ' code; fileLine now holds that code, not file text.
            If Mid(lblModel.Text, 13, 3) = fileLine Then
                isFileOk = True
            Else
                MsgBox("The file model does not match the radio's model.", MsgBoxStyle.Critical, "Incorrect Model")
                fileReader.Close()
                Exit Function
            End If

            isFileOk = True
            fileReader.Close()
        End If
        Return isFileOk
    End Function

    ''' <summary>
    ''' Runs a new-format restore: it loads the file, writes channels, settings and tuning to the
    ''' radio, commits them with cmd_Update_EE, then resets and reads the radio back.
    ''' </summary>
    Sub EEPROM_Restore()
        ' AndAlso keeps ReadEEFile, and its file dialog, from running at all while a restore is
        ' already in progress.
        If Not Restore AndAlso ReadEEFile() Then ' see above (read config file)

            Cursor = Cursors.WaitCursor
            'restore processor EEPROM with data from disk
            lblProg.Text = "Restoring EEPROM from config file"
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            gbStatus.BringToFront()
            gbStatus.Visible = True
            Refresh()
            ' Restore is held True across every write and the read-back, and is cleared only after
            ' ReadRadio finishes.
            Restore = True
            InitChnlInfo()
            InitSettingInfo()
            InitTuneInfo()
            Refresh()
            ' The commit follows the three Init calls, which put all values in place before it.
            SendChar(cmd_Update_EE, 500)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Reset()
            ReadRadio()
            Restore = False
        End If

        ' These two lines run whether or not a restore took place, so a cancelled dialog or a
        ' refused file still clears the wait cursor and hides the status panel.
        Cursor = Cursors.Default
        gbStatus.Visible = False

    End Sub

    ''' <summary>
    ''' Sends two frequencies for each of two channel records in outBuf. Each record starts at
    ''' EEChanStart + i * SZ_CHANNEL_STRUCT, and each frequency there is 9 ASCII digits in hertz.
    ''' </summary>
    Sub InitChnlInfo()
        Dim i As Integer
        Dim freq As String

        for i = 0 to 1
            ChanIndex = i + 1
            ' Bytes 0 to 8 of record i form the first decimal string, for example "145500000",
            ' which CDbl / 1000000 turns into 145.5 for FreqSetting.
            freq = Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 0)) & Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 1)) & _
                    Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 2)) & Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 3)) & _
                    Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 4)) & Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 5)) & _
                    Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 6)) & Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 7)) & _
                    Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 8))

            ' ChanIndex (1 or 2) chooses the channel that FreqSetting(-1, ...) acts on; the 10 ms
            ' pause separates consecutive sends to the radio.
            FreqSetting(-1, CDbl(freq) / 1000000)
            System.Threading.Thread.Sleep(10)

            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
        Next i

        'set stored channels
        For i = 0 To 1
            ChanIndex = i + 1
            ' Bytes 9 to 17 of the same record hold the second frequency, sent through FreqSetting
            ' with 0 as its first argument.
            freq = Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 9)) & Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 10)) & _
                   Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 11)) & Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 12)) & _
                   Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 13)) & Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 14)) & _
                   Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 15)) & Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 16)) & _
                   Chr(outBuf((i * SZ_CHANNEL_STRUCT) + EEChanStart + 17))

            FreqSetting(0, CDbl(freq) / 1000000)
            System.Threading.Thread.Sleep(10)

            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
        Next i
    End Sub

    ''' <summary>
    ''' Old-format version of InitChnlInfo, with frequencies packed as three bytes at offsets 86 and
    ''' 158 (3 bytes per channel).
    ''' </summary>
    Sub InitOldChnlInfo()
        Dim i As Integer
        Dim freq As String

        for i = 0 to 1
            ChanIndex = i + 1
            ' Each byte is written as two hex digits and "000" is added. For example, bytes &H14
            ' &H55 &H00 give "145500000", which becomes 145.5. CDbl parses the digits as decimal,
            ' so each byte must hold two 0-9 digits.
            freq = formattedHex(outBuf((i * 3) + 86 + 0), 2) & formattedHex(outBuf((i * 3) + 86 + 1), 2) & _
                    formattedHex(outBuf((i * 3) + 86 + 2), 2) & "000"

            FreqSetting(-1, CDbl(freq) / 1000000)
            System.Threading.Thread.Sleep(10)

            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
        Next i

        'set stored channels
        For i = 0 To 1
            ChanIndex = i + 1
            ' Second frequency for each channel, from offset 158 + 3 * i, sent through FreqSetting
            ' with 0 as its first argument.
            freq = formattedHex(outBuf((i * 3) + 158 + 0), 2) & formattedHex(outBuf((i * 3) + 158 + 1), 2) & _
                   formattedHex(outBuf((i * 3) + 158 + 2), 2) & "000"

            FreqSetting(0, CDbl(freq) / 1000000)
            System.Threading.Thread.Sleep(10)

            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
        Next i
    End Sub

    ''' <summary>
    ''' Sends settings from the new-format image to the radio: flag bytes, LED values, single RAM
    ''' bytes, and the modem baud rate for the PC side. outBuf indexes are used as RAM addresses, so
    ''' outBuf(a) is written to address a.
    ''' </summary>
    Sub InitSettingInfo()
        Dim txt As String
        Dim ctl As RadioButton

        ' outBuf(1) supplies EEFlag1_0 and outBuf(0) supplies EEFlag1_1, so the flag bytes sit in
        ' reverse order in the file.
        EEFlag1_0 = outBuf(1)
        RNET_Enabled = CBool(IIf((EEFlag1_0 And &H1) <> 0, True, False))
        CTSPol = CBool(IIf((EEFlag1_0 And &H8) <> 0, True, False))
        RXDef_En = CBool(IIf((EEFlag1_0 And &H10) <> 0, True, False))

        EEFlag1_1 = outBuf(0)
        TX_PreEmph_En = CBool(IIf((EEFlag1_1 And &H1) <> 0, True, False))
        RX_SQ_En = CBool(IIf((EEFlag1_1 And &H2) <> 0, True, False))
        ' BCLO_En, TX_Aud_In_Mute_En and RX_Aud_Out_Mute_En are inverted: they become True when
        ' their bit (&H4, &H40, &H80) is clear.
        BCLO_En = CBool(IIf((EEFlag1_1 And &H4) <> 0, False, True))
        CarDetPolOut = CBool(IIf((EEFlag1_1 And &H8) <> 0, True, False))
        PTT_Pol = CBool(IIf((EEFlag1_1 And &H10) <> 0, True, False))
        TX_Aud_In_Mute_En = CBool(IIf((EEFlag1_1 And &H40) <> 0, False, True))
        RX_Aud_Out_Mute_En = CBool(IIf((EEFlag1_1 And &H80) <> 0, False, True))
        ' ProgEEFLAG is called only after all ten flag variables are set from the two bytes.
        ProgEEFLAG()

        ProgressBar1.Value += ProgBar1Num
        ProgressBar1.Refresh()
        Refresh()

        Dim i As Integer
        ' The red LED value is a 16-bit big-endian word sent as decimal text, so outBuf(4) = &H01
        ' and outBuf(5) = &H2C send "300"; green uses bytes 6 and 7 in the same way.
        txt = CStr(outBuf(4) * 256 + outBuf(5))
        SendCmd(cmd_Set_Red_LED & txt & vbCr, 1, 2, 1)
        ProgressBar1.Value += ProgBar1Num
        ProgressBar1.Refresh()
        Refresh()

        txt = CStr(outBuf(6) * 256 + outBuf(7))
        SendCmd(cmd_Set_Grn_LED & txt & vbCr, 1, 2, 1)
        ProgressBar1.Value += ProgBar1Num
        ProgressBar1.Refresh()
        Refresh()

        ' Each RAM write sends a 4-digit address and a 2-digit value, so address 23 goes out as
        ' formattedHex(23, 4) followed by the byte outBuf(23).
        SendChar(cmd_Wrt_RAM_w & formattedHex(23, 4) & formattedHex(outBuf(23), 2) & vbCr, 300)
        ProgressBar1.Value += ProgBar1Num
        ProgressBar1.Refresh()
        Refresh()

        SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_protocol, 4) & formattedHex(outBuf(Ram_protocol), 2) & vbCr, 300)
        ProgressBar1.Value += ProgBar1Num
        ProgressBar1.Refresh()
        Refresh()
        SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_Flow_Control, 4) & formattedHex(outBuf(Ram_Flow_Control), 2) & vbCr, 300)
        ProgressBar1.Value += ProgBar1Num
        ProgressBar1.Refresh()
        Refresh()
        ' Six consecutive bytes starting at Ram_FSW are written one by one, each with its own
        ' address and progress step.
        For i = 0 To 5
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_FSW + i, 4) & formattedHex(outBuf(Ram_FSW + i), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
        Next i

        SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_n_FSW_sym, 4) & formattedHex(outBuf(Ram_n_FSW_sym), 2) & vbCr, 300)
        ProgressBar1.Value += ProgBar1Num
        ProgressBar1.Refresh()
        Refresh()

        ' Repeater-protocol bytes are written only on audio models. Other models skip them.
        If AudioModel Then
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_SYSTEM_ID, 4) & formattedHex(outBuf(Ram_RP_SYSTEM_ID), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_GROUP_ID, 4) & formattedHex(outBuf(Ram_RP_GROUP_ID), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_UNIT_ID, 4) & formattedHex(outBuf(Ram_RP_UNIT_ID), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_SUBUNIT_ID, 4) & formattedHex(outBuf(Ram_RP_SUBUNIT_ID), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()

            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_DD_SYSTEM_ID, 4) & formattedHex(outBuf(Ram_RP_DD_SYSTEM_ID), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_DD_GROUP_ID, 4) & formattedHex(outBuf(Ram_RP_DD_GROUP_ID), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_DD_UNIT_ID, 4) & formattedHex(outBuf(Ram_RP_DD_UNIT_ID), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_DD_SUBUNIT_ID, 4) & formattedHex(outBuf(Ram_RP_DD_SUBUNIT_ID), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()

            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_SYSTEM_MASK, 4) & formattedHex(outBuf(Ram_RP_SYSTEM_MASK), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_GROUP_MASK, 4) & formattedHex(outBuf(Ram_RP_GROUP_MASK), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_UNIT_MASK, 4) & formattedHex(outBuf(Ram_RP_UNIT_MASK), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_SUBUNIT_MASK, 4) & formattedHex(outBuf(Ram_RP_SUBUNIT_MASK), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
            SendCmd(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_ProtocolCfg, 4) & formattedHex(outBuf(Ram_RP_ProtocolCfg), 2) & vbCr, 1, 2, 1)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()

            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_MsgRtyLim, 4) & formattedHex(outBuf(Ram_RP_MsgRtyLim), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_TimeOutTime, 4) & formattedHex(outBuf(Ram_RP_TimeOutTime), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_DeadCarBefrSymSync, 4) & formattedHex(outBuf(Ram_RP_DeadCarBefrSymSync), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            Refresh()
            ProgressBar1.Refresh()
            SendChar(cmd_Wrt_RAM_w & formattedHexInt(Ram_RP_PartPacketTimeOut, 4) & formattedHex(outBuf(Ram_RP_PartPacketTimeOut), 2) & vbCr, 300)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
            Refresh()
        End If

        ' The baud-rate code is matched to one of the rbUart buttons, and its caption is copied
        ' onto a temporary RadioButton that is handed to SaveBaudRate.
        ctl = New RadioButton
        ' For a code outside the five listed rates, no case sets ctl.Text, but the stored
        ' preference below is still updated.
        Select Case outBuf(Ram_modem_baud_rate)
            Case Modem_Baud_Rate.BR_38400
                ctl.Text = rbUart38400.Text
            Case Modem_Baud_Rate.BR_19200
                ctl.Text = rbUart19200.Text
            Case Modem_Baud_Rate.BR_9600
                ctl.Text = rbUart9600.Text
            Case Modem_Baud_Rate.BR_4800
                ctl.Text = rbUart4800.Text
            Case Modem_Baud_Rate.BR_2400
                ctl.Text = rbUart2400.Text
        End Select
        ' The raw code from outBuf is saved to ModemPrefs before SaveBaudRate runs.
        Structures.RadioData.ModemPrefs.ModemBaudRate = outBuf(Ram_modem_baud_rate)
        SaveBaudRate(ctl)


        ProgressBar1.Value += ProgBar1Num
        ProgressBar1.Refresh()
        Refresh()
        ' The temporary control is disposed after SaveBaudRate and the last progress update.
        ctl.Dispose()
    End Sub

End Class
