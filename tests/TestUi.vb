Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one UI thread for the whole run, as the program runs on one: frmMain's
''' default instance lives there. The stand-in radio is started once, linked as COM3 in a fresh
''' working folder, and the program's dialogs are answered by the actions queued with OnDialog.
''' </summary>
Friend Module TestUi
	Private ReadOnly Work As New BlockingCollection(Of Action)
	Private ReadOnly Answers As New ConcurrentQueue(Of Action(Of Form))
	Private UiThread As Thread
	Private RadioProcess As Process
	Friend Folder As String
	Friend SplashAtStart As Boolean

	Sub Run(job As Action)
		If UiThread Is Nothing Then Start()
		Dim err As Exception = Nothing
		Dim done As New ManualResetEventSlim
		Work.Add(Sub()
					 Try
						 job()
					 Catch ex As Exception
						 err = ex
					 End Try
					 done.Set()
				 End Sub)
		If Not done.Wait(300000) Then Throw New TimeoutException("UI job did not finish")
		If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
	End Sub

	''' <summary>The next modal dialog the program shows is handed to answer.</summary>
	Sub OnDialog(answer As Action(Of Form))
		Answers.Enqueue(answer)
	End Sub

	''' <summary>The radio's memory image as its data file holds it (written by *04).</summary>
	Function RadioImage() As Byte()
		Dim hexline As String = IO.File.ReadAllLines(IO.Path.Combine(Folder, "radio.cfg"))(2)
		Dim m(hexline.Length \ 2 - 1) As Byte
		For i = 0 To m.Length - 1
			m(i) = Convert.ToByte(hexline.Substring(i * 2, 2), 16)
		Next
		Return m
	End Function

	''' <summary>Starts the program as its start does, once, and leaves the splash up.</summary>
	Function Main() As DTXM2_PCPS.frmMain
		Dim f = DTXM2_PCPS.My.MyProject.Forms.frmMain
		If Not f.Visible Then
			f.Show()
			SplashAtStart = f.panSplash.Visible
		End If
		Application.DoEvents()
		Return f
	End Function

	''' <summary>
	''' From the splash, reads the radio as a user does the first time: Programmer Configuration's
	''' OK (COM 3 at the listed speed), then Read Radio. Later calls find the tabs already filled.
	''' </summary>
	Function ReadRadio() As DTXM2_PCPS.frmMain
		Dim f = Main()
		If f.panSplash.Visible Then
			OnDialog(Sub(d) CType(d, DTXM2_PCPS.diaProgCfg).OK_Button.PerformClick())
			f.cmdProgCfg.PerformClick()
			f.cmdProgRadio.PerformClick()
		End If
		Return f
	End Function

	' Types text into a box and presses Enter, which reaches the box as a key's character does.
	Sub Press(ByVal box As Control, ByVal text As String)
		box.Focus()
		box.Text = text
		box.GetType().GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {Message.Create(box.Handle, &H102, New IntPtr(13), IntPtr.Zero)})
	End Sub

	Private Sub Start()
		Dim root As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../.."))
		Folder = IO.Path.Combine(IO.Path.GetTempPath(), "dtxm2-tests-" & Process.GetCurrentProcess().Id)
		IO.Directory.CreateDirectory(Folder)
		IO.File.Copy(IO.Path.Combine(root, "stubs/radio.cfg"), IO.Path.Combine(Folder, "radio.cfg"))
		Dim psi As New ProcessStartInfo("mono", """" & IO.Path.Combine(root, "stubs/Radio/bin/Debug/net48/Radio.exe") & """ 3 radio.cfg")
		psi.WorkingDirectory = Folder
		psi.UseShellExecute = False
		psi.RedirectStandardOutput = True
		psi.EnvironmentVariables.Remove("LD_PRELOAD")
		RadioProcess = Process.Start(psi)
		AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() RadioProcess.Kill()
		Dim t0 = Date.Now
		While Not IO.File.Exists(IO.Path.Combine(Folder, "COM3")) AndAlso (Date.Now - t0).TotalSeconds < 30
			Thread.Sleep(100)
		End While
		Environment.CurrentDirectory = Folder
		UiThread = New Thread(Sub()
								  Dim answerer As New Windows.Forms.Timer With {.Interval = 300}
								  AddHandler answerer.Tick, AddressOf AnswerDialog
								  answerer.Start()
								  For Each job In Work.GetConsumingEnumerable()
									  job()
								  Next
							  End Sub)
		UiThread.SetApartmentState(ApartmentState.STA)
		UiThread.IsBackground = True
		UiThread.Start()
	End Sub

	Private Sub AnswerDialog(sender As Object, e As EventArgs)
		Dim answer As Action(Of Form) = Nothing
		For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse()
			If f.Modal AndAlso f.Visible AndAlso Answers.TryDequeue(answer) Then
				answer(f)
				Exit For
			End If
		Next
	End Sub
End Module
