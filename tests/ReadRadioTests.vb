Imports DTXM2_PCPS

''' <summary>
''' Checks frmMain's start-up and read path against the radio: the programmer configuration test and
''' the rcps.ini it saves, the first-start port saved by OpenINI, the tabs a Read Radio fills, and
''' the exit flow. Dialogs are answered in order by handlers queued beforehand with TestUi.OnDialog.
''' </summary>
Public Class ReadRadioTests
	<Fact>
	Sub ProgrammerConfigurationFindsTheRadioAndSavesThePort()
		TestUi.Run(Sub()
					   Dim f = TestUi.Main()
					   Dim ini As String = Globals.MyPath & "\rcps.ini"
					   Dim found As String = ""
					   ' Past the splash, Timer1 polls the port that the test closes.
					   Dim polling = f.Timer1.Enabled
					   ' Timer1 is stopped so it does not poll while the dialog's test has the
					   ' port closed, and its state is restored at the end.
					   f.Timer1.Stop()
					   TestUi.OnDialog(Sub(d)
										   Dim cfg = CType(d, diaProgCfg)
										   ' Posted, so its message box is answered by the next OnDialog.
										   d.BeginInvoke(Sub()
															 cfg.cmdTest.PerformClick()
															 ' The ini is deleted after the test, so OK must
															 ' write it anew.
															 IO.File.Delete(ini)
															 cfg.OK_Button.PerformClick()
														 End Sub)
									   End Sub)
					   TestUi.OnDialog(Sub(d)
										   found = d.Text
										   d.DialogResult = DialogResult.OK
									   End Sub)
					   ' As cmdProgCfg does; the button is only there while the splash is up.
					   DTXM2_PCPS.My.MyProject.Forms.diaProgCfg.ShowDialog()
					   Assert.Equal("Test Passed", found)
					   Dim b = IO.File.ReadAllBytes(ini)
					   ' The ini starts with two 4-byte integers, port then speed, as
					   ' IniDataStructure is written whole: COM 3 at 38400.
					   Assert.Equal({3, 38400}, {BitConverter.ToInt32(b, 0), BitConverter.ToInt32(b, 4)})
					   Assert.True(f.cmdProgRadio.Enabled)
					   ' The test closed the port; Read Radio opens it again.
					   Assert.True(Comm.SetSerialPort(Globals.ComSpeed))
					   f.Timer1.Enabled = polling
				   End Sub)
	End Sub

	<Fact>
	Sub FirstStartSavesATwoDigitPortForTheNextStart()
		TestUi.Run(Sub()
					   Dim f = TestUi.Main()
					   Dim ports As New ComboBox
					   ports.Items.Add("COM 12")
					   IO.File.Delete(Globals.MyPath & "\rcps.ini")
					   f.OpenINI(ports)
					   ' The first call writes the ini from the list's COM 12; zeroing the port
					   ' and reading again shows that the 12 came back from the file with both
					   ' digits.
					   Globals.CurrComPort = 0
					   f.OpenINI(ports)
					   Assert.Equal(12, Globals.CurrComPort)
					   ports.Items(0) = "COM 3"
					   IO.File.Delete(Globals.MyPath & "\rcps.ini")
					   ' A COM 3 ini is written back for the tests that follow.
					   f.OpenINI(ports)
				   End Sub)
	End Sub

	<Fact>
	Sub ReadRadioFillsEveryTab()
		TestUi.Run(Sub()
					   Dim f = TestUi.ReadRadio()
					   f.lblModel.Text = ""
					   f.lblSN2.Text = ""
					   f.rtbTXFreq_2.Text = ""
					   f.cmdReadRadio.PerformClick()
					   Assert.Equal("Model: DTXM-460-BSN6D", f.lblModel.Text)
					   Assert.Equal("1.2", f.lblFirmware.Text)
					   Assert.Equal("24110731", f.lblSN2.Text)
					   Assert.Equal({"461.025000", "461.025000", "464.500000", "469.500000"},
									{f.rtbTXFreq_1.Text, f.rtbRXFreq_1.Text, f.rtbTXFreq_2.Text, f.rtbRXFreq_2.Text})
					   Assert.True(f.rbPTT_Pol_Hi.Checked)
					   Assert.True(f.rbRalredorProt.Checked)
					   Assert.Equal("1", f.rtbRP_SYSTEM_ID.Text)
					   Assert.Equal("100", f.rtbData_RX_Offset.Text)
					   Assert.Equal("450 - 470 MHz", f.lblFreqRange.Text)
					   Assert.Equal("469.500000", f.lblRXFreq_2.Text)
				   End Sub)
	End Sub

	<Fact>
	Sub ExitUpdatesTheRadioAndCancelKeepsWorking()
		TestUi.Run(Sub()
					   Dim f = TestUi.ReadRadio()
					   f.rbPTT_Pol_Lo.Checked = True
					   Dim asked As New List(Of String)
					   TestUi.OnDialog(Sub(d)
										   asked.Add(d.Text)
										   d.DialogResult = DialogResult.OK
									   End Sub)
					   TestUi.OnDialog(Sub(d)
										   asked.Add(d.Text)
										   d.DialogResult = DialogResult.Cancel
									   End Sub)
					   f.QuitToolStripMenuItem.PerformClick()
					   Assert.Equal({"Update Radio?", "Exit"}, asked)
					   Assert.True(f.Visible)
					   ' Bit 4 (&H10) of byte 0 is set, so OK to Update Radio wrote the low PTT
					   ' polarity even though Cancel kept the program running.
					   Assert.Equal(&H10, TestUi.RadioImage()(0) And &H10)
					   f.rbPTT_Pol_Hi.Checked = True
					   f.cmdCommitROM.PerformClick()
				   End Sub)
	End Sub
End Class
