Imports System.Reflection
Imports Xunit
Imports DTXM2_PCPS

''' <summary>
''' Exercises frmMain's settings tabs and file commands against the radio. Each test changes a value
''' as a user would, then reads it back from the radio or from its image through TestUi.RadioImage,
''' and then puts the old value back. Answer and Image support the file tests, which compare the
''' 6145-byte image as hex.
''' </summary>
Public Class SettingsTests
	<Fact>
	Sub FrequencyReachesTheRadioAndOutOfBandIsRefused()
		TestUi.Run(Sub()
					   Dim f = TestUi.ReadRadio()
					   f.tcMain.SelectedTab = f.tpFrequency
					   Press(f.rtbRXFreq_1, "461.0375")
					   ' The read shows the typed RX frequency already in the radio, with six
					   ' decimals.
					   f.cmdReadRadio.PerformClick()
					   Assert.Equal("461.037500", f.rtbRXFreq_1.Text)
					   ' Out of band: 500 MHz, and ten digits (the point deleted and one more typed) as 4610.375 MHz.
					   For Each typed In {"500", "4610375000"}
						   Dim warning As String = ""
						   TestUi.OnDialog(Sub(d)
											   warning = d.Text
											   d.DialogResult = DialogResult.Cancel
										   End Sub)
						   Press(f.rtbRXFreq_1, typed)
						   Assert.Equal("Warning!", warning)
						   Assert.Equal("461.037500", f.rtbRXFreq_1.Text)
					   Next
					   Press(f.rtbRXFreq_1, "461.025")
					   f.cmdReadRadio.PerformClick()
					   Assert.Equal("461.025000", f.rtbRXFreq_1.Text)
					   ' A customized channel balance, kept on a frequency change, is written back as set.
					   Dim bal = f.rtbMODBALCh1.Text
					   Press(f.rtbMODBALCh1, CStr(CInt(bal) + 3))
					   TestUi.OnDialog(Sub(d) d.DialogResult = DialogResult.Yes)
					   Press(f.rtbTXFreq_1, "461.0375")
					   f.cmdCommitROM.PerformClick()
					   Dim m = TestUi.RadioImage()
					   ' Byte 188 is channel 1's balance flag and 189 its value; bit 7 (&H80)
					   ' marks the balance as the channel's own, so the radio does not replace it
					   ' by interpolating the band edges at the new frequency.
					   Assert.Equal({&H80, CInt(bal) + 3}, {CInt(m(188)), CInt(m(189))})
					   Press(f.rtbMODBALCh1, bal)
					   TestUi.OnDialog(Sub(d) d.DialogResult = DialogResult.Yes)
					   Press(f.rtbTXFreq_1, "461.025")
					   ' *53 writes 00 at &H00BC (188), clearing the custom flag directly in the
					   ' radio before the last commit and read.
					   Comm.SendCmd("*53" & "00BC" & "00" & vbCr)
					   f.cmdCommitROM.PerformClick()
					   f.cmdReadRadio.PerformClick()
				   End Sub)
	End Sub

	<Fact>
	Sub GeneralOptionsReachTheRadio()
		TestUi.Run(Sub()
					   Dim f = TestUi.ReadRadio()
					   Dim flat = f.rbTXFlat.Checked, lo = f.rtbCOMNLOPWR.Text
					   If flat Then f.rbTXPre.Checked = True Else f.rbTXFlat.Checked = True
					   Press(f.rtbCOMNLOPWR, "2")
					   TestUi.OnDialog(Sub(d) d.DialogResult = DialogResult.Yes)
					   f.rbUart19200.Checked = True
					   ' Choosing 19200 asks a question, answered Yes, and the PC's port follows
					   ' the radio to the new speed.
					   Assert.Equal(19200, f.SerialPort1.BaudRate)
					   f.cmdReadRadio.PerformClick()
					   Assert.Equal(Not flat, f.rbTXFlat.Checked)
					   Assert.Equal("2", f.rtbCOMNLOPWR.Text)
					   Assert.True(f.rbUart19200.Checked)
					   Dim m = TestUi.RadioImage()
					   ' 2 W is 200 hundredths, 0x00C8, held low byte first at 652-653; byte 701
					   ' is the UART speed index, 1 for 19200 in the order 38400, 19200, 9600,
					   ' 4800, 2400.
					   Assert.Equal({200, 0, 1}, {m(652), m(653), m(701)})
					   If flat Then f.rbTXFlat.Checked = True Else f.rbTXPre.Checked = True
					   Press(f.rtbCOMNLOPWR, lo)
					   TestUi.OnDialog(Sub(d) d.DialogResult = DialogResult.Yes)
					   f.rbUart38400.Checked = True
					   Assert.Equal(38400, f.SerialPort1.BaudRate)
					   ' A rate change the radio does not take (the link is at another speed here) keeps the PC's.
					   f.SerialPort1.BaudRate = 9600
					   Dim failed As String = ""
					   TestUi.OnDialog(Sub(d) d.DialogResult = DialogResult.Yes)
					   TestUi.OnDialog(Sub(d)
										   failed = d.Text
										   d.DialogResult = DialogResult.OK
									   End Sub)
					   f.rbUart19200.Checked = True
					   Assert.Equal("Data Write Error!", failed)
					   ' The radio does not answer at 9600, so the write fails and both the port
					   ' and ComSpeed stay at 9600.
					   Assert.Equal({9600, 9600}, {f.SerialPort1.BaudRate, Globals.ComSpeed})
					   f.SerialPort1.BaudRate = 38400
					   Globals.ComSpeed = 38400
					   Globals.Reading = True
					   f.rbUart38400.Checked = True
					   Globals.Reading = False
				   End Sub)
	End Sub

	<Fact>
	Sub ModemSettingsReachTheRadio()
		TestUi.Run(Sub()
					   Dim f = TestUi.ReadRadio()
					   Dim ack = f.chkAckReqd.Checked, rty = f.rtbRP_MsgRtyLim.Text
					   f.chkAckReqd.Checked = True
					   Press(f.rtbRP_MsgRtyLim, "7")
					   f.chkAckReqd.Checked = Not ack
					   f.cmdReadRadio.PerformClick()
					   Assert.Equal(Not ack, f.chkAckReqd.Checked)
					   Assert.Equal("7", f.rtbRP_MsgRtyLim.Text)
					   f.chkAckReqd.Checked = True
					   Press(f.rtbRP_MsgRtyLim, rty)
					   f.chkAckReqd.Checked = ack
				   End Sub)
	End Sub

	<Fact>
	Sub UpdateRadioKeepsTheChanges()
		TestUi.Run(Sub()
					   Dim f = TestUi.ReadRadio()
					   Dim hi = f.rtbCOMNHIPWR.Text
					   Press(f.rtbCOMNHIPWR, "6")
					   f.cmdCommitROM.PerformClick()
					   Dim m = TestUi.RadioImage()
					   ' 6 W is 600 hundredths, 0x0258, stored low byte first as 88 (0x58) then 2.
					   Assert.Equal({88, 2}, {m(654), m(655)})
					   Press(f.rtbCOMNHIPWR, hi)
					   f.cmdCommitROM.PerformClick()
				   End Sub)
	End Sub

	<Fact>
	Sub SaveWritesTheProgramsFormat()
		TestUi.Run(Sub()
					   Dim f = TestUi.ReadRadio()
					   Dim p = Answer("save.cfg")
					   f.SaveFileToolStripMenuItem.PerformClick()
					   Dim lines = IO.File.ReadAllLines(p)
					   Assert.Equal({"rrcp1", "DTXM-460-"}, lines.Take(2))
					   ' The common low/high power words (652-655) are saved high byte first; a
					   ' restore writes them back low byte first, as the radio holds them.
					   Assert.Equal(Image(inBuf).Remove(1304, 8), lines(2).Remove(1304, 8))
				   End Sub)
	End Sub

	<Fact>
	Sub RestoreWritesTheFileBackIntoTheRadio()
		TestUi.Run(Sub()
					   Dim f = TestUi.ReadRadio()
					   Dim was = Image(inBuf)
					   Answer("restore.cfg")
					   f.SaveFileToolStripMenuItem.PerformClick()
					   ' *53 puts 9 at &H2E8 (744), the message retry limit the read then shows,
					   ' so the restore must bring the saved value back.
					   Comm.SendCmd("*53" & "02E8" & "09" & vbCr)
					   f.cmdReadRadio.PerformClick()
					   Assert.Equal("9", f.rtbRP_MsgRtyLim.Text)
					   Answer("restore.cfg")
					   f.rbPRestore.PerformClick()
					   Assert.Equal(was, Image(inBuf))
					   ' The old format: one line of 1024 bytes, the model code in 37-38 and the
					   ' channel frequencies as 3 hex bytes each at 86 (TX) and 158 (RX).
					   Dim old(1023) As Byte
					   old(37) = &H80
					   old(&H156) = 2
					   old(&H17D) = &HFF
					   ' The three bytes read as digits: 46 10 25 gives 461.025 MHz for channel 1
					   ' TX and 46 10 37 gives 461.037 for its RX, then 464.500 and 469.500 for
					   ' channel 2.
					   Array.Copy(New Byte() {&H46, &H10, &H25, &H46, &H45, 0}, 0, old, 86, 6)
					   Array.Copy(New Byte() {&H46, &H10, &H37, &H46, &H95, 0}, 0, old, 158, 6)
					   IO.File.WriteAllText(Answer("old.cfg"), Image(old))
					   f.rbOldRestore.PerformClick()
					   Assert.Equal("461.037000", f.rtbRXFreq_1.Text)
					   ' A VHF file (bit 7 of byte 37 clear) is refused for this UHF radio.
					   old(37) = 0
					   old(160) = &H50
					   IO.File.WriteAllText(Answer("old.cfg"), Image(old))
					   Dim refused As String = ""
					   TestUi.OnDialog(Sub(d)
										   refused = d.Text
										   d.DialogResult = DialogResult.OK
									   End Sub)
					   f.rbOldRestore.PerformClick()
					   Assert.Equal("Incorrect Model", refused)
					   ' The refused file left the radio untouched, so the read still shows
					   ' 461.037.
					   f.cmdReadRadio.PerformClick()
					   Assert.Equal("461.037000", f.rtbRXFreq_1.Text)
					   Answer("restore.cfg")
					   f.rbFRestore.PerformClick()
					   Assert.Equal(was, Image(inBuf))
					   ' The full restore writes into the radio as well as into inBuf.
					   Assert.Equal(was, Image(TestUi.RadioImage()))
				   End Sub)
	End Sub

	<Fact>
	Sub ReadOnlyViewFillsTheTabsFromAFile()
		TestUi.Run(Sub()
					   Dim f = TestUi.ReadRadio()
					   Dim lo = f.rtbCOMNLOPWR.Text, hi = f.rtbCOMNHIPWR.Text
					   Dim p = Answer("view.cfg")
					   f.SaveFileToolStripMenuItem.PerformClick()
					   Dim lines = IO.File.ReadAllLines(p)
					   ' Characters 272 to 289 are bytes 136 to 144, channel 1's TX frequency as
					   ' nine ASCII digits, replaced here with 462000000.
					   lines(2) = lines(2).Remove(272, 18).Insert(272, Image(Text.Encoding.ASCII.GetBytes("462000000")))
					   IO.File.WriteAllLines(p, lines)
					   Answer("view.cfg")
					   Globals.Splash = True
					   ' With Splash set, Alt+Shift+L opens a file for viewing only, filling the
					   ' tabs from it and disabling the Radio menu.
					   GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.L Or Keys.Alt Or Keys.Shift)})
					   Assert.Equal("462.000000", f.rtbTXFreq_1.Text)
					   Assert.Equal({lo, hi}, {f.rtbCOMNLOPWR.Text, f.rtbCOMNHIPWR.Text})
					   Assert.False(f.RadioToolStripMenuItem.Enabled)
					   ' Back to the radio, as after the read-only view's start, for the other tests.
					   Globals.ReadFileOnly = False
					   f.RadioToolStripMenuItem.Enabled = True
					   f.TableLayoutPanel2.Visible = True
					   f.cmdReadRadio.PerformClick()
					   Assert.Equal("461.025000", f.rtbTXFreq_1.Text)
				   End Sub)
	End Sub

	<Fact>
	Sub CloneWritesTheScreenIntoTheRadio()
		TestUi.Run(Sub()
					   Dim f = TestUi.ReadRadio()
					   Dim was = Image(inBuf)
					   ' The radio's retry limit is changed without the screen knowing, so Clone
					   ' must write the screen's image back over it.
					   Comm.SendCmd("*53" & "02E8" & "09" & vbCr)
					   f.cmdClone.PerformClick()
					   Assert.Equal(was, Image(inBuf))
					   Assert.Equal(was, Image(TestUi.RadioImage()))
				   End Sub)
	End Sub

	' Answers the next file dialog with a file in the working folder, as a user names it.
	Private Function Answer(ByVal name As String) As String
		Dim p = IO.Path.Combine(TestUi.Folder, name)
		' Both dialogs get the name, since the next file dialog may be either one.
		Globals.SaveFileDialog1.FileName = p
		Globals.OpenFileDialog1.FileName = p
		TestUi.OnDialog(Sub(d) d.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" Or b.Text = "Open").PerformClick())
		Return p
	End Function

	Private Function Image(ByVal m() As Byte) As String
		' Only the first 6145 bytes are taken, the image the radio keeps and the one a saved
		' file's third line holds.
		Return String.Concat(m.Take(6145).Select(Function(b) b.ToString("X2")))
	End Function
End Class
