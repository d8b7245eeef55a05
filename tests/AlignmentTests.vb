Imports System.Reflection
Imports Xunit
Imports DTXM2_PCPS

''' <summary>
''' Drives the Alignment tab of frmMain as a user would, inside TestUi.Run, and checks what reaches
''' the radio after Update Radio (cmdCommitROM) through TestUi.RadioImage. Align opens a page, and
''' Press, Scroll and Table enter values. Dialogs are answered by handlers queued with
''' TestUi.OnDialog, which must be queued before the action that shows the dialog. Tests that change
''' the image put the old values back and commit again, so later tests start from the same image.
''' </summary>
Public Class AlignmentTests
	''' <summary>
	''' Shared, because xUnit makes a new instance for each test and the tab's warning appears only
	''' once, so the title caught by the first test to open the tab must still be here for the
	''' others.
	''' </summary>
	Shared Warning As String

	<Fact>
	Sub ChannelSelectorTunesChannelAndBandEdge()
		TestUi.Run(Sub()
					   Dim f = Align(0)
					   Assert.Equal("Warning!", Warning)
					   f.cmbSelectChan.SelectedIndex = 0
					   Assert.Equal(0, Globals.LastChannel)
					   Assert.Equal(2, Globals.TempRamChan)
					   ' Entry 3 is the band-edge entry, which may ask the custom-alignment
					   ' question, so its answer is queued first; there the band-edge group is
					   ' enabled and the per-channel deviation and balance table is not.
					   KeepCustom()
					   f.cmbSelectChan.SelectedIndex = 3
					   Assert.True(f.gbAALBE.Enabled)
					   Assert.False(f.tlpDevBal.Enabled)
					   f.cmbSelectChan.SelectedIndex = 2
					   Assert.Equal(0, Globals.TempRamChan)
					   Assert.True(f.tlpDevBal.Enabled)
				   End Sub)
	End Sub

	<Fact>
	Sub TxRxAndMonitorToggle()
		TestUi.Run(Sub()
					   Dim f = Align(0)
					   f.cmdTX_RX.PerformClick()
					   Assert.Equal("Transmitting", f.cmdTX_RX.Text)
					   ' The radio reports transmitting as 8 in character 2 of its *96 status, so
					   ' S8 shows the click keyed it.
					   Comm.SendChar("*96" & vbCr, 300)
					   Assert.StartsWith("S8", Globals.Echo)
					   f.cmdTX_RX.PerformClick()
					   Assert.Equal("Receiving", f.cmdTX_RX.Text)
					   f.cmdMonitor.PerformClick()
					   Assert.Equal("Open Squelch", f.cmdMonitor.Text)
					   f.cmdMonitor.PerformClick()
					   Assert.Equal("Monitor", f.cmdMonitor.Text)
				   End Sub)
	End Sub

	<Fact>
	Sub DeviationAndBalanceReachTheRadio()
		TestUi.Run(Sub()
					   Dim f = Align(0)
					   Dim adevh = f.rtbADEVH.Text, abal = f.hsABALL.Value, dev = f.rtbDevCh1.Text
					   Press(f.rtbADEVH, CStr(CInt(adevh) + 2))
					   Scroll(f.hsABALL, abal + 3)
					   Press(f.rtbDevCh1, CStr(CInt(dev) + 1))
					   KeepCustom()
					   f.cmbSelectChan.SelectedIndex = 3
					   Assert.Equal(CStr(CInt(dev) + 1), f.rtbDevCh1.Text)
					   f.cmdCommitROM.PerformClick()
					   Dim m = TestUi.RadioImage()
					   ' The band-edge words sit high byte first at 54 (balance low) and 64
					   ' (deviation high); channel 1's deviation is byte 191, offset 55 of the
					   ' channel block at 136.
					   Assert.Equal(CInt(adevh) + 2, m(64) * 256 + m(65))
					   Assert.Equal(abal + 3, m(54) * 256 + m(55))
					   Assert.Equal(CInt(dev) + 1, CInt(m(191)))
					   Press(f.rtbADEVH, adevh)
					   Scroll(f.hsABALL, abal)
					   Press(f.rtbDevCh1, dev)
					   f.cmdCommitROM.PerformClick()
				   End Sub)
	End Sub

	<Fact>
	Sub RefusedValueKeepsTheOldOne()
		TestUi.Run(Sub()
					   Dim f = Align(0)
					   KeepCustom()
					   f.cmbSelectChan.SelectedIndex = 3
					   Dim abal = f.rtbABALL.Text, accepted = CStr(CInt(abal) - 10)
					   Press(f.rtbABALL, accepted)
					   ' 256 is refused, so the field keeps the value accepted just before it, not
					   ' the read one.
					   Press(f.rtbABALL, "256")
					   Assert.Equal(accepted, f.rtbABALL.Text)
					   f.cmdCommitROM.PerformClick()
					   ' ABALL is a word at 54, high byte first; only its low byte at 55 is
					   ' compared, which holds the whole value while it is below 256.
					   Assert.Equal(CInt(accepted), CInt(TestUi.RadioImage()(55)))
					   Press(f.rtbABALL, abal)
					   f.cmdCommitROM.PerformClick()
				   End Sub)
	End Sub

	<Fact>
	Sub ChannelPowerSavesAsEntered()
		TestUi.Run(Sub()
					   Dim f = TestUi.ReadRadio()
					   Dim lo = f.rtbPWRLCh1.Text, hi = f.rtbPWRHCh1.Text
					   ' Channel 1 power is typed in watts and stored as hundredths in words at
					   ' 202 (low) and 204 (high), offsets 66 and 68 of the block at 136: 1.5 W
					   ' becomes 150 and 5.5 W becomes 550.
					   Press(f.rtbPWRLCh1, "1.5")
					   Press(f.rtbPWRHCh1, "5.5")
					   f.cmdCommitROM.PerformClick()
					   Dim m = TestUi.RadioImage()
					   Assert.Equal(150, m(202) * 256 + m(203))
					   Assert.Equal(550, m(204) * 256 + m(205))
					   ' Save EE to File writes what RadioDataToOutbuf builds from the screen data.
					   Comm.RadioDataToOutbuf(RadioData, Globals.RadioType, Globals.ModelName, Globals.fwrev, Globals.MemMapId)
					   Assert.Equal(m.Skip(202).Take(4), Globals.outBuf.Skip(202).Take(4))
					   Press(f.rtbPWRLCh1, lo)
					   Press(f.rtbPWRHCh1, hi)
					   f.cmdCommitROM.PerformClick()
				   End Sub)
	End Sub

	<Fact>
	Sub FrequencyTrimsSaveAsEntered()
		TestUi.Run(Sub()
					   Dim f = Align(0)
					   Dim rx = f.rtbRXFreq.Text, tx = f.rtbTXFreq.Text
					   ' The trims are signed words, TX at 184 and RX at 186: 9 is 00 09 and -7 is
					   ' its two's complement FF F9 (65529).
					   Press(f.rtbRXFreq, "-7")
					   Press(f.rtbTXFreq, "9")
					   f.cmdCommitROM.PerformClick()
					   Dim m = TestUi.RadioImage()
					   Assert.Equal(New Byte() {0, 9, &HFF, &HF9}, m.Skip(184).Take(4))
					   Comm.RadioDataToOutbuf(RadioData, Globals.RadioType, Globals.ModelName, Globals.fwrev, Globals.MemMapId)
					   Assert.Equal(m.Skip(184).Take(4), Globals.outBuf.Skip(184).Take(4))
					   Press(f.rtbRXFreq, rx)
					   Press(f.rtbTXFreq, tx)
					   f.cmdCommitROM.PerformClick()
				   End Sub)
	End Sub

	<Fact>
	Sub PowerTablePotTunesAndCommits()
		TestUi.Run(Sub()
					   Dim f = Align(1)
					   ' Frequency 0, level 1 addresses pot byte 564 + 0 × 13 + 1 = 565, as *68
					   ' lays out the table.
					   f.cmbPwrTblFreq.SelectedIndex = 0
					   f.cmbPwrTblPwrLvl.SelectedIndex = 1
					   Dim pot = Globals.PwrTblPot(0, 1)
					   f.cmdTX_RX.PerformClick()
					   Assert.Equal("Transmitting", f.cmdTX_RX.Text)
					   Scroll(f.hsPwrTblPot, pot + 4)
					   Assert.Equal(CStr(pot + 4), f.dgvPwrPot.Rows(0).Cells(1).Value.ToString())
					   f.cmdCommitROM.PerformClick()
					   Assert.Equal("Receiving", f.cmdTX_RX.Text)
					   Assert.Equal(pot + 4, CInt(TestUi.RadioImage()(565)))
					   Assert.Equal(CStr(pot + 4), f.dgvPwrPot.Rows(0).Cells(1).Value.ToString())
					   Globals.PwrTblPot(0, 1) = pot
					   f.cmdCommitROM.PerformClick()
					   ' Back to the first page for the tests that follow.
					   f.tcAlign.SelectedIndex = 0
				   End Sub)
	End Sub

	<Fact>
	Sub PowerTableAddsAndRemovesLevelsAndFrequencies()
		TestUi.Run(Sub()
					   Dim f = Align(1)
					   ' Bytes 538 to 651 hold the power table: 13 two-byte level words from 538
					   ' up to 564, then the pots from 564.
					   Dim was = TestUi.RadioImage().Skip(538).Take(114).ToArray()
					   ' A level below every other one goes first.
					   Table(f.cmbPwrTblPwrLvl, "0.5")
					   Assert.Equal({"0.5", "1", "2"}, f.cmbPwrTblPwrLvl.Items.Cast(Of Object).Take(3).Select(Function(i) i.ToString()))
					   Table(f.cmbPwrTblFreq, "475000000")
					   Table(f.cmbPwrTblFreq, "480000000")
					   Assert.Equal(6, f.cmbPwrTblFreq.Items.Count)
					   ' Removing a level moves the pots of all five frequencies along with it.
					   f.cmbPwrTblPwrLvl.SelectedIndex = 0
					   Table(f.cmbPwrTblPwrLvl, "0")
					   Dim m = TestUi.RadioImage()
					   ' Each frequency owns 13 pot bytes at 564 + 13 × its index, one per level;
					   ' rows 2 and 4 are compared once the level is gone.
					   Assert.Equal(m.Skip(564 + 2 * 13).Take(13), m.Skip(564 + 4 * 13).Take(13))
					   f.cmbPwrTblFreq.SelectedIndex = 4
					   ' Index 4 goes before index 3 so that 3 still names the other added
					   ' frequency; afterwards the table must match the one read at the start.
					   Table(f.cmbPwrTblFreq, "0")
					   f.cmbPwrTblFreq.SelectedIndex = 3
					   Table(f.cmbPwrTblFreq, "0")
					   Assert.Equal(was, TestUi.RadioImage().Skip(538).Take(114))
					   ' A table with no frequencies reads with only the add entry listed, both lists on it.
					   Comm.SendCmd("*53" & "0278" & New String("0"c, 40) & vbCr)
					   f.cmdReadRadio.PerformClick()
					   Assert.Equal({1, 0, 6}, {f.cmbPwrTblFreq.Items.Count, f.cmbPwrTblFreq.SelectedIndex, f.cmbPwrTblPwrLvl.SelectedIndex})
					   Table(f.cmbPwrTblFreq, "450000000")
					   Assert.Equal(2, f.cmbPwrTblFreq.Items.Count)
					   ' The saved table goes back from &H21A (538), and *04 has the radio commit
					   ' its image, so the read lists four items again.
					   Comm.SendCmd("*53" & "021A" & String.Concat(was.Select(Function(b) b.ToString("X2"))) & vbCr)
					   Comm.SendCmd("*04" & vbCr)
					   f.cmdReadRadio.PerformClick()
					   Assert.Equal(4, f.cmbPwrTblFreq.Items.Count)
					   f.tcAlign.SelectedIndex = 0
				   End Sub)
	End Sub

	<Fact>
	Sub CarrierDetectCalibrationReachesTheRadio()
		TestUi.Run(Sub()
					   Dim f = Align(2)
					   Assert.Contains("461.025", f.rtbRX_AlignFreq.Text)
					   Dim lo = f.rtbCD_CAL_LOW.Text, hi = f.rtbCD_CAL_HI.Text
					   ' Levels are typed in dBm and sent as tenths, which the radio stores
					   ' negated: -120.5 lands at 688 as -1205, read as the word 65536 - 1205 =
					   ' 64331, and -80 at 692 as 65536 - 800 = 64736.
					   Press(f.rtbCD_CAL_LOW, "-120.5")
					   Press(f.rtbCD_CAL_HI, "-80")
					   Assert.Equal("-80.0", f.rtbCD_CAL_HI.Text)
					   f.cmdCommitROM.PerformClick()
					   Dim m = TestUi.RadioImage()
					   Assert.Equal(65536 - 1205, m(688) * 256 + m(689))
					   Assert.Equal(65536 - 800, m(692) * 256 + m(693))
					   ' Save EE to File writes what RadioDataToOutbuf builds from the screen data.
					   Comm.RadioDataToOutbuf(RadioData, Globals.RadioType, Globals.ModelName, Globals.fwrev, Globals.MemMapId)
					   Assert.Equal({m(688), m(689), m(692), m(693)}, {outBuf(688), outBuf(689), outBuf(692), outBuf(693)})
					   Press(f.rtbCD_CAL_LOW, lo)
					   Press(f.rtbCD_CAL_HI, hi)
					   f.cmdCommitROM.PerformClick()
				   End Sub)
	End Sub

	<Fact>
	Sub TestPatternAsksBeforeUpdate()
		TestUi.Run(Sub()
					   Dim f = Align(0)
					   Dim asked As String = Nothing
					   ' Choosing the square-wave test pattern makes Update Radio ask a Modem
					   ' Protocol question, so its Yes is queued first.
					   f.rbSQUARE_GEN.PerformClick()
					   TestUi.OnDialog(Sub(d)
										   asked = d.Text
										   d.DialogResult = DialogResult.Yes
									   End Sub)
					   f.cmdCommitROM.PerformClick()
					   Assert.Equal("Modem Protocol", asked)
					   ' The protocol byte at &H2BC is 5 for the test pattern and 3 once Ralredor
					   ' protocol is chosen again.
					   Assert.Equal(5, TestUi.RadioImage()(&H2BC))
					   f.rbRalredorProt.PerformClick()
					   f.cmdCommitROM.PerformClick()
					   Assert.Equal(3, TestUi.RadioImage()(&H2BC))
				   End Sub)
	End Sub

	' Reads the radio and opens the Alignment tab and its page as a user does, accepting the
	' warning the tab shows the first time.
	Private Function Align(ByVal page As Integer) As frmMain
		Dim f = TestUi.ReadRadio()
		' The warning's answer is queued before the tab is selected, since selecting the tab shows
		' it.
		If f.alignwarn Then TestUi.OnDialog(Sub(d)
												Warning = d.Text
												d.DialogResult = DialogResult.OK
											End Sub)
		f.tcMain.SelectedTab = f.tpAlignment
		f.tcAlign.SelectedIndex = page
		Return f
	End Function

	' Answers the custom-alignment question of a band-edge entry, keeping every customized value.
	Private Sub KeepCustom()
		Dim a = currAlignmentData
		' With no customized value the question does not appear, and an answer queued anyway would
		' be taken by a later dialog.
		If (a.CustDEV(0) Or a.CustDEV(1) Or a.CustMODBAL(0) Or a.CustMODBAL(1)) = 0 Then Return
		TestUi.OnDialog(Sub(d)
							Dim c = CType(d, diaIsCustAutoAlign)
							For Each b In {c.cbDeviation1, c.cbDeviation2, c.cbModBal1, c.cbModBal2}
								b.Checked = b.Visible
							Next
							c.OK_Button.PerformClick()
						End Sub)
	End Sub


	' Types into a power table list and presses Enter, as a user adds an entry (or with 0 removes it).
	Private Sub Table(ByVal list As ComboBox, ByVal text As String)
		list.Text = text
		' OnKeyPress is protected, so it is called through reflection with Enter (character 13),
		' raising KeyPress as a typed key would.
		GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {New KeyPressEventArgs(ChrW(13))})
	End Sub

	' Moves a slider as a user drags it.
	Private Sub Scroll(ByVal bar As ScrollBar, ByVal value As Integer)
		' OnScroll raises Scroll with the old value as OldValue and the new one as the thumb
		' position; setting Value afterwards moves the bar, which raising the event does not do.
		GetType(ScrollBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {New ScrollEventArgs(ScrollEventType.ThumbPosition, bar.Value, value)})
		bar.Value = value
	End Sub
End Class
