Imports DTXM2_PCPS

''' <summary>
''' Each test except the help-file check runs on TestUi's single UI thread, and the menu tests begin
''' from ReadRadio so the tabs already hold the radio's data.
''' </summary>
Public Class ToolsTests
	<Fact>
	Sub TerminalSendsKeysRawAndShowsTheReply()
		TestUi.Run(Sub()
					   Dim f = TestUi.ReadRadio()
					   f.TerminalModeToolStripMenuItem.PerformClick()
					   Assert.True(f.gbterminal.Visible)
					   ' The command ends with a carriage return, and each character is handed to
					   ' the terminal box's key-press handler in order.
					   For Each c In "$*06" & vbCr
						   ' As a key typed into the box raises it.
						   GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.rtbTerminal, {New KeyPressEventArgs(c)})
					   Next
					   ' The reply arrives later, so DoEvents pumps the UI for up to five seconds
					   ' until the expected text shows; on timeout the assertion below fails.
					   Dim t0 = Date.Now
					   While Not f.rtbTerminal.Text.Contains("06 FW 1.20") AndAlso (Date.Now - t0).TotalSeconds < 5
						   Application.DoEvents()
					   End While
					   ' A second click leaves terminal mode, which must bring the main tabs back.
					   f.TerminalModeToolStripMenuItem.PerformClick()
					   Assert.Contains("06 FW 1.20", f.rtbTerminal.Text)
					   Assert.True(f.tcMain.Visible)
				   End Sub)
	End Sub

	<Fact>
	Sub UpgradeFirmwareSendsTheS19FileThroughTheBootloader()
		TestUi.Run(Sub()
					   Dim f = TestUi.ReadRadio()
					   Dim s19 As String = IO.Path.Combine(TestUi.Folder, "fw.S19")
					   ' A small S19 file: a RADIOTYPE line, a header record, two eight-byte data
					   ' records at 0x1000 and 0x1008, and an end record.
					   IO.File.WriteAllLines(s19, {"RADIOTYPE=DTXM-460", "S00600004844521B", "S10B10000102030405060708C0", "S10B1008090A0B0C0D0E0F1078", "S70500000000FA"})
					   Dim result As String = ""
					   ' Answers are used in order: the first fills the open-file dialog's
					   ' editable name box and presses Open, and the second reads the result box.
					   TestUi.OnDialog(Sub(d)
										   Controls(Of ComboBox)(d).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = s19
										   Controls(Of Button)(d).First(Function(b) b.Text = "Open").PerformClick()
									   End Sub)
					   TestUi.OnDialog(Sub(d)
										   ' The outcome is checked from the message box's
										   ' caption.
										   result = d.Text
										   d.Close()
									   End Sub)
					   f.UpgradeFirmwareToolStripMenuItem.PerformClick()
					   Assert.Equal("Upgrade Successful!", result)
				   End Sub)
	End Sub

	<Fact>
	Sub ReadFullConfigSavesTheWholeDumpBySerialNumber()
		TestUi.Run(Sub()
					   Dim f = TestUi.ReadRadio()
					   ' The dump is named from the serial-number label and today's date; deleting
					   ' it first means the file read below was written by this click.
					   Dim name As String = Globals.MyDocumentsPath & "\" & f.lblSN2.Text & "_" & DateString & ".txt"
					   IO.File.Delete(name)
					   Try
						   f.ReadFullConfigToolStripMenuItem.PerformClick()
					   Catch ex As ComponentModel.Win32Exception
						   ' Opening the folder afterwards: Mono 6.8 opens no document or folder with Process.Start.
						   Globals.Reading = False
						   ' After the throw, the reading flag and status box are reset here so
						   ' later tests start from an idle form.
						   f.gbStatus.Visible = False
					   End Try
					   Dim lines = IO.File.ReadAllLines(name)
					   Assert.Equal("DTXM-460-", lines(0))
					   ' Line two starts with the radio's memory image in hex: 12290 characters,
					   ' or 6145 bytes from radio.cfg.
					   Assert.Equal(String.Concat(TestUi.RadioImage().Select(Function(b) b.ToString("X2"))), lines(1).Substring(0, 12290))
					   ' 168008 hex digits, or 84004 bytes, plus one more character.
					   Assert.Equal(168008 + 1, lines(1).Length)
				   End Sub)
	End Sub

	<Fact>
	Sub PrintPrintsTheSummaryOnOnePage()
		TestUi.Run(Sub()
					   Dim f = TestUi.ReadRadio()
					   Dim preview As New Drawing.Printing.PreviewPrintController
					   TestUi.OnDialog(Sub(d)
										   ' The pages are kept here instead of sent to the printer.
										   f.PrintDialog1.Document.PrintController = preview
										   ' The preview controller is set before OK, so the print
										   ' run uses it.
										   Controls(Of Button)(d).First(Function(b) b.Text = "OK").PerformClick()
									   End Sub)
					   f.PrintToolStripMenuItem.PerformClick()
					   ' Exactly one preview page means the summary fit on one page.
					   Assert.Single(preview.GetPreviewPageInfo())
					   ' Entries 0 through AryLines2Print are joined so the expected values can be
					   ' found anywhere in the printout.
					   Dim printed = String.Join("|", Globals.P_Data.P_data.Take(printfile.AryLines2Print + 1))
					   Assert.Contains("24110731", printed)
					   Assert.Contains("461.025000", printed)
				   End Sub)
	End Sub

	<Fact>
	Sub HelpFileShipsBesideTheProgram()
		' The PDF is looked for in the folder of the program's assembly.
		Dim pdf As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "RCCR_programmer.pdf")
		Dim text As String = IO.File.ReadAllText(pdf)
		' Read as text, the header and an uncompressed page string can be matched directly.
		Assert.StartsWith("%PDF-", text)
		Assert.Contains("(View Help - this page.)", text)
	End Sub

	<Fact>
	Sub AboutShowsNameVersionAndCopyright()
		TestUi.Run(Sub()
					   Dim f = TestUi.Main()
					   Dim shown As String = ""
					   TestUi.OnDialog(Sub(d)
										   ' The box's text comes from its private msgbox_text
										   ' field through reflection.
										   shown = d.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d)
										   d.Close()
									   End Sub)
					   f.ViewAboutToolStripMenuItem.PerformClick()
					   Assert.Equal("DTXM2 PCPS ver: 1.0.0" & vbCrLf & "Copyright © 2026", shown)
				   End Sub)
	End Sub

	''' <summary>
	''' Yields every descendant of type T, direct children first, then each child's descendants; a
	''' control without children yields nothing.
	''' </summary>
	Private Shared Function Controls(Of T As Control)(c As Control) As IEnumerable(Of T)
		Return c.Controls.OfType(Of T)().Concat(c.Controls.Cast(Of Control)().SelectMany(Function(x) Controls(Of T)(x)))
	End Function
End Class
