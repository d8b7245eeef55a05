Namespace My
	' The start: the application framework runs frmMain's default instance as the main form.
	Partial Friend Class MyApplication
		<Global.System.Diagnostics.DebuggerStepThrough()> _
		Protected Overrides Sub OnCreateMainForm()
			Me.MainForm = Global.DTXM2_PCPS.frmMain
		End Sub
	End Class
End Namespace
