' Builds a PDF report of the joint records shown in DataGridView1 with PdfSharp and saves it to
' disk. GenerateReport first draws a summary page with a resource background, heading text, images
' of Chart1 and Chart2, joint totals and a line for each error code flagged in ErrorArray. It then
' adds landscape pages, each holding up to NumberOfJoints joints as blocks of orange heading cells
' and grey value cells, and moves ToolStripProgressBar1 forward as it goes. ErrorCount,
' ErrorArray, NumberOfJoints, LastFilePath and LastFileName are read as form state and never
' computed here. The file is written either to a generated per-report folder or to a path picked
' in a save dialog, chosen by My.Settings.EnableSmartSave.
Imports System.IO
Imports System.IO.Ports
Imports System.Drawing
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class Form1
    Inherits Form


    ''' <summary>
    ''' Takes no parameters and returns nothing. It reads the grid, both charts, the status label
    ''' and the form-level counters exactly as they stand when called, so the data must already be
    ''' loaded. The only result is a saved PDF file.
    ''' </summary>
    Public Sub GenerateReport()

        ' An empty grid skips the whole report. This also guards the later reads of Rows(0) for
        ' the file name. The Else branch at the end only shows a message.
        If DataGridView1.Rows.Count > 0 Then
            ' The wait cursor stays on through layout and saving. It is set back to the default,
            ' together with the progress bar, after the save step.
            Cursor = Cursors.WaitCursor


            ' One document collects the summary page and every table page. It stays in memory
            ' until one of the save branches writes it out.
            Dim document As PdfSharp.Pdf.PdfDocument = New PdfSharp.Pdf.PdfDocument
            document.Info.Title = "RalroTix Report"
            ' Unicode encoding lets characters outside the single-byte ANSI range be drawn. Every
            ' XFont below is built with these same options.
            Dim options As PdfSharp.Drawing.XPdfFontOptions = New PdfSharp.Drawing.XPdfFontOptions(PdfSharp.Pdf.PdfFontEncoding.Unicode, PdfSharp.Pdf.PdfFontEmbedding.Default)
            ' The first page keeps the library's default size and orientation and becomes the
            ' summary page. Its height is also used later to size the table columns of the
            ' landscape pages.
            Dim page As PdfSharp.Pdf.PdfPage = document.AddPage
            ' graph draws on the summary page now. Inside the page loop it is disposed and
            ' replaced for each new page.
            Dim graph As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page)

            'Add background color
            Dim background As New MemoryStream()
            ' The resource image is written to a memory stream as PNG so XImage can load it from a
            ' stream. Both the XImage and the stream are disposed as soon as the image has been
            ' drawn at the page origin.
            My.Resources.Print_Doc_Background.Save(background, Imaging.ImageFormat.Png)
            Dim backgroundImage As PdfSharp.Drawing.XImage = PdfSharp.Drawing.XImage.FromStream(background)
            graph.DrawImage(backgroundImage, 0, 0)
            backgroundImage.Dispose()
            background.Dispose()
            ' A light grey frame is stroked over the full page bounds with a pen about 3.14 points
            ' wide. The stroke is centred on the page edge, so about 1.57 points of it shows.
            Dim pen As PdfSharp.Drawing.XPen = New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColors.LightGray, Math.PI)
            graph.DrawRectangle(pen, 0, 0, page.Width, page.Height)

            'Heading Title and fonts
            Dim font As PdfSharp.Drawing.XFont = New PdfSharp.Drawing.XFont("Verdana", 20, PdfSharp.Drawing.XFontStyle.Bold, options)
            ' A zero-size rectangle with Center format centres the text on a single point, here
            ' the middle of the page width at 140 points down. Later labels use the same zero-size
            ' trick with TopLeft or TopCenter, so the point becomes the text's top left or top
            ' middle.
            graph.DrawString("RalroTix Report", font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(page.Width.Value / 2, 140, 0, 0), PdfSharp.Drawing.XStringFormats.Center)
            font = New PdfSharp.Drawing.XFont("Verdana", 10, PdfSharp.Drawing.XFontStyle.Bold, options)
            graph.DrawString(My.Resources.File_and_Report_Information, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(20, 200, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            font = New PdfSharp.Drawing.XFont("Verdana", 8, PdfSharp.Drawing.XFontStyle.Regular, options)
            ' The "f" format gives the current culture's long date with short time, so the printed
            ' timestamp differs by locale.
            graph.DrawString(My.Resources.Report_Generated & Format(Now(), "f"), font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(20, 220, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            ' The resource prefix is followed by the machine name, a ">" and the user name.
            graph.DrawString(My.Resources.PC_User_Information & Environment.MachineName + ">" + Environment.UserName, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(20, 235, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            ' The status bar text is copied into the report as it reads at the moment of the call.
            graph.DrawString(ToolStripStatusLabel1.Text, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(20, 250, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            font = New PdfSharp.Drawing.XFont("Verdana", 10, PdfSharp.Drawing.XFontStyle.Bold, options)
            ' ChartCenter is the middle of the Chart1 image as drawn below. The image starts at x
            ' 70 and is Chart1.Width wide, so its centre is 70 plus half the width; with a width
            ' of 200 the title sits at 170.
            Dim ChartCenter As Double = (Chart1.Width / 2) + 70
            ' Chart2 is drawn at x 300 and scaled by 1 / 1.5, and half of Width / 1.5 is Width /
            ' 3. With a width of 300 the image is 200 wide and its title is centred at 300 + 100 =
            ' 400. Changing either DrawImage call needs the matching centre changed too.
            Dim ChartCenter2 As Double = (Chart2.Width / 3) + 300
            graph.DrawString(My.Resources.Performance_Analysis, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ChartCenter, 300, 0, 0), PdfSharp.Drawing.XStringFormats.TopCenter)
            graph.DrawString(My.Resources.Error_Analysis, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(ChartCenter2, 300, 0, 0), PdfSharp.Drawing.XStringFormats.TopCenter)


            'Creating Chat and Converting Into Image'
            Dim ms As New System.IO.MemoryStream()
            ' The chart is rendered to PNG in memory and drawn at its pixel width and height taken
            ' as points, starting at y 320 just under the titles. The image and stream are
            ' released right after drawing.
            Chart1.SaveImage(ms, DataVisualization.Charting.ChartImageFormat.Png)
            Dim image1 As PdfSharp.Drawing.XImage = PdfSharp.Drawing.XImage.FromStream(ms)
            graph.DrawImage(image1, 70, 320, Chart1.Width, Chart1.Height)
            image1.Dispose()
            ms.Dispose()

            'Creating Chat and Converting Into Image'
            Dim ms2 As New System.IO.MemoryStream()
            ' Chart2 is drawn at two thirds of its control size, starting at x 300 beside Chart1.
            Chart2.SaveImage(ms2, DataVisualization.Charting.ChartImageFormat.Png)
            Dim image2 As PdfSharp.Drawing.XImage = PdfSharp.Drawing.XImage.FromStream(ms2)
            graph.DrawImage(image2, 300, 320, Chart2.Width / 1.5, Chart2.Height / 1.5)
            image2.Dispose()
            ms2.Dispose()

            font = New PdfSharp.Drawing.XFont("Verdana", 10, PdfSharp.Drawing.XFontStyle.Bold, options)
            graph.DrawString(My.Resources.Joint_Analysis, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(20, 485, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            font = New PdfSharp.Drawing.XFont("Verdana", 8, PdfSharp.Drawing.XFontStyle.Regular, options)
            ' The totals come straight from the grid row count and the ErrorCount field. The
            ' no-error figure is the difference between them, so 40 rows with ErrorCount 3 prints
            ' 37.
            graph.DrawString(My.Resources.Total_Number_of_Joints & DataGridView1.Rows.Count.ToString, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(20, 505, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            graph.DrawString(My.Resources.Total_Number_of_Joints_With_Er & ErrorCount.ToString, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(20, 520, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            graph.DrawString(My.Resources.Total_Number_of_Joints_No_Erro & (DataGridView1.Rows.Count - ErrorCount), font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(20, 535, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)

            'Error Texts
            Dim StrErr(127) As String
            ' StrErr maps an error code to its display text by array index, with 128 slots for
            ' codes 0 to 127. Codes whose text resource is Error_Undefined still get a slot. Slots
            ' never assigned, such as 53 to 72, stay Nothing and concatenate as an empty string
            ' after the code number.
            StrErr(0) = My.Resources.Weld_Ok
            StrErr(1) = My.Resources.Stuck_button_on_start_up
            StrErr(2) = My.Resources.Output_fault_before_weld_start
            StrErr(3) = My.Resources.Toroid_thermal_switch_tripped
            StrErr(4) = My.Resources.No_calibration
            StrErr(5) = My.Resources.Case_temperature_sensor_failt_
            StrErr(6) = My.Resources.Case_temperature_out_of_limits
            StrErr(7) = My.Resources.Ambient_temperature_less_than_
            StrErr(8) = My.Resources.Ambient_temperature_more_than_
            StrErr(9) = My.Resources.Error_Undefined
            StrErr(10) = My.Resources.Low_supply_frequency_40Hz
            StrErr(11) = My.Resources.High_supply_frequency_70Hz
            StrErr(12) = My.Resources.High_supply_voltage_140V
            StrErr(13) = My.Resources.Low_supply_voltage_95V
            StrErr(14) = My.Resources.Relay_failed_to_latch_on_weld_
            StrErr(15) = My.Resources.Error_Undefined
            StrErr(16) = My.Resources.Error_Undefined
            StrErr(17) = My.Resources.Error_Undefined
            StrErr(18) = My.Resources.Error_Undefined
            StrErr(19) = My.Resources.Triac_short_circuit
            StrErr(20) = My.Resources.Low_output_volts_1_25
            StrErr(21) = My.Resources.High_output_volts_1_25
            StrErr(22) = My.Resources.Excess_output_volts_6_25
            StrErr(23) = My.Resources.Low_output_current_2_5A
            StrErr(24) = My.Resources.Shorted_turn_detected_in_fitti
            StrErr(25) = My.Resources.User_stop_button_pressed
            StrErr(26) = My.Resources.Relay_unlatched
            StrErr(27) = My.Resources.Fitting_open_circuit
            StrErr(28) = My.Resources.Error_Undefined
            StrErr(29) = My.Resources.Error_Undefined
            StrErr(30) = My.Resources.Barcode_mode_No_fitting_connec
            StrErr(31) = My.Resources.Barcode_mode_Ohms_error
            StrErr(32) = My.Resources.Error_Undefined
            StrErr(33) = My.Resources.Error_Undefined
            StrErr(34) = My.Resources.Fitting_resistance_too_low
            StrErr(35) = My.Resources.Fitting_diameter_too_big
            StrErr(36) = My.Resources.Error_Undefined
            StrErr(37) = My.Resources.Error_Undefined
            StrErr(38) = My.Resources.Error_Undefined
            StrErr(39) = My.Resources.Error_Undefined
            StrErr(40) = My.Resources.Barcode_invalid_Temperature_co
            StrErr(41) = My.Resources.Barcode_invalid_Resistance_coe
            StrErr(42) = My.Resources.Barcode_invalid_Welding_voltag
            StrErr(43) = My.Resources.Barcode_invalid_Regulation_mod
            StrErr(44) = My.Resources.Barcode_invalid_Fitting_size
            StrErr(45) = My.Resources.Barcode_invalid_Cooling_time
            StrErr(46) = My.Resources.Barcode_invalid_Fusion_cycle_t
            StrErr(47) = My.Resources.Barcode_invalid_Energy_correct
            StrErr(48) = My.Resources.Barcode_invalid_Component_type
            StrErr(49) = My.Resources.Barcode_invalid_Check_digit
            StrErr(50) = My.Resources.USB_memory_Disk_full
            StrErr(51) = My.Resources.USB_memory_File_allocation_tab
            StrErr(52) = My.Resources.USB_memory_File_not_found
            ' Past code 52, only a few scattered codes get text, each from its own resource
            ' string.
            StrErr(73) = My.Resources.Error_73_Exp_Text
            StrErr(74) = My.Resources.Error_74_Exp_Text
            StrErr(75) = My.Resources.Error_75_Exp_Text
            StrErr(81) = My.Resources.Error_81_Exp_Text
            StrErr(82) = My.Resources.Error_82_Exp_Text
            StrErr(83) = My.Resources.Error_83_Exp_Text
            StrErr(99) = My.Resources.Error_99_Exp_Text
            StrErr(112) = My.Resources.Error_112_Exp_Text
            StrErr(127) = My.Resources.Power_Off_Failure

            font = New PdfSharp.Drawing.XFont("Verdana", 10, PdfSharp.Drawing.XFontStyle.Bold, options)
            graph.DrawString(My.Resources.Reported_Errors, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(20, 555, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            font = New PdfSharp.Drawing.XFont("Verdana", 8, PdfSharp.Drawing.XFontStyle.Regular, options)
            ' ym is the y position of the next error line. It starts 20 points under the Reported
            ' Errors heading and moves down 15 points per printed code.
            Dim ym As Double = 575

            ' Index 0, the weld-OK code, is never listed. Each later code whose ErrorArray entry
            ' is above zero gets one line with its number and StrErr text, in code order; entries
            ' of zero are skipped. With entries above zero at codes 19 and 27, two lines are drawn
            ' at y 575 and 590. The line shows the code, not the entry's value.
            For i = 1 To ErrorArray.Length - 1
                If ErrorArray(i) > 0 Then
                    graph.DrawString(My.Resources.Error0 & i & " " & StrErr(i), font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect(20, ym, 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
                    ym = ym + 15
                End If
            Next

            ' This formatter is bound to the summary page's graphics and draws nothing there. Each
            ' table page replaces it with one bound to that page's graphics.
            Dim tf2 As New PdfSharp.Drawing.Layout.XTextFormatter(graph)

            ' The / operator divides as Double, so a partial last page is counted. For example, 25
            ' rows with NumberOfJoints 10 gives 2.5, rounded up to 3 pages. With NumberOfJoints at
            ' zero the division gives infinity, and the conversion to Integer throws
            ' OverflowException.
            Dim PageCount As Integer = Math.Ceiling(DataGridView1.Rows.Count / NumberOfJoints)
            ' irow is the next grid row to print and carries over from page to page. JointCount
            ' counts joints placed on the current page, and MaxRows bounds the row loop.
            Dim MaxRows As Integer = DataGridView1.Rows.Count
            Dim irow As Integer = 0
            Dim JointCount As Integer = 0

            ' xk and yk are the top-left corner of the next cell, in points from the page's top
            ' left. Each row of cells starts at x 10 and each page at y 10.
            Dim yk = 10
            Dim xk = 10
            ' The table is eleven columns wide. Their width comes from the first page's height,
            ' which is the width of a landscape page of the same size, less 10 points each side.
            ' For a page 842 points tall, 822 / 11 is about 74.7, which the Integer assignment
            ' rounds to 75.
            Dim WidthK As Integer = (page.Height.Value - 20) / 11
            ' Cell borders use 1 point.
            Dim pen2 As PdfSharp.Drawing.XPen = New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColors.Gray, 1)

            'This is to stop more than 500 Pages
            If PageCount > 500 Then
                ' With the cap, only the first 500 × NumberOfJoints rows are printed and a message
                ' box is shown; later grid rows are left out of the PDF.
                PageCount = 500
                MsgBox(My.Resources.Maximum_of_501_pages, vbOKOnly + vbInformation)
            End If

            For i = 1 To PageCount
                ' Goes from 100 / PageCount up to exactly 100 on the last page, so it stays within
                ' the bar's 0 to 100 range. With 3 pages it shows 33, 67 and 100.
                ToolStripProgressBar1.Value = (100 / PageCount) * i
                ' Each table page follows the summary page and is switched to landscape, so its
                ' width equals the first page's height used for WidthK.
                page = document.AddPage
                page.Orientation = PdfSharp.PageOrientation.Landscape
                ' The previous page's XGraphics is disposed before one is opened for the new page.
                ' tf2 is rebuilt because an XTextFormatter stays tied to the graphics it was
                ' created with.
                graph.Dispose()
                graph = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
                tf2 = New PdfSharp.Drawing.Layout.XTextFormatter(graph)
                ' Center alignment centres each cell's text horizontally inside its rectangle. The
                ' TopLeft format passed to every tf2.DrawString call is the only layout
                ' XTextFormatter accepts, so text always starts at the top of the cell.
                tf2.Alignment = PdfSharp.Drawing.Layout.XParagraphAlignment.Center

                ' rownum itself is never read; irow advances in step with it and is used for every
                ' cell lookup. The loop ends at the last grid row, or earlier through Exit For
                ' once the page holds NumberOfJoints joints. The next page then resumes at irow.
                For rownum = irow To MaxRows - 1

                    'Headings for each Column
                    font = New PdfSharp.Drawing.XFont("Verdana", 8, PdfSharp.Drawing.XFontStyle.Bold, options)
                    ' Each joint is a block of six 25-point rows: headings and values for three
                    ' groups of fields. Every cell is drawn fill first, then the grey 1-point
                    ' border, then text, so border and text lie on top of the fill.
                    Dim CellText As String
                    CellText = My.Resources.Weld_Number
                    Dim rect1 As PdfSharp.Drawing.XRect = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    ' After each cell, xk moves right by one column width. The last cell of a row
                    ' instead resets xk to 10 and moves yk down 25.
                    xk = xk + WidthK

                    CellText = My.Resources.Serial_Number
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Weld_Date
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Weld_Time
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Error_Code
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Expected_Time
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Actual_Time
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Cool_Time
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Actual_Voltage
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Fitting_Resistance
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Welding_Energy
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    ' The eleventh heading ends the row, so xk is reset rather than advanced.
                    xk = 10
                    yk = yk + 25

                    'Content for each Grid Cell
                    font = New PdfSharp.Drawing.XFont("Verdana", 8, PdfSharp.Drawing.XFontStyle.Regular, options)

                    ' Cell values reach the String by implicit conversion, so numbers print in
                    ' their default culture form. This value row takes grid columns 0 to 4, 9 to
                    ' 13 and 15, in that order, under the eleven headings above. Columns 5 to 8
                    ' and 14 are not printed.
                    CellText = DataGridView1.Rows(irow).Cells(0).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(1).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    ' Date values are printed with the current culture's short-date pattern; any
                    ' other value type is printed with its ToString, and an empty cell as nothing.
                    Dim DateValue As Object = DataGridView1.Rows(irow).Cells(2).Value
                    If TypeOf DateValue Is Date Then
                        CellText = CDate(DateValue).ToString("d")
                    Else
                        CellText = Convert.ToString(DateValue)
                    End If
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(3).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    ' Column 4, shown under the Error Code heading, is also the value the status
                    ' cell at the end of the block compares with 0.
                    CellText = DataGridView1.Rows(irow).Cells(4).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(9).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(10).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(11).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(12).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(13).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(15).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)

                    xk = 10
                    yk = yk + 25

                    'Next Line
                    font = New PdfSharp.Drawing.XFont("Verdana", 8, PdfSharp.Drawing.XFontStyle.Bold, options)
                    ' The second group has nine single-width headings plus a double-width Welding
                    ' Barcode heading, so this row also spans eleven column widths.
                    CellText = My.Resources.Operator_Name
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Operator_Number
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Job_Location
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Job_Reference
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Pipe_Scraped
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Pipe_Clamped
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Fitting_Manufacturer
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Fitting_Type
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Fitting_Diameter
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Welding_Barcode
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK * 2, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    ' This advance is overwritten by the reset on the next line, so the
                    ' double-width cell needs no double step.
                    xk = xk + WidthK
                    xk = 10
                    yk = yk + 25

                    font = New PdfSharp.Drawing.XFont("Verdana", 8, PdfSharp.Drawing.XFontStyle.Regular, options)

                    ' Values for the second group come from grid columns 16 to 24, then column 26
                    ' in the double-width barcode cell. Column 25 is printed later, in the third
                    ' group.
                    CellText = DataGridView1.Rows(irow).Cells(16).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(17).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(18).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(19).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(20).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(21).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(22).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(23).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(24).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = DataGridView1.Rows(irow).Cells(26).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK * 2, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK
                    xk = 10
                    yk = yk + 25

                    'Next Line
                    font = New PdfSharp.Drawing.XFont("Verdana", 8, PdfSharp.Drawing.XFontStyle.Bold, options)
                    ' The third group has three double-width traceability headings, then ambient
                    ' temperature and weld status at one column each. That is eight column widths
                    ' in total, narrower than the two groups above.
                    CellText = My.Resources.Traceability_1
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK * 2, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK * 2

                    CellText = My.Resources.Traceability_2
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK * 2, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK * 2

                    CellText = My.Resources.Traceability_3
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK * 2, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK * 2

                    CellText = My.Resources.Ambient_Temperature
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK

                    CellText = My.Resources.Weld_Status
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.Orange, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = 10
                    yk = yk + 25

                    'Next Line
                    font = New PdfSharp.Drawing.XFont("Verdana", 8, PdfSharp.Drawing.XFontStyle.Regular, options)
                    ' The traceability values come from columns 27, 28 and 29, and the ambient
                    ' temperature value from column 25.
                    CellText = DataGridView1.Rows(irow).Cells(27).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK * 2, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK * 2

                    CellText = DataGridView1.Rows(irow).Cells(28).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK * 2, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK * 2

                    CellText = DataGridView1.Rows(irow).Cells(29).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK * 2, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK * 2

                    CellText = DataGridView1.Rows(irow).Cells(25).Value
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.LightGray, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    tf2.DrawString(CellText, font, PdfSharp.Drawing.XBrushes.Black, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    xk = xk + WidthK


                    ' The status cell takes the eighth column position under the Weld Status
                    ' heading, with a white fill and a 12-point bold font.
                    font = New PdfSharp.Drawing.XFont("Verdana", 12, PdfSharp.Drawing.XFontStyle.Bold, options)
                    rect1 = New PdfSharp.Drawing.XRect(xk, yk, WidthK, 25)
                    graph.DrawRectangle(PdfSharp.Drawing.XBrushes.White, rect1)
                    graph.DrawRectangle(pen2, rect1)
                    ' The comparison is late bound on the cell's Object value. Any value that
                    ' compares equal to 0 draws a green OK; every other value draws a red FAIL.
                    If DataGridView1.Rows(irow).Cells(4).Value = 0 Then
                        tf2.DrawString(My.Resources.OK0, font, PdfSharp.Drawing.XBrushes.Green, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    Else
                        tf2.DrawString(My.Resources.FAIL, font, PdfSharp.Drawing.XBrushes.Red, rect1, PdfSharp.Drawing.XStringFormats.TopLeft)
                    End If

                    xk = 10
                    yk = yk + 25

                    ' Each joint takes six 25-point rows plus a 30-point gap, 180 points in all.
                    ' The second joint on a page therefore starts at y 190 and the third at 370.
                    JointCount = JointCount + 1
                    irow = irow + 1
                    yk = yk + 30
                    ' When the page is full, the counter is reset and the row loop is left. irow
                    ' already points at the first row for the next page.
                    If JointCount = NumberOfJoints Then
                        JointCount = 0
                        Exit For
                    End If
                Next
                yk = 10
                ' The cell corner is reset for the next page. The page number below uses the last
                ' font set, which is the 12-point bold status font once any joint has been drawn.
                ' It shows i + 1 because the summary page is page 1, so the first table page reads
                ' 2. It sits 20 points left of centre and 20 points above the bottom edge.
                xk = 10
                'Page Numbering
                graph.DrawString(My.Resources.Page & i + 1, font, PdfSharp.Drawing.XBrushes.Black, New PdfSharp.Drawing.XRect((page.Width.Value / 2) - 20, (page.Height.Value - 20), 0, 0), PdfSharp.Drawing.XStringFormats.TopLeft)
            Next

            'Save Files
            If My.Settings.EnableSmartSave Then

                'Enable Smart Save
                Dim SDefaultLocation As String = My.Settings.DefaultLocation
                ' SFolderName is the fixed name of the optional shared folder level.
                Dim SFolderName As String = "RalroTix"
                ' The name is the first grid row's column 1 value, an underscore, then a stamp of
                ' two-digit day, month, year, hour, minute and second. "hh" is the 12-hour clock.
                ' The same name is used for the per-report folder and the PDF file.
                Dim SFileName As String = DataGridView1.Rows(0).Cells(1).Value.ToString & "_" & Format(Now(), "ddMMyyhhmmss")

                ' CreateSmartFolder places an extra "RalroTix" level between the default
                ' location and the per-report folder.
                If My.Settings.CreateSmartFolder Then
                    If Not Directory.Exists(SDefaultLocation & "\" & SFolderName) Then
                        Directory.CreateDirectory(SDefaultLocation & "\" & SFolderName)
                    End If
                    ' Both branches end the folder path with a backslash, so the PDF path is built
                    ' by appending the file name directly.
                    SDefaultLocation = SDefaultLocation & "\" & SFolderName & "\" & SFileName & "\"
                Else
                    SDefaultLocation = SDefaultLocation & "\" & SFileName & "\"
                End If

                ' CreateDirectory also creates any missing parent folders and does nothing when
                ' the folder already exists.
                Directory.CreateDirectory(SDefaultLocation)

                ' In Visual Basic, comparing a String with Nothing using = is also true for an
                ' empty string. So the source file is copied only when LastFilePath holds text,
                ' and it is copied into the report folder under LastFileName.
                If My.Settings.CopySourceFile Then
                    If Not (LastFilePath = Nothing) Then
                        My.Computer.FileSystem.CopyFile(LastFilePath, SDefaultLocation & "\" & LastFileName)
                    End If
                End If


                ' The PDF is written into the per-report folder, and the same path is then passed
                ' to Document_Open.Start.
                document.Save(SDefaultLocation & SFileName & ".pdf")
                Document_Open.Start(SDefaultLocation & SFileName & ".pdf")

            Else
                'Simple Save
                Dim DialogSave As New SaveFileDialog
                ' The dialog proposes the same serial-and-timestamp name as the smart save path.
                ' "pdf" is appended when the user types no extension.
                DialogSave.FileName = DataGridView1.Rows(0).Cells(1).Value.ToString & "_" & Format(Now(), "ddMMyyhhmmss")
                DialogSave.DefaultExt = "pdf"

                ' The filter limits the listing to .pdf files.
                DialogSave.Filter = "PDF Files (*.pdf*)|*.pdf"


                ' Cancelling the dialog saves nothing, and the built document is dropped.
                If DialogSave.ShowDialog() = DialogResult.OK Then
                    document.Save(DialogSave.FileName)
                    Document_Open.Start(DialogSave.FileName)
                End If
            End If


            ' Both save branches reach this reset, so the cursor and progress bar return to normal
            ' whether or not a file was written.
            Cursor = Cursors.Default
            ToolStripProgressBar1.Value = 0
        Else
            ' No document or page is created when the grid is empty; only this message box is
            ' shown.
            MsgBox(My.Resources.No_data_to_process, vbOKOnly + vbInformation)
        End If
    End Sub


End Class
