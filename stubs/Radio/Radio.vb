' Stand-in for the DTXM2 radio, to run and test DTXM2PCPS without the device (not part of its build).
' It links COM<n> in the working folder to a new pseudo-terminal and answers the program's commands
' from one memory image (the program's inBuf order, 6145 bytes) and its own state. The image is kept
' in a data file of the program's .cfg format: "rrcp1", the model text, the image as hex.
' CTS (high = run mode, low = program mode) goes to a state file that modemlines.so reports.
' Usage, in the program's working folder: mono Radio.exe [n [data file]]   (defaults 3, radio.cfg)
' RADIO_CTS_FILE names the CTS state file (default radio.cts), the same name modemlines.so reads.
Module Radio
	Declare Function posix_openpt Lib "libc" (ByVal flags As Integer) As Integer
	Declare Function grantpt Lib "libc" (ByVal fd As Integer) As Integer
	Declare Function unlockpt Lib "libc" (ByVal fd As Integer) As Integer
	Declare Function ptsname Lib "libc" (ByVal fd As Integer) As IntPtr
	Declare Function OpenFd Lib "libc" Alias "open" (ByVal path As String, ByVal flags As Integer) As Integer
	Declare Function symlink Lib "libc" (ByVal target As String, ByVal link As String) As Integer
	Declare Function tcgetattr Lib "libc" (ByVal fd As Integer, ByVal t() As Byte) As Integer
	Declare Function tcsetattr Lib "libc" (ByVal fd As Integer, ByVal act As Integer, ByVal t() As Byte) As Integer
	Declare Sub cfmakeraw Lib "libc" (ByVal t() As Byte)
	Declare Function cfgetospeed Lib "libc" (ByVal t() As Byte) As Integer
	Declare Function poll Lib "libc" (ByVal fds() As Integer, ByVal n As Long, ByVal ms As Integer) As Integer
	Declare Function read Lib "libc" (ByVal fd As Integer, ByVal buf() As Byte, ByVal n As Long) As Long
	Declare Function write Lib "libc" (ByVal fd As Integer, ByVal buf() As Byte, ByVal n As Long) As Long

	Const Firmware = "1.20"
	' termios speed codes of 38400, 19200, 9600, 4800 and 2400, the UART speed index at 701 (&H2BD)
	ReadOnly Speeds() As Integer = {&O17, &O16, &O15, &O14, &O13}
	Dim M(6144) As Byte
	Dim Master As Integer
	Dim DataFile As String
	Dim CtsFile As String
	Dim Cts, Boot, Tx As Boolean
	Dim Level As Integer
	Dim Line As String = ""

	Sub Main(ByVal args() As String)
		Dim com As String = "COM" & If(args.Length > 0, args(0), "3")
		DataFile = If(args.Length > 1, args(1), "radio.cfg")
		CtsFile = If(Environment.GetEnvironmentVariable("RADIO_CTS_FILE"), "radio.cts")
		Dim hexline As String = IO.File.ReadAllLines(DataFile)(2)
		For i = 0 To 6144
			M(i) = Convert.ToByte(hexline.Substring(i * 2, 2), 16)
		Next
		Master = posix_openpt(&H902) ' O_RDWR | O_NOCTTY | O_NONBLOCK
		grantpt(Master)
		unlockpt(Master)
		Dim slave As String = Runtime.InteropServices.Marshal.PtrToStringAnsi(ptsname(Master))
		' Held open, so the master keeps working while the program has the port closed.
		OpenFd(slave, &H102)
		Dim t(63) As Byte
		Dim buf(4095) As Byte
		tcgetattr(Master, t)
		cfmakeraw(t)
		tcsetattr(Master, 0, t)
		IO.File.Delete(com)
		symlink(slave, com)
		SetCts(True)
		Console.WriteLine(com & " -> " & slave & ", data " & DataFile & ", CTS " & CtsFile)
		Dim pfd() As Integer = {Master, 1} ' POLLIN
		Do
			poll(pfd, 1, -1)
			Dim got As Integer = read(Master, buf, buf.Length)
			' Bytes sent at another speed than the radio's are not understood. The bootloader runs
			' at 38400.
			tcgetattr(Master, t)
			If cfgetospeed(t) <> Speeds(If(Boot, 0, M(701))) Then Continue Do
			For i = 0 To got - 1
				Feed(ChrW(buf(i)))
			Next
		Loop
	End Sub

	Sub Feed(ByVal c As Char)
		If Boot Then
			If c <> vbCr Then
				Line &= c
				Return
			End If
			If Line <> "" Then Reply(SRecord(Line))
			Line = ""
		ElseIf Cts Then
			' Run mode: "$" asks for program mode; anything else would be modem data.
			If c = "$" Then SetCts(False)
		ElseIf c = vbCr Then
			If Line <> "" Then
				Try
					Reply(Command(Line))
				Catch
					Reply("?" & vbCr)
				End Try
			End If
			Line = ""
		ElseIf c <> "$" And c <> vbLf Then
			Line &= c
			' "*77" starts the bootloader at once; S-records follow, one line each.
			If Line = "*77" Then
				Boot = True
				Line = ""
			End If
		End If
	End Sub

	' Answers "g" to a record whose checksum is right, and "G" to the closing S7 record, after
	' which the radio restarts in run mode.
	Function SRecord(ByVal L As String) As String
		Dim sum As Integer
		For i = 3 To L.Length - 1 Step 2
			sum += Hx(L, i, 2)
		Next
		If (sum And 255) <> 255 Then Return "e"
		If L.StartsWith("S7") Then
			Boot = False
			SetCts(True)
			Return "G"
		End If
		Return "g"
	End Function

	' One command line without its CR, "*" and two digits first; returns the reply.
	Function Command(ByVal L As String) As String
		Dim a As Integer
		Dim b As Integer
		Dim r As String = ""
		Select Case Mid(L, 2, 2)
			Case "00" ' reset: back to run mode
				Tx = False
				SetCts(True)
			Case "02", "47", "53" ' *53AAAAhhhh..: write bytes from address AAAA
				a = Hx(L, 4, 4)
				For i = 8 To L.Length - 1 Step 2
					M(a) = Hx(L, i, 2)
					a += 1
				Next
			Case "04" ' commit: the image goes back to the data file
				Save()
			Case "05" ' read the two bytes at AAAA
				a = Hx(L, 4, 4)
				Return "05" & H(M(a)) & H(M(a + 1)) & vbCrLf
			Case "06"
				Return "06 FW " & Firmware & vbCrLf
			Case "07"
				Return "Model: " & Model() & vbCrLf
			Case "08" ' the first 752 bytes, each pair swapped
				For i = 0 To 751 Step 2
					r &= ChrW(M(i + 1)) & ChrW(M(i))
				Next
				Return r
			Case "09" ' *09<Hz>t|r[ch]: with a channel its TX or RX frequency is stored, else only tuned
				a = L.IndexOfAny("tr".ToCharArray())
				If a < L.Length - 1 Then
					r = L.Substring(3, a - 3).PadLeft(9, "0"c)
					b = 136 + 80 * Val(L.Substring(a + 1)) + If(L(a) = "t"c, 0, 9)
					For i = 0 To 8
						M(b + i) = AscW(r(i))
					Next
				End If
			Case "10" ' aux out gain, both channels
				M(196) = Val(Mid(L, 4))
				M(276) = M(196)
			Case "15" ' aux in gain, both channels
				M(192) = Val(Mid(L, 4))
				M(272) = M(192)
			Case "11" ' carrier detect on level (dBm x 10, stored negative), both channels
				Word(136 + 74, -Val(Mid(L, 4)))
				Word(216 + 74, -Val(Mid(L, 4)))
			Case "12" ' carrier detect off level
				Word(136 + 76, -Val(Mid(L, 4)))
				Word(216 + 76, -Val(Mid(L, 4)))
			Case "13" ' key
				Tx = True
			Case "14" ' unkey
				Tx = False
			Case "16" ' frequency trim +/-dddd: the TX one while transmitting, else RX; both channels
				Word(136 + If(Tx, 48, 50), Val(Mid(L, 4)))
				Word(216 + If(Tx, 48, 50), Val(Mid(L, 4)))
			Case "17", "18" ' channel power high / low, watts x 100; without a channel only tuned
				If Mid(L, 8) <> "" Then Word(136 + 80 * Val(Mid(L, 8)) + If(Mid(L, 3, 1) = "7", 68, 66), Val(Mid(L, 4, 4)))
			Case "19", "20" ' channel mod balance / deviation
				M(136 + 80 * Val(Mid(L, 8)) + If(Mid(L, 3, 1) = "9", 53, 55)) = Val(Mid(L, 4, 4)) And 255
			Case "24", "26", "27", "29"
				' Band-edge balance low/high (24, 26) or deviation low/high (27, 29). Each channel
				' without its own value (bit 7 of its flag byte) follows, interpolated at its TX
				' frequency. Reply: flag and value of each channel in hex.
				a = Choose(Val(Mid(L, 2, 2)) - 23, 54, 0, 58, 60, 0, 64)
				Word(a, Val(Mid(L, 4)))
				a = If(a < 60, 54, 60)
				For b = 136 To 216 Step 80
					Dim o As Integer = If(a = 54, b + 52, b + 54)
					If (M(o) And &H80) = 0 Then M(o + 1) = Edge(a, b)
					r &= H(M(o)) & H(M(o + 1)) & " "
				Next
				Return r.TrimEnd() & vbCr
			Case "41" ' red LED mode
				Word(4, Val(Mid(L, 4)))
			Case "42" ' green LED mode
				Word(6, Val(Mid(L, 4)))
			Case "44" ' carrier detect calibration high (dBm x 10, stored negative)
				Word(692, -Val(Mid(L, 4)))
			Case "45" ' carrier detect calibration low
				Word(688, -Val(Mid(L, 4)))
			Case "61" ' power table level index for *65
				Level = Hx(L, 4, 2)
			Case "65" ' power table level, watts x 100
				Word(538 + 2 * Level, Hx(L, 4, 4))
			Case "68" ' *68ffllpp: power table pot of frequency ff, level ll
				M(564 + Hx(L, 4, 2) * 13 + Hx(L, 6, 2)) = Hx(L, 8, 2)
			Case "01", "21", "46", "48", "60" ' hardware channel, tuning channel, pot, squelch mode, table frequency: tuning only
			Case "96" ' status: transmitting in bit 3 of character 2, hardware channel (1, index 0)
				Return "S" & If(Tx, "8", "0") & " C00" & vbCr
			Case "97" ' all data: the image in hex, the rest of the device's memory erased
				For i = 0 To 6144
					r &= H(M(i))
				Next
				Return r.PadRight(168008, "F"c)
			Case Else
				Return "?" & vbCr
		End Select
		Return "OK" & vbCr
	End Function

	' Value at the channel at b, for the low/high pair of words at a and a + 4, by its TX frequency
	' between the band limits.
	Function Edge(ByVal a As Integer, ByVal b As Integer) As Byte
		Dim f As Double = Val(Text.Encoding.ASCII.GetString(M, b, 9))
		Dim fl As Double = BitConverter.ToUInt32(M, 24)
		Dim fh As Double = BitConverter.ToUInt32(M, 28)
		Dim vl As Integer = M(a) * 256 + M(a + 1)
		Dim vh As Integer = M(a + 4) * 256 + M(a + 5)
		Return Math.Min(255, Math.Max(0, vl + (vh - vl) * (f - fl) / (fh - fl)))
	End Function

	' "DTXM-460-BSN6D" from the model bytes at &H4E-&H53; a last byte "H" is high power (465).
	Function Model() As String
		Dim hp As Boolean = M(&H53) = 72
		Model = "DTXM-" & ChrW(M(&H4E)) & If(hp, "65-", "60-") & ChrW(M(&H4F)) & ChrW(M(&H50)) & ChrW(M(&H51))
		If Not hp Then Model &= ChrW(M(&H52)) & ChrW(M(&H53))
	End Function

	' A 16-bit word, high byte first; a negative value is stored as its two's complement.
	Sub Word(ByVal a As Integer, ByVal v As Integer)
		M(a) = (v >> 8) And 255
		M(a + 1) = v And 255
	End Sub

	Function Hx(ByVal L As String, ByVal i As Integer, ByVal n As Integer) As Integer
		Return Convert.ToInt32(Mid(L, i, n), 16)
	End Function

	Function H(ByVal x As Byte) As String
		Return x.ToString("X2")
	End Function

	Sub Save()
		Using w As New IO.StreamWriter(DataFile)
			w.WriteLine("rrcp1")
			w.WriteLine(Left(Model(), 9))
			For Each x In M
				w.Write(H(x))
			Next
		End Using
	End Sub

	Sub SetCts(ByVal high As Boolean)
		Cts = high
		' One byte written in place, so a reader never sees the file empty.
		Using f As New IO.FileStream(CtsFile, IO.FileMode.OpenOrCreate)
			f.WriteByte(If(high, 49, 48))
		End Using
	End Sub

	' Each reply goes out as the port takes it. What the port cannot take for a second is lost, as
	' on a serial line that nobody reads.
	Sub Reply(ByVal s As String)
		Dim b() As Byte = Array.ConvertAll(s.ToCharArray(), Function(c) CByte(AscW(c)))
		Dim pfd() As Integer = {Master, 4} ' POLLOUT
		Do While b.Length > 0 AndAlso poll(pfd, 1, 1000) > 0
			b = b.Skip(Math.Max(0, write(Master, b, b.Length))).ToArray()
		Loop
	End Sub
End Module
