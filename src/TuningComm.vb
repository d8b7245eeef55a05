Module TuningComm
	''' <summary>
	''' value as upper-case hex, zero-padded on the left to width digits, so (296, 4) gives "0128".
	''' </summary>
	Function formattedHex(ByVal value As Long, ByVal width As Integer) As String
		Return Hex(value).PadLeft(width, "0"c)
	End Function

	Function formattedHexInt(ByVal value As Long, ByVal width As Integer) As String
		Return formattedHex(value, width)
	End Function

	''' <summary>
	''' Pads hex to the length of format, so (1234, "0000") gives "04D2".
	''' </summary>
	Function HexFormat(ByVal value As Long, ByVal format As String) As String
		Return formattedHex(value, Len(format))
	End Function

	Function hex2num(ByVal text As String) As Integer
		Return hex2numDbl(text)
	End Function

	''' <summary>
	''' Each character's position in HEXstr is its value. Empty text gives 0.
	''' </summary>
	Function hex2numDbl(ByVal text As String) As Double
		Dim i As Integer, n As Double
		For i = 1 To Len(text)
			n = n * 16 + InStr(HEXstr, UCase(Mid(text, i, 1))) - 1
		Next
		Return n
	End Function

	''' <summary>
	''' The text zero-padded on the left to width characters, so ("8", 2) gives "08".
	''' </summary>
	Function formattedString(ByVal value As String, ByVal width As Integer) As String
		Return value.PadLeft(width, "0"c)
	End Function

	''' <summary>
	''' The whole number as decimal digits, zero-padded on the left to width.
	''' </summary>
	Function formattedString2(ByVal value As Double, ByVal width As Integer) As String
		Return Format(value, New String("0"c, width))
	End Function

	''' <summary>
	''' True when the text is a number within the limits of the Tag "D|min|max|".
	''' </summary>
	Function CompareMinMaxRTB(ByVal rtb As Control) As Boolean
		Dim Limits() As String = Split(rtb.Tag, "|")
		Return IsNumeric(rtb.Text) AndAlso Val(rtb.Text) >= Val(Limits(1)) AndAlso Val(rtb.Text) <= Val(Limits(2))
	End Function

	''' <summary>
	''' Tool tip text for the limits of the Tag "D|min|max|".
	''' </summary>
	Function ParseFieldMinMax2(ByVal tag As String) As String
		Dim Limits() As String = Split(tag, "|")
		Return "A number from " & Limits(1) & " to " & Limits(2) & "."
	End Function
End Module
