''' <summary>
''' Starts the program through TestUi and checks the splash came up first with its welcome text and
''' COM 3 among the configuration dialog's ports.
''' </summary>
Public Class StartTests
	<Fact>
	Sub StartShowsSplashWithPortList()
		TestUi.Run(Sub()
					   Dim f = TestUi.Main()
					   Assert.True(TestUi.SplashAtStart)
					   Assert.Contains("Welcome to the Ralredor", f.lblWelcome.Text)
					   Assert.Contains("COM 3", DTXM2_PCPS.My.MyProject.Forms.diaProgCfg.cbComPorts.Items.Cast(Of Object).Select(Function(i) i.ToString()))
				   End Sub)
	End Sub
End Class
