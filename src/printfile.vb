' Prints a summary of the radio's settings by copying text from frmMain's labels into a table of
' draw commands, then replaying that table in the PrintPage handler. PrintDoc shows the print
' dialog and forces the top and bottom margins. It stores the net printable height in rpp, fills
' the table through Load_P_Data and starts the job. Each table entry is one string with its font,
' brush and x/y position, held at the same index in the parallel arrays of P_Data, and
' AryLines2Print marks the last filled index. document_PrintPage walks that table with static
' counters and starts a new page when the next row would pass rpp. The fonts are disposed after
' Print returns.
Imports System.Drawing.Printing

Module printfile
    ''' <summary>
    ''' PrintPage events from this document are handled by document_PrintPage. The same instance is
    ''' reused for every print job, so state kept in that handler carries over from one job to the
    ''' next.
    ''' </summary>
    WithEvents docToPrint As New Printing.PrintDocument

    ''' <summary>
    ''' Net printable height, in the hundredths of an inch used by PrintDocument page settings, set
    ''' by PrintDoc before printing. document_PrintPage compares row y positions against it to
    ''' decide where the first page ends.
    ''' </summary>
    Public rpp As Integer
    ''' <summary>
    ''' Index of the last filled entry in the P_Data arrays, not a count: the table holds this value
    ''' plus one entries. Written at the end of Load_P_Data and used as the inclusive loop bound in
    ''' document_PrintPage.
    ''' </summary>
    Public AryLines2Print As Integer

    ''' <summary>
    ''' Runs one print job. The dialog must return OK before any layout or printing happens; Cancel
    ''' leaves rpp, the margins and the P_Data arrays as they were.
    ''' </summary>
    Public Sub PrintDoc()
        Dim TM As Integer 'Top Margin
        Dim BM As Integer 'Bottom Margin
        Dim LM As Integer 'Left Margin
        Dim RM As Integer 'Right Margin
        Dim Width As Integer 'Net width of printable area
        Dim Height As Integer 'Net height of printable area
        ' AllowSomePages lets the dialog offer a page range and ShowHelp shows its Help button;
        ' docToPrint is attached so the printer and page choices made in the dialog are written to
        ' it.
        frmMain.PrintDialog1.AllowSomePages = True
        frmMain.PrintDialog1.ShowHelp = True
        frmMain.PrintDialog1.Document = docToPrint
        If (frmMain.PrintDialog1.ShowDialog() = DialogResult.OK) Then
            ' The top and bottom margins are set after the user's choice, so whatever the dialog
            ' returned for them is replaced by 10 each.
            frmMain.PrintDialog1.Document.DefaultPageSettings.Margins.Top = 10
            frmMain.PrintDialog1.Document.DefaultPageSettings.Margins.Bottom = 10

            ' The left and right margins keep the values from the dialog or the default page
            ' settings.
            LM = frmMain.PrintDialog1.Document.DefaultPageSettings.Margins.Left
            RM = frmMain.PrintDialog1.Document.DefaultPageSettings.Margins.Right
            TM = frmMain.PrintDialog1.Document.DefaultPageSettings.Margins.Top
            BM = frmMain.PrintDialog1.Document.DefaultPageSettings.Margins.Bottom
            Width = frmMain.PrintDialog1.Document.DefaultPageSettings.PaperSize.Width - LM - RM
            ' PaperSize and Margins share units, so this height is the paper height minus 20; for
            ' example a paper height of 1100 gives rpp = 1080.
            Height = frmMain.PrintDialog1.Document.DefaultPageSettings.PaperSize.Height - TM - BM
            rpp = Height 'net printable height
            ' Load_P_Data must run before Print, because Print raises the PrintPage events within
            ' the call and the handler reads the arrays and AryLines2Print that it fills.
            Load_P_Data()
            docToPrint.Print()
            ' The fonts made by Load_P_Data are released once the pages are printed.
            For Each PrintFont As Font In P_Data.P_font
                If PrintFont IsNot Nothing Then PrintFont.Dispose()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds the print table from the current text of frmMain's labels, group boxes and option
    ''' controls. Rows are 13 units apart and a gap of 26 separates sections. Cells that share a row
    ''' get the same y and different x positions. Where an optional block follows a row, that row
    ''' leaves y at its own position and the block adds its step before writing, so a skipped block
    ''' leaves no blank gap.
    ''' </summary>
    Private Sub Load_P_Data()
        ' All three fonts are Courier New, a fixed-width face, so the space padding below lines
        ' values up in columns. Each filled table slot refers to one of these three objects, which
        ' PrintDoc disposes after printing.
        Dim fontUnderline As New Font("Courier New", 9, FontStyle.Underline)
        Dim fontBold As New Font("Courier New", 9, FontStyle.Bold)
        Dim font As New Font("Courier New", 9, FontStyle.Regular)
        Dim y As Integer
        Dim x As Integer
        Dim LineCount As Integer
        ' The first row is drawn 30 units down; document_PrintPage uses the same 30 as the top
        ' offset on the following page.
        y = 30
        x = 0
        LineCount = 0

        ' ReDim without Preserve discards the previous job's table and gives 201 slots (indices 0
        ' to 200) per array, with unused P_y slots left at 0. With every optional block on, the
        ' table uses 61 entries (indices 0 to 60); with none of them, 46.
        ReDim P_Data.P_data(200)
        ReDim P_Data.P_font(200)
        ReDim P_Data.P_brush(200)
        ReDim P_Data.P_x(200)
        ReDim P_Data.P_y(200)

        P_Data.P_data(x) = UCase(frmMain.gbSumRadioID.Text) ' Radio ID
        P_Data.P_font(x) = fontBold
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        ' Label/value rows pad the label to 32 characters with Space so the value starts at column
        ' 33; "Model" is 5 characters long, giving 27 spaces. A label longer than 32 characters
        ' makes the count negative, and Space then raises ArgumentException.
        P_Data.P_data(x) = "Model" & Space(32 - (Len("Model"))) & Model ' model
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = "Serial Number" & Space(32 - (Len("Serial Number"))) & frmMain.lblSN2.Text ' serial number
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblFreqRange2.Text & Space(32 - (Len(frmMain.lblFreqRange2.Text))) & frmMain.lblFreqRange.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black 'frequency
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblConnector2.Text & Space(32 - (Len(frmMain.lblConnector2.Text))) & frmMain.lblConnector.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblMaxPow2.Text & Space(32 - (Len(frmMain.lblMaxPow2.Text))) & frmMain.lblMaxPow.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblSupplyVolts2.Text & Space(32 - (Len(frmMain.lblSupplyVolts2.Text))) & frmMain.lblSupplyVolts.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblFirmware2.Text & Space(32 - (Len(frmMain.lblFirmware2.Text))) & frmMain.lblFirmware.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        ' Today is turned into text with the current culture's short date format when
        ' concatenated.
        P_Data.P_data(x) = "Date Printed:" & Space(32 - (Len("Date Printed:"))) & Today
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        ' y moves by 26 and LineCount by 2 here, leaving one blank row before the FREQUENCIES
        ' heading. With y starting at 30, the date sits at 30 + 8*13 = 134 and the heading at 160.
        y = y + 26 'put space in
        LineCount = LineCount + 2 'count lines
        x = x + 1
        P_Data.P_data(x) = UCase("Frequencies:")
        P_Data.P_font(x) = fontBold
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        ' The three column headings share one y and are placed at x 10, 150 and 260; x advances
        ' between them, but y advances only after the third.
        P_Data.P_data(x) = "Channel"
        P_Data.P_font(x) = fontUnderline
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        x = x + 1
        P_Data.P_data(x) = "TX"
        P_Data.P_font(x) = fontUnderline
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 150
        x = x + 1
        P_Data.P_data(x) = "RX"
        P_Data.P_font(x) = fontUnderline
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 260
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        ' Channel rows use 14-character columns: the channel text, then the TX text padded to 14,
        ' then the RX text. A 4-character channel label gets 10 spaces. A channel or TX text
        ' longer than 14 characters makes Space fail in the same way as the 32-column rows.
        P_Data.P_data(x) = frmMain.lblFrCh1a.Text & Space(14 - (Len(frmMain.lblFrCh1a.Text))) & frmMain.lblTXFreq_1.Text & Space(14 - (Len(frmMain.lblTXFreq_1.Text))) & frmMain.lblRXFreq_1.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblFrCh2a.Text & Space(14 - (Len(frmMain.lblFrCh2a.Text))) & frmMain.lblTXFreq_2.Text & Space(14 - (Len(frmMain.lblTXFreq_2.Text))) & frmMain.lblRXFreq_2.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10

        y = y + 26 'put space in
        LineCount = LineCount + 2 'count lines
        x = x + 1
        P_Data.P_data(x) = UCase("Modem Settings:")
        P_Data.P_font(x) = fontBold
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblModemProtocol2.Text & Space(32 - (Len(frmMain.lblModemProtocol2.Text))) & frmMain.lblModemProtocol.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        ' When rbLowLatPro or rbStrProt is checked, no extra rows are added. Only rbRalredorProt
        ' adds the station ID, mask and timing rows.
        If (frmMain.rbLowLatPro.Checked Or frmMain.rbStrProt.Checked) Then
        ElseIf frmMain.rbRalredorProt.Checked Then  'show protocol data
            ' Every row in this branch is added only for the protocol option it tests. The
            ' acknowledgement rows inside it depend on chkAckReqd as well.
            y = y + 13
            LineCount = LineCount + 1 'count lines
            x = x + 1
            P_Data.P_data(x) = frmMain.lblSStationID2.Text & Space(32 - (Len(frmMain.lblSStationID2.Text))) & frmMain.lblSStationID.Text
            P_Data.P_font(x) = font
            P_Data.P_brush(x) = Brushes.Black
            P_Data.P_y(x) = y
            P_Data.P_x(x) = 10
            y = y + 13
            LineCount = LineCount + 1 'count lines
            x = x + 1
            P_Data.P_data(x) = frmMain.lblDDStationID2.Text & Space(32 - (Len(frmMain.lblDDStationID2.Text))) & frmMain.lblDDStationID.Text
            P_Data.P_font(x) = font
            P_Data.P_brush(x) = Brushes.Black
            P_Data.P_y(x) = y
            P_Data.P_x(x) = 10
            y = y + 13
            LineCount = LineCount + 1 'count lines
            x = x + 1
            P_Data.P_data(x) = frmMain.lblMask2.Text & Space(32 - (Len(frmMain.lblMask2.Text))) & frmMain.lblMask.Text
            P_Data.P_font(x) = font
            P_Data.P_brush(x) = Brushes.Black
            P_Data.P_y(x) = y
            P_Data.P_x(x) = 10

            ' The retry-limit and time-out rows appear only when chkAckReqd is checked inside this
            ' protocol branch, so that box changes nothing on the printout for the other
            ' protocols.
            If frmMain.chkAckReqd.Checked Then
                y = y + 13
                LineCount = LineCount + 1 'count lines
                x = x + 1
                P_Data.P_data(x) = frmMain.lblRP_MsgRtyLim2.Text & Space(32 - (Len(frmMain.lblRP_MsgRtyLim2.Text))) & frmMain.lblRP_MsgRtyLim.Text
                P_Data.P_font(x) = font
                P_Data.P_brush(x) = Brushes.Black
                P_Data.P_y(x) = y
                P_Data.P_x(x) = 10
                y = y + 13
                LineCount = LineCount + 1 'count lines
                x = x + 1
                P_Data.P_data(x) = frmMain.lblRP_TimeOutTime2.Text & Space(32 - (Len(frmMain.lblRP_TimeOutTime2.Text))) & frmMain.lblRP_TimeOutTime.Text
                P_Data.P_font(x) = font
                P_Data.P_brush(x) = Brushes.Black
                P_Data.P_y(x) = y
                P_Data.P_x(x) = 10
            End If
            y = y + 13
            LineCount = LineCount + 1 'count lines
            x = x + 1
            P_Data.P_data(x) = frmMain.lblRP_DeadCarBefrSymSync2.Text & Space(32 - (Len(frmMain.lblRP_DeadCarBefrSymSync2.Text))) & frmMain.lblRP_DeadCarBefrSymSync.Text
            P_Data.P_font(x) = font
            P_Data.P_brush(x) = Brushes.Black
            P_Data.P_y(x) = y
            P_Data.P_x(x) = 10
            y = y + 13
            LineCount = LineCount + 1 'count lines
            x = x + 1
            P_Data.P_data(x) = frmMain.lblRP_PartPacketTimeOut2.Text & Space(32 - (Len(frmMain.lblRP_PartPacketTimeOut2.Text))) & frmMain.lblRP_PartPacketTimeOut.Text
            P_Data.P_font(x) = font
            P_Data.P_brush(x) = Brushes.Black
            P_Data.P_y(x) = y
            P_Data.P_x(x) = 10

        End If
        y = y + 26 'put space in
        LineCount = LineCount + 2 'count lines
        x = x + 1
        ' Group box captions become bold headings in capitals through UCase. The Per Channel
        ' Values heading further down is used as written, with a trailing space added.
        P_Data.P_data(x) = UCase(frmMain.gbSumGenSet.Text)
        P_Data.P_font(x) = fontBold
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblFloCntl2.Text & Space(32 - (Len(frmMain.lblFloCntl2.Text))) & frmMain.lblFloCntl.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblUart2.Text & Space(32 - (Len(frmMain.lblUart2.Text))) & frmMain.lblUart.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        ' AudioModel adds 8 rows in all: pre-emphasis and de-emphasis here, squelch and
        ' carrier-detect after the BCLO row, and four gain and squelch rows under the alignment
        ' heading.
        If (AudioModel) Then
            y = y + 13
            LineCount = LineCount + 1 'count lines
            x = x + 1
            P_Data.P_data(x) = frmMain.lblTXPreEmph2.Text & Space(32 - (Len(frmMain.lblTXPreEmph2.Text))) & frmMain.lblTXPreEmph.Text
            P_Data.P_font(x) = font
            P_Data.P_brush(x) = Brushes.Black
            P_Data.P_y(x) = y
            P_Data.P_x(x) = 10
            y = y + 13
            LineCount = LineCount + 1 'count lines
            x = x + 1
            P_Data.P_data(x) = frmMain.lblRXDeEmph2.Text & Space(32 - (Len(frmMain.lblRXDeEmph2.Text))) & frmMain.lblRXDeEmph.Text
            P_Data.P_font(x) = font
            P_Data.P_brush(x) = Brushes.Black
            P_Data.P_y(x) = y
            P_Data.P_x(x) = 10
        End If
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        ' The BCLO row prints for every model, between the two AudioModel blocks, so its y depends
        ' on whether the first block was added.
        P_Data.P_data(x) = frmMain.BCLO_2.Text & Space(32 - (Len(frmMain.BCLO_2.Text))) & frmMain.BCLO_.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        If AudioModel Then
            y = y + 13
            LineCount = LineCount + 1 'count lines
            x = x + 1
            P_Data.P_data(x) = frmMain.lblSqEn2.Text & Space(32 - (Len(frmMain.lblSqEn2.Text))) & frmMain.lblSqEn.Text
            P_Data.P_font(x) = font
            P_Data.P_brush(x) = Brushes.Black
            P_Data.P_y(x) = y
            P_Data.P_x(x) = 10
            y = y + 13
            LineCount = LineCount + 1 'count lines
            x = x + 1
            P_Data.P_data(x) = frmMain.lblCarDetPolOut2.Text & Space(32 - (Len(frmMain.lblCarDetPolOut2.Text))) & frmMain.lblCarDetPolOut.Text
            P_Data.P_font(x) = font
            P_Data.P_brush(x) = Brushes.Black
            P_Data.P_y(x) = y
            P_Data.P_x(x) = 10
        End If
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblTXTimer2.Text & Space(32 - (Len(frmMain.lblTXTimer2.Text))) & frmMain.lblTXTimer.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblRNET2.Text & Space(32 - (Len(frmMain.lblRNET2.Text))) & frmMain.lblRNET.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblPTT_Pol2.Text & Space(32 - (Len(frmMain.lblPTT_Pol2.Text))) & frmMain.lblPTT_Pol.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblGreenLed2.Text & Space(32 - (Len(frmMain.lblGreenLed2.Text))) & frmMain.lblGreenLed.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblRedLed2.Text & Space(32 - (Len(frmMain.lblRedLed2.Text))) & frmMain.lblRedLed.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10

        y = y + 26 'put space in
        LineCount = LineCount + 2 'count lines
        x = x + 1
        P_Data.P_data(x) = UCase(frmMain.gbAlignment.Text)  ' Alignment box Header
        P_Data.P_font(x) = fontBold
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        If AudioModel Then
            y = y + 13
            LineCount = LineCount + 1 'count lines
            x = x + 1
            P_Data.P_data(x) = frmMain.lblTXGN3.Text & Space(32 - (Len(frmMain.lblTXGN3.Text))) & frmMain.lblTXGN2.Text
            P_Data.P_font(x) = font
            P_Data.P_brush(x) = Brushes.Black
            P_Data.P_y(x) = y
            P_Data.P_x(x) = 10
            y = y + 13
            LineCount = LineCount + 1 'count lines
            x = x + 1
            P_Data.P_data(x) = frmMain.lblRXGN3.Text & Space(32 - (Len(frmMain.lblRXGN3.Text))) & frmMain.lblRXGN2.Text
            P_Data.P_font(x) = font
            P_Data.P_brush(x) = Brushes.Black
            P_Data.P_y(x) = y
            P_Data.P_x(x) = 10
            y = y + 13
            LineCount = LineCount + 1 'count lines
            x = x + 1
            P_Data.P_data(x) = frmMain.lblHiSq3.Text & Space(32 - (Len(frmMain.lblHiSq3.Text))) & frmMain.lblHiSq2.Text
            P_Data.P_font(x) = font
            P_Data.P_brush(x) = Brushes.Black
            P_Data.P_y(x) = y
            P_Data.P_x(x) = 10
            y = y + 13
            LineCount = LineCount + 1 'count lines
            x = x + 1
            P_Data.P_data(x) = frmMain.lblLoSqSet3.Text & Space(32 - (Len(frmMain.lblLoSqSet3.Text))) & frmMain.lblLoSqSet2.Text
            P_Data.P_font(x) = font
            P_Data.P_brush(x) = Brushes.Black
            P_Data.P_y(x) = y
            P_Data.P_x(x) = 10
        End If
        ' These four alignment rows print for every model, after the optional audio alignment
        ' rows.
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblTXFreq3.Text & Space(32 - (Len(frmMain.lblTXFreq3.Text))) & frmMain.lblTXFreq2.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblRXFreq3.Text & Space(32 - (Len(frmMain.lblRXFreq3.Text))) & frmMain.lblRXFreq2.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblData_RX_Gain3.Text & Space(32 - (Len(frmMain.lblData_RX_Gain3.Text))) & frmMain.lblData_RX_Gain2.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblData_RX_Offset3.Text & Space(32 - (Len(frmMain.lblData_RX_Offset3.Text))) & frmMain.lblData_RX_Offset2.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10

        y = y + 26 'put space in
        LineCount = LineCount + 2 'count lines
        x = x + 1

        P_Data.P_data(x) = frmMain.gbSumPerChVal.Text & " " ' Per Channel Values
        P_Data.P_font(x) = fontBold
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        ' The per-channel block is a grid: two column headings at x 120 and 240, then four rows of
        ' three cells at x 10, 145 and 265, each row sharing one y.
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblSumPerChVal1.Text
        P_Data.P_font(x) = fontUnderline
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 120
        x = x + 1
        P_Data.P_data(x) = frmMain.lblSumPerChVal2.Text
        P_Data.P_font(x) = fontUnderline
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 240
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblDevCh.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        x = x + 1
        P_Data.P_data(x) = frmMain.lblDevCh1.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 145
        x = x + 1
        P_Data.P_data(x) = frmMain.lblDevCh2.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 265
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblMODBALCh.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        x = x + 1
        P_Data.P_data(x) = frmMain.lblMODBALCh1.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 145
        x = x + 1
        P_Data.P_data(x) = frmMain.lblMODBALCh2.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 265
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblPWRLCh0.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        x = x + 1
        P_Data.P_data(x) = frmMain.lblPWRLCh1.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 145
        x = x + 1
        P_Data.P_data(x) = frmMain.lblPWRLCh2.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 265
        y = y + 13
        LineCount = LineCount + 1 'count lines
        x = x + 1
        P_Data.P_data(x) = frmMain.lblPWRHCh.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 10
        x = x + 1
        P_Data.P_data(x) = frmMain.lblPWRHCh1.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 145
        x = x + 1
        P_Data.P_data(x) = frmMain.lblPWRHCh2.Text
        P_Data.P_font(x) = font
        P_Data.P_brush(x) = Brushes.Black
        P_Data.P_y(x) = y
        P_Data.P_x(x) = 265
        ' Stores the last written index; the smallest table, with no optional blocks, ends here
        ' with x = 45.
        AryLines2Print = x
    End Sub

    ''' <summary>
    ''' Draws the table across pages. x and y are Static, so they survive between the PrintPage
    ''' calls of one job, and the handler returns early with HasMorePages set when a page is full.
    ''' While y is at most rpp, entries are drawn at their stored positions on the first page. Once
    ''' y passes rpp, every remaining entry is drawn moved up by rpp and then down by 30.
    ''' </summary>
    Private Sub document_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles docToPrint.PrintPage
        Static x As Integer = 0
        Static y As Integer = 0
        ' The bound includes AryLines2Print itself because it is an index, not a count.
        Do While x <= AryLines2Print
            ' y > rpp means the page break has already been taken. For example, with rpp = 1080,
            ' an entry stored at y 1120 is drawn at 1120 - 1080 + 30 = 70.
            If (y > rpp) Then
                e.Graphics.DrawString(P_Data.P_data(x), P_Data.P_font(x), P_Data.P_brush(x), P_Data.P_x(x), P_Data.P_y(x) - rpp + 30)
                y = P_Data.P_y(x)
            Else
                e.Graphics.DrawString(P_Data.P_data(x), P_Data.P_font(x), P_Data.P_brush(x), P_Data.P_x(x), P_Data.P_y(x))
                ' Looks ahead at the next entry's y to decide whether it still fits. Cells of one
                ' row share a y, so the page never breaks inside a row. For the last entry this
                ' reads the slot after it, which holds 0 from the ReDim, so the job ends with
                ' HasMorePages False.
                y = P_Data.P_y(x + 1)
                If y > rpp Then
                    ' Setting HasMorePages and returning makes the print controller raise
                    ' PrintPage again for a new page. x is advanced first so the next call starts
                    ' at the entry that did not fit, and since y now exceeds rpp, that call takes
                    ' the shifted branch.
                    e.HasMorePages = True
                    x = x + 1
                    Exit Sub 'do next page
                Else
                    e.HasMorePages = False
                End If
            End If
            x = x + 1
        Loop
        ' This is reached only after the last entry has been drawn. It resets x and y so that the
        ' next print job starts from slot 0 on a fresh page.
        x = 0
        y = 0
    End Sub
End Module
