Imports Xunit

''' <summary>
''' Formatting and range checks that need no form or UI thread.
''' </summary>
Public Class TuningCommTests
	<Fact>
	Public Sub PadsToWidthOnTheLeft()
		' 296 is 0x128, padded to 0128; 1234 is 0x4D2, giving 04D2.
		Assert.Equal("0128", TuningComm.formattedHexInt(296, 4))
		Assert.Equal("0A", TuningComm.formattedHex(10, 2))
		Assert.Equal("04D2", TuningComm.HexFormat(1234, "0000"))
		Assert.Equal("08", TuningComm.formattedString("8", 2))
		Assert.Equal("1B", TuningComm.formattedString("1B", 2))
		' 99000000 has eight digits, so one leading zero makes nine.
		Assert.Equal("099000000", TuningComm.formattedString2(99000000, 9))
	End Sub

	<Fact>
	Public Sub ParsesShortEmptyAndLongHex()
		' An empty string parses as zero, and lowercase digits are accepted.
		Assert.Equal(0, TuningComm.hex2num(""))
		Assert.Equal(11, TuningComm.hex2num("b"))
		Assert.Equal(65535, TuningComm.hex2num("FFFF"))
		' FFFFFFFF is 4294967295, which the Double version returns.
		Assert.Equal(4294967295.0, TuningComm.hex2numDbl("FFFFFFFF"))
	End Sub

	<Fact>
	Public Sub AcceptsOnlyNumbersWithinTheTagLimits()
		' Tags read kind|min|max|; both limits count as inside, an empty box fails, and decimal
		' limits such as 0.5 hold too.
		Assert.True(TuningComm.CompareMinMaxRTB(Box("D|0|255|", "0")))
		Assert.True(TuningComm.CompareMinMaxRTB(Box("D|0|255|", "255")))
		Assert.False(TuningComm.CompareMinMaxRTB(Box("D|0|255|", "256")))
		Assert.False(TuningComm.CompareMinMaxRTB(Box("D|0|255|", "")))
		Assert.True(TuningComm.CompareMinMaxRTB(Box("D|0.5|6|", "0.5")))
		Assert.False(TuningComm.CompareMinMaxRTB(Box("D|0.5|6|", "0.4")))
		Assert.True(TuningComm.CompareMinMaxRTB(Box("D|-137|-67|", "-137")))
		Assert.False(TuningComm.CompareMinMaxRTB(Box("D|-137|-67|", "-137.5")))
		Assert.False(TuningComm.CompareMinMaxRTB(Box("D|-137|-67|", "-66")))
		' The same tag yields the hint text for the allowed range.
		Assert.Equal("A number from -137 to -67.", TuningComm.ParseFieldMinMax2("D|-137|-67|"))
	End Sub

	''' <summary>
	''' A bare TextBox carries the tag and text that CompareMinMaxRTB reads.
	''' </summary>
	Private Function Box(ByVal tag As String, ByVal text As String) As Control
		Return New TextBox With {.Tag = tag, .Text = text}
	End Function
End Class
