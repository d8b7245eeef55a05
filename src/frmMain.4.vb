' Fills the main form's controls from radio data already held in shared fields such as RadioData,
' currAlignmentData, EEModelNum and the power table arrays. LoadMainFormData drives the load in a
' fixed order, and the usage and debug pages are filled only when their flags are set.
' Load_Alignment_Data turns raw byte pairs into signed or scaled numbers and sets each scroll bar,
' text box and label together. The power table combo boxes and grid are rebuilt from PwrTblFreq,
' PwrTblPwrLvl and PwrTblPot. The file also formats the Echo hex text into a dump string and
' forwards terminal keystrokes to the serial port.
Option Explicit On

Imports System.IO.Ports

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds EEString as a hex dump of Echo, which holds two hex characters per byte, so byte
    ''' address N starts at character N*2+1. Each of the 32 passes takes eight 8-character groups
    ''' (64 characters, or 32 bytes), so the dump covers 1024 bytes.
    ''' </summary>
    Private Sub DumpEE()

        address = 0
        EEString = ""

        For q = 1 To 32

            ' address only ever takes multiples of 32, so every pass starts a new line with a
            ' carriage return and the address in four hex digits.
            If (address Mod 16 = 0) Then
                EEString = EEString & vbCr & formattedHexInt(address, 4) & Space(2)
            Else
                EEString = EEString & Space(1)
            End If

            ' For address 32 the groups start at characters 65, 73 and so on up to 121, which
            ' together cover bytes 32 through 63.
            EEString = EEString & Mid(Echo, address * 2 + 1, 8) & Space(1) & Mid(Echo, address * 2 + 9, 8) & Space(1) & Mid(Echo, address * 2 + 17, 8) & Space(1) & Mid(Echo, address * 2 + 25, 8) & Space(1) & Mid(Echo, address * 2 + 33, 8) & Space(1) & Mid(Echo, address * 2 + 41, 8) & Space(1) & Mid(Echo, address * 2 + 49, 8) & Space(1) & Mid(Echo, address * 2 + 57, 8)
            address = address + 32
        Next

    End Sub

    ''' <summary>
    ''' Sends every typed character to the serial port as soon as it is pressed, including the
    ''' carriage return.
    ''' </summary>
    Private Sub rtbTerminal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTerminal.KeyPress

        SerialPort1.Write(e.KeyChar)

        ' A return has already gone out on the port, so the event's character is replaced with
        ' Chr(0) before the box handles the key.
        If e.KeyChar = Chr(13) Then
            e.KeyChar = Chr(0)
        End If

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Always returns True. The order matters because Load_Debug and Load_Alignment_Data read
    ''' shared fields such as FreqCh, EEModelNum and currAlignmentData, and these must hold the
    ''' radio's values by the time the loaders run.
    ''' </summary>
    Function LoadMainFormData() As Boolean

        LoadMainFormData = True
        lblSN.Text = "SN: " & RadioData.ReadOnlys.SERIALN
        lblSN2.Text = RadioData.ReadOnlys.SERIALN

        Load_Frequency_Data()

        LoadSettings()
        LoadModemOpt()

        If UsageEn = True Then
            Load_RadioUsage_Data()
        End If

        Load_Alignment_Data()


        If debugEn = True Then
            Load_Debug()

        End If
    End Function

    ''' <summary>
    ''' Shows each model code byte as a radio button choice. Every "other" label is hidden first,
    ''' and a group's label and hex box are only shown or enabled when its byte matches none of the
    ''' known letters.
    ''' </summary>
    Private Sub Load_Debug()

        lbl_SubBand.Visible = False
        lbl_Bandwidth.Visible = False
        lbl_Regulator.Visible = False
        lbl_Connector.Visible = False
        lbl_Power.Visible = False
        lbl_ClipFilt.Visible = False

        rtbSerNumb.Text = RadioData.ReadOnlys.SERIALN
        rtbSerNumb.SelectionAlignment = HorizontalAlignment.Center

        ' Only the two band buttons of the model's own band family can be chosen.
        If (VHFmodel) Then
            rbVHF1.Enabled = True
            rbVHF2.Enabled = True
            rbUHF3.Enabled = False
            rbUHF4.Enabled = False
        Else
            rbVHF1.Enabled = False
            rbVHF2.Enabled = False
            rbUHF3.Enabled = True
            rbUHF4.Enabled = True
        End If

        ' This Select has no Case Else, so a first byte outside "1" to "4" leaves every band
        ' button as it was.
        Select Case (EEModelNum(0))

            Case Asc("1")
                rbVHF1.Checked = True

            Case Asc("2")
                rbVHF2.Checked = True

            Case Asc("3")
                rbUHF3.Checked = True

            Case Asc("4")
                rbUHF4.Checked = True


        End Select

        rtbSubBand.Enabled = False

        ' Example: a byte of Asc("X") checks rbSBOther, shows "X" in lbl_SubBand and enables
        ' rtbSubBand. That box always gets the byte's formattedHex text at width 2, whether or not
        ' the byte is known.
        Select Case (EEModelNum(1))
            Case Asc("0")
                rbSB_0.Checked = True

            Case Asc("G")
                rbSB_G.Checked = True

            Case Asc("A")
                rbSB_A.Checked = True

            Case Asc("B")
                rbSB_B.Checked = True

            Case Asc("M")
                rbSB_M.Checked = True

            Case Else
                rbSBOther.Checked = True
                rtbSubBand.Enabled = True
                lbl_SubBand.Visible = True
                lbl_SubBand.Text = Chr(EEModelNum(1))

        End Select

        rtbSubBand.Text = formattedHex(EEModelNum(1), 2)
        rtbSubBand.SelectionAlignment = HorizontalAlignment.Center

        rtbBandwidth.Enabled = False

        Select Case (EEModelNum(3))
            Case Asc("S")
                rbBW_S.Checked = True

            Case Asc("N")
                rbBW_N.Checked = True

            Case Asc("W")
                rbBW_W.Checked = True

            Case Else
                rbBW_Other.Checked = True
                rtbBandwidth.Enabled = True
                lbl_Bandwidth.Visible = True
                lbl_Bandwidth.Text = Chr(EEModelNum(3))

        End Select

        rtbBandwidth.Text = formattedHex(EEModelNum(3), 2)
        rtbBandwidth.SelectionAlignment = HorizontalAlignment.Center


        rtbConnector.Enabled = False

        Select Case (EEModelNum(2))
            Case Asc("B")
                rbCon_B.Checked = True

            Case Asc("M")
                rbCon_M.Checked = True

            Case Asc("S")
                rbCon_S.Checked = True

            Case Else
                rbCon_Other.Checked = True
                rtbConnector.Enabled = True
                lbl_Connector.Visible = True
                lbl_Connector.Text = Chr(EEModelNum(2))

        End Select

        rtbConnector.Text = formattedHex(EEModelNum(2), 2)
        rtbConnector.SelectionAlignment = HorizontalAlignment.Center


        rtbPower.Enabled = False

        Select Case (EEModelNum(4))
            Case Asc("3")
                rbPwr_3.Checked = True

            Case Asc("6")
                rbPwr_6.Checked = True

            Case Asc("9")
                rbPwr_9.Checked = True

            Case Else
                rbPwr_Other.Checked = True
                rtbPower.Enabled = True
                lbl_Power.Visible = True
                lbl_Power.Text = Chr(EEModelNum(4))

        End Select

        rtbPower.Text = formattedHex(EEModelNum(4), 2)
        rtbPower.SelectionAlignment = HorizontalAlignment.Center


        rtbRegulator.Enabled = False

        Select Case (EEModelNum(5))
            Case Asc("D")
                rbReg_D.Checked = True

            Case Asc("I")
                rbReg_I.Checked = True

            Case Asc("L")
                rbReg_L.Checked = True

            Case Asc("H")
                rbReg_H.Checked = True

            Case Else
                rbReg_Other.Checked = True
                rtbRegulator.Enabled = True
                lbl_Regulator.Visible = True
                lbl_Regulator.Text = Chr(EEModelNum(5))

        End Select

        rtbRegulator.Text = formattedHex(EEModelNum(5), 2)
        rtbRegulator.SelectionAlignment = HorizontalAlignment.Center

        rtbClipFilt.Enabled = False
        ' The bandwidth group reads the first channel's ChanBandWidth entry rather than a model
        ' byte, but follows the same pattern as the groups above.
        Select Case (currAlignmentData.ChanBandWidth(0, 0))
            Case Asc("S")
                rbClipFilt_S.Checked = True

            Case Asc("N")
                rbClipFilt_N.Checked = True

            Case Asc("W")
                rbClipFilt_W.Checked = True

            Case Asc("B")
                rbClipFilt_B.Checked = True

            Case Else
                rbClipFilt_Other.Checked = True
                rtbClipFilt.Enabled = True
                lbl_ClipFilt.Visible = True
                lbl_ClipFilt.Text = Chr(currAlignmentData.ChanBandWidth(0, 0))

        End Select

        rtbClipFilt.Text = formattedHex(currAlignmentData.ChanBandWidth(0, 0), 2)
        rtbClipFilt.SelectionAlignment = HorizontalAlignment.Center

        ' Limits
        txtFREQLOWLIM.Text = RadioData.ReadOnlys.FREQLOWLIM
        txtFREQHILIM.Text = RadioData.ReadOnlys.FREQHILIM

        txtAFreqLow.Text = CStr(AFreqLow)
        txtAFreqHigh.Text = CStr(AFreqHigh)

    End Sub

    ''' <summary>
    ''' The usage counters are shown only when fwrev is above 1.01. Otherwise each label gets
    ''' placeholder text.
    ''' </summary>
    Public Sub Load_RadioUsage_Data()

        If (fwrev > 1.01) Then

            lblRadioOnTime.Text = RadioOnTime
            lblTotal_TX_Time.Text = Total_TX_Time
            lblNumofPTTs.Text = NumofPTTs
            lblMaxTemp.Text = MaxTemp + " °C"   'Deg C
            lblMinTemp.Text = MinTemp + " °C"   'Deg C
            lblTimeOver75.Text = TimeOver75
            lblTimeOverFBTemp.Text = TimeOverFBTemp
            lblTOT_Act.Text = TOT_Act
            lblRXSynthOOL.Text = RXSynthOOL
            lblTXSynthOOL.Text = TXSynthOOL

        Else

            lblRadioOnTime.Text = "Not Implemented"
            lblTotal_TX_Time.Text = "Not Implemented"
            lblNumofPTTs.Text = "Not Implemented"
            lblMaxTemp.Text = "Not Implemented"
            lblMinTemp.Text = "Not Implemented"
            lblTimeOver75.Text = "Not Implemented"
            lblTimeOverFBTemp.Text = "Not Implemented"
            lblTOT_Act.Text = "Not Implemented"
            lblRXSynthOOL.Text = "Not Implemented"
            lblTXSynthOOL.Text = "Not Implemented"


        End If

    End Sub

    ''' <summary>
    ''' With On Error Resume Next, any statement that throws is skipped, such as a scroll bar Value
    ''' outside its Minimum and Maximum. That control keeps its old value and the rest of the load
    ''' goes on.
    ''' </summary>
    Public Sub Load_Alignment_Data()

        On Error Resume Next

        Dim gain As Byte
        gain = currAlignmentData.AuxInGNArray(0, 0)
        hsTXGN.Value = gain

        ' Format with "###" gives an empty string for zero, so zero is written as "0" explicitly.
        If gain <> 0 Then
            rtbTXGN.Text = Format(gain, "###")
        Else
            rtbTXGN.Text = ("0")
        End If
        lblTXGN2.Text = rtbTXGN.Text
        rtbTXGN.SelectionAlignment = HorizontalAlignment.Center

        gain = currAlignmentData.AuxOutGNArray(0, 0)
        hsRXGN.Value = gain

        If gain <> 0 Then
            rtbRXGN.Text = Format(gain, "###")
        Else
            rtbRXGN.Text = ("0")
        End If
        lblRXGN2.Text = rtbRXGN.Text
        rtbRXGN.SelectionAlignment = HorizontalAlignment.Center


        Dim tempval As Integer
        Dim j As Single

        ' The two bytes are joined high byte first. Subtracting 65536 makes the result negative,
        ' and the text shows tenths: bytes FF 9C give 65436, then -100, then "-10.0".
        j = CSng(currAlignmentData.CarDetOnSet(0, 0) * 256 + currAlignmentData.CarDetOnSet(0, 1))

        j = (65536 - j) * -1
        hsHiSq.Value = CInt(j)

        lblHiSq2.Text = Format(j / 10, "###.0")
        rtbHiSq.Text = lblHiSq2.Text
        rtbHiSq.SelectionAlignment = HorizontalAlignment.Center

        j = CSng(currAlignmentData.CarDetOffSet(0, 0) * 256 + currAlignmentData.CarDetOffSet(0, 1))

        j = (65536 - j) * -1
        hsLoSqSet.Value = CInt(j)
        lblLoSqSet2.Text = Format(j / 10, "###.0")
        rtbLoSqSet.Text = lblLoSqSet2.Text
        rtbLoSqSet.SelectionAlignment = HorizontalAlignment.Center

        ' When the high byte has bit 7 set, the pair is read as a 16-bit two's complement number.
        ' Bytes FF F6 give 65526; Not and &HFFFF gives 9, plus 1 gives 10, and the sign makes -10.
        ' When bit 7 is clear, only the low byte is used.
        If ((currAlignmentData.TX_FR_REF(0, 0) And &H80) <> 0) Then
            tempval = currAlignmentData.TX_FR_REF(0, 0) * 256 + currAlignmentData.TX_FR_REF(0, 1)

            j = (((Not tempval) And &HFFFF) + 1) * -1
        Else
            j = currAlignmentData.TX_FR_REF(0, 1)
        End If

        hsTXFreq.Value = CInt(j)
        lblTXFreq2.Text = CStr(j)
        rtbTXFreq.Text = CStr(j)
        rtbTXFreq.SelectionAlignment = HorizontalAlignment.Center


        If ((currAlignmentData.RX_FR_REF(0, 0) And &H80) <> 0) Then
            tempval = currAlignmentData.RX_FR_REF(0, 0) * 256 + currAlignmentData.RX_FR_REF(0, 1)

            j = (((Not tempval) And &HFFFF) + 1) * -1
        Else
            j = currAlignmentData.RX_FR_REF(0, 1)
        End If

        hsRXFreq.Value = CInt(j)
        lblRXFreq2.Text = CStr(j)
        rtbRXFreq.Text = CStr(j)
        rtbRXFreq.SelectionAlignment = HorizontalAlignment.Center

        ' LoadDevTable fills the per-channel deviation boxes before the shared low and high
        ' deviation values are loaded.
        LoadDevTable()

        Dim temp As String
        temp = CStr(currAlignmentData.ADEVL)
        ' The value is turned into a string, then back into an integer with Val for the scroll
        ' bar, while the text box keeps the string.
        hsADEVL.Value = CInt(Val(temp))
        rtbADEVL.Text = temp
        rtbADEVL.SelectionAlignment = HorizontalAlignment.Center

        temp = CStr(currAlignmentData.ADEVH)
        hsADEVH.Value = CInt(Val(temp))
        rtbADEVH.Text = temp
        rtbADEVH.SelectionAlignment = HorizontalAlignment.Center


        LoadBalTable()

        hsABALL.Value = currAlignmentData.ABALL
        rtbABALL.Text = CStr(currAlignmentData.ABALL)
        rtbABALL.SelectionAlignment = HorizontalAlignment.Center

        hsABALH.Value = currAlignmentData.ABALH
        rtbABALH.Text = CStr(currAlignmentData.ABALH)
        rtbABALH.SelectionAlignment = HorizontalAlignment.Center

        ' SetPowerLimits must run before the power scroll bars get their values. A value outside
        ' the old range would throw, and On Error Resume Next would silently skip it.
        SetPowerLimits()


        LoadLowPowerTable()
        ' The two COMNLOPWR bytes are joined as four hex digits and converted by hex2num. The
        ' scroll bar takes the raw count, and the text box shows it divided by 100, so a count of
        ' 1500 shows as 15.
        temp = CStr(hex2num(formattedHex(CByte(currAlignmentData.COMNLOPWR(0)), 2) & formattedHex(CByte(currAlignmentData.COMNLOPWR(1)), 2)))
        hsCOMNLOPWR.Value = CInt(Val(temp))
        rtbCOMNLOPWR.Text = CStr(CDbl(temp) / 100)
        rtbCOMNLOPWR.SelectionAlignment = HorizontalAlignment.Center


        LoadHiPowerTable()
        temp = CStr(hex2num(formattedHex(CByte(currAlignmentData.COMNHIPWR(0)), 2) & formattedHex(CByte(currAlignmentData.COMNHIPWR(1)), 2)))
        hsCOMNHIPWR.Value = CInt(Val(temp))
        rtbCOMNHIPWR.Text = CStr(CDbl(temp) / 100)
        rtbCOMNHIPWR.SelectionAlignment = HorizontalAlignment.Center

        UpdateRNET()

        temp = CStr(currAlignmentData.Data_RX_Gain)
        hsData_RX_Gain.Value = CInt(Val(temp))
        rtbData_RX_Gain.Text = temp
        lblData_RX_Gain2.Text = rtbData_RX_Gain.Text
        rtbData_RX_Gain.SelectionAlignment = HorizontalAlignment.Center

        temp = CStr(currAlignmentData.Data_RX_Offset)
        hsData_RX_Offset.Value = CInt(Val(temp))
        rtbData_RX_Offset.Text = temp
        lblData_RX_Offset2.Text = rtbData_RX_Offset.Text
        rtbData_RX_Offset.SelectionAlignment = HorizontalAlignment.Center

        ' These are reset here because Load_PwrTbl only updates them for non-zero table entries.
        ' LastFreq -1 is a table with no frequencies, whose add entry is item 0.
        LastFreq = -1
        LastPower = 0
        hsPwrTblPot.Enabled = False

        ' Load_PwrTbl rebuilds the power table lists and grid from PwrTblFreq, PwrTblPwrLvl and
        ' PwrTblPot.
        tcAlignIndex = 0
        Load_PwrTbl()

        ' current squelch settings
        j = (65536 - CD_CAL_LOW) * -1 / 10
        rtbCD_CAL_LOW.Text = Format(j, "###.0")
        rtbCD_CAL_LOW.SelectionAlignment = HorizontalAlignment.Center

        j = (65536 - CD_CAL_HI) * -1 / 10
        rtbCD_CAL_HI.Text = Format(j, "###.0")
        rtbCD_CAL_HI.SelectionAlignment = HorizontalAlignment.Center

        ' load tool tips
        Load_Tool_Tips()

    End Sub

    ''' <summary>
    ''' Switches the channel and common power boxes between two ranges according to HighPower,
    ''' setting each box's Tag and the range of both common power scroll bars together. The scroll
    ''' bars count hundredths: 500 to 3049 matches 5.00 to 30.49 in the boxes, and 0 to 1549 matches
    ''' 0 to 15.49.
    ''' </summary>
    Public Sub SetPowerLimits()

        If HighPower = True Then
            rtbPWRLCh1.Tag = "D|5|30|"
            rtbPWRLCh2.Tag = "D|5|30|"
            rtbCOMNLOPWR.Tag = "D|5|30|"
            hsCOMNLOPWR.Minimum = 500
            hsCOMNLOPWR.Maximum = 3049

            rtbPWRHCh1.Tag = "D|5|30|"
            rtbPWRHCh2.Tag = "D|5|30|"
            rtbCOMNHIPWR.Tag = "D|5|30|"
            hsCOMNHIPWR.Minimum = 500
            hsCOMNHIPWR.Maximum = 3049
        Else

            rtbPWRLCh1.Tag = "D|0|15|"
            rtbPWRLCh2.Tag = "D|0|15|"
            rtbCOMNLOPWR.Tag = "D|0|15|"
            hsCOMNLOPWR.Minimum = 0
            hsCOMNLOPWR.Maximum = 1549

            rtbPWRHCh1.Tag = "D|0|15|"
            rtbPWRHCh2.Tag = "D|0|15|"
            rtbCOMNHIPWR.Tag = "D|0|15|"
            hsCOMNHIPWR.Minimum = 0
            hsCOMNHIPWR.Maximum = 1549

        End If

    End Sub

    ''' <summary>
    ''' Fills the frequency and power level combo boxes, each ending with an add entry, then selects
    ''' that add entry. LastFreq and LastPower end as the index of the last non-zero entry read.
    ''' </summary>
    Private Sub Load_PwrTbl()

        Dim i As Integer

        cmbPwrTblFreq.Items.Clear()
        cmbPwrTblPwrLvl.Items.Clear()

        ' Frequencies end at the first zero entry. Example: {150, 160, 0, ...} leaves LastFreq at
        ' 1 and three items, with the add entry at index 2.
        For i = 0 To 4
            If PwrTblFreq(i) = 0 Then
                Exit For
            End If

            LastFreq = CShort(i)
            cmbPwrTblFreq.Items.Add(PwrTblFreq(i))
        Next

        cmbPwrTblFreq.Items.Add("Not Selected or Add")

        ' Power level 0 is always listed, even when it is zero. Levels 1 to 12 stop at the first
        ' zero.
        cmbPwrTblPwrLvl.Items.Add(PwrTblPwrLvl(0) / 100)
        For i = 1 To 12
            If PwrTblPwrLvl(i) = 0 Then
                Exit For
            End If
            LastPower = CShort(i)
            cmbPwrTblPwrLvl.Items.Add(PwrTblPwrLvl(i) / 100)
        Next

        cmbPwrTblPwrLvl.Items.Add("Not Selected or Add")


        ' The grid is rebuilt before the selections are set, so the row deselect loop below runs
        ' on the fresh rows.
        Load_dgvPwrPot()

        ' LastFreq + 1 is always the index of the add entry. With no frequencies, LastFreq is -1
        ' and index 0 is selected.
        cmbPwrTblFreq.SelectedIndex = LastFreq + 1
        PwrTblFreqIndex = CShort(LastFreq + 1)

        cmbPwrTblPwrLvl.SelectedIndex = LastPower + 1
        PwrTblPwrLvlIndex = CShort(LastPower + 1)

        ' Selecting in the combo boxes can leave a grid row selected, so rows 0 to LastFreq are
        ' cleared. With LastFreq at -1 this loop does nothing.
        For i = 0 To LastFreq
            dgvPwrPot.Rows(i).Selected = False
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds dgvPwrPot as 5 frequency rows by 13 power level columns from PwrTblPot. A zero cell
    ''' shows "0" inside the block of defined rows and columns, and shows blank outside it.
    ''' </summary>
    Private Sub Load_dgvPwrPot()

        Dim R As Integer
        Dim C As Integer

        Dim ClearColumn As Integer
        Dim ClearRow As Integer

        ' The grid is set to zero rows and columns first, so no old cells or column names carry
        ' over when it is rebuilt.
        dgvPwrPot.RowCount = 0
        dgvPwrPot.ColumnCount = 0

        dgvPwrPot.RowCount = 5
        dgvPwrPot.ColumnCount = 13

        ClearColumn = 0
        ClearRow = 0

        dgvPwrPot.Focus()

        R = 0

        Dim Row As DataGridViewRow
        ' Rows with a non-zero frequency get it as their header. ClearRow keeps the index of the
        ' first zero frequency, and stays 0 until one is found.
        For Each Row In dgvPwrPot.Rows

            If Row.IsNewRow Then
                Continue For
            End If

            If PwrTblFreq(R) <> 0 Then
                Row.HeaderCell.Value = PwrTblFreq(R)
            Else
                If ClearRow = 0 Then
                    ClearRow = R
                End If
            End If

            R += 1

        Next


        With dgvPwrPot

            ' Columns are named by their power level in units of 1/100. Column 0 is always named,
            ' and ClearColumn keeps the first later column whose level is zero.
            For q = 0 To 12

                dgvPwrPot.Columns(q).SortMode = DataGridViewColumnSortMode.NotSortable
                If PwrTblPwrLvl(q) / 100 = 0 And q <> 0 Then
                    .Columns(q).Name = ""
                    If ClearColumn = 0 Then
                        ClearColumn = q
                    End If
                Else
                    .Columns(q).Name = CStr(PwrTblPwrLvl(q) / 100)

                End If
            Next
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False

        End With

        With dgvPwrPot.Rows

            ' Example: with ClearRow 2 and ClearColumn 4, a zero pot value at row 1, column 2
            ' shows "0", while a zero at row 3, column 2 shows blank.
            For R = 0 To 4
                For C = 0 To 12
                    If PwrTblPot(R, C) = 0 Then
                        If C < ClearColumn And R < ClearRow Then
                            .Item(R).Cells(C).Value = "0"
                        Else
                            .Item(R).Cells(C).Value = ""
                        End If

                    Else
                        .Item(R).Cells(C).Value = PwrTblPot(R, C)

                    End If
                Next
            Next


        End With

    End Sub

    ''' <summary>
    ''' Shows each channel's modulation balance value only when that channel's FreqCh entry is
    ''' non-zero. Otherwise the box shows 0 and is disabled so it cannot be edited.
    ''' </summary>
    Sub LoadBalTable()

        If (FreqCh(0, 0) <> 0) Then
            lblMODBALCh1.Text = CStr(currAlignmentData.MODBAL(0, 1))
            rtbMODBALCh1.Text = CStr(currAlignmentData.MODBAL(0, 1))
            rtbMODBALCh1.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh1.Enabled = True
        Else
            lblMODBALCh1.Text = CStr(0)
            rtbMODBALCh1.Text = CStr(0)
            rtbMODBALCh1.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh1.Enabled = False

        End If


        If (FreqCh(1, 0) <> 0) Then
            lblMODBALCh2.Text = CStr(currAlignmentData.MODBAL(1, 1))
            rtbMODBALCh2.Text = CStr(currAlignmentData.MODBAL(1, 1))
            rtbMODBALCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh2.Enabled = True
        Else
            lblMODBALCh2.Text = CStr(0)
            rtbMODBALCh2.Text = CStr(0)
            rtbMODBALCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh2.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Follows the same per-channel rule as LoadBalTable, reading DEVIATION(ch, 1) for each channel
    ''' whose FreqCh entry is non-zero, and showing 0 in a disabled box otherwise.
    ''' </summary>
    Public Sub LoadDevTable()

        Dim devVal As Integer

        ' Load Deviation Values
        If (FreqCh(0, 0) <> 0) Then
            devVal = currAlignmentData.DEVIATION(0, 1)
            lblDevCh1.Text = CStr(devVal)
            rtbDevCh1.Text = CStr(devVal)
            rtbDevCh1.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh1.Enabled = True
        Else
            lblDevCh1.Text = CStr(0)
            rtbDevCh1.Text = CStr(0)
            rtbDevCh1.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh1.Enabled = False
        End If

        If (FreqCh(1, 0) <> 0) Then
            devVal = currAlignmentData.DEVIATION(1, 1)
            lblDevCh2.Text = CStr(devVal)
            rtbDevCh2.Text = CStr(devVal)
            rtbDevCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh2.Enabled = True
        Else
            lblDevCh2.Text = CStr(0)
            rtbDevCh2.Text = CStr(0)
            rtbDevCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbDevCh2.Enabled = False
        End If

    End Sub

End Class
