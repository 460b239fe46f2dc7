Imports System.Drawing
Imports System.Text
Imports RalroTix

''' <summary>
''' Each test runs on the shared UI thread through Ui.Run, loads a weld log into the main form, and
''' then checks the grid, charts, pickers, labels and any message boxes the load produced.
''' </summary>
Public Class LoadTests

    ''' <summary>
    ''' Simulates a drop of one file by wrapping the path in a FileDrop DataObject and calling the
    ''' private Form1_DragDrop handler by reflection, with zero key state and position and Copy as
    ''' both the allowed and the chosen effect.
    ''' </summary>
    Private Shared Sub Drop(main As Form1, path As String)
        Dim data As New DataObject(DataFormats.FileDrop, New String() {path})
        Invoke(main, "Form1_DragDrop", main, New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    <Fact>
    Sub OpenPfdFillsPadsColoursAndHides()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   Settings(autoHide:=True, warn:=True)
                   ' The log header leaves out the Job Reference label, and the next lines drop
                   ' field 19 from every weld to match, so the grid's cell 19 is expected to be
                   ' empty while cell 20 still reads Yes.
                   Dim header = Labels.Where(Function(l) l <> "Job Reference")
                   ' Error codes 0, 7 and 0 give two good welds and one bad one, and the dates
                   ' span the first to the fifth of the month.
                   Dim welds = {Weld(1, "01/03/2024", 0), Weld(2, "02/03/2024", 7), Weld(3, "05/03/2024", 0)}
                   Dim source As String = Pfd(LogText(welds.Select(Function(w) w.Where(Function(f, i) i <> 19).ToArray()), header))
                   Dim messages = Open(main, source)

                   Assert.Equal({"1", "2", "3"}, Column(main, 0))
                   Assert.Equal({"", "Yes"}, {main.DataGridView1.Rows(0).Cells(19).Value, main.DataGridView1.Rows(0).Cells(20).Value})
                   ' With the default 24-hour setting the time column shows 14:05; the CSV test
                   ' below expects the same time as 02:05 PM when hours24 is off.
                   Assert.Equal({"_T1", "_", "0s", "14:05"}, {Column(main, 27)(0), Column(main, 28)(0), Column(main, 11)(0), Column(main, 3)(0)})
                   ' Only the row whose weld has error code 7 is painted OrangeRed.
                   Assert.Equal(Color.OrangeRed, main.DataGridView1.Rows(1).DefaultCellStyle.BackColor)
                   Assert.NotEqual(Color.OrangeRed, main.DataGridView1.Rows(0).DefaultCellStyle.BackColor)
                   ' The two date pickers are expected to take the earliest and the latest weld
                   ' dates from the loaded rows.
                   Assert.Equal({New Date(2024, 3, 1), New Date(2024, 3, 5)}, {main.DateTimePicker1.Value.Date, main.DateTimePicker2.Value.Date})
                   ' Auto-hide is on, so columns 5, 6, 7, 8 and 14 are expected to be hidden while
                   ' column 20 stays visible.
                   Assert.Equal({False, False, False, False, False, True}, {5, 6, 7, 8, 14, 20}.Select(Function(i) main.DataGridView1.Columns(i).Visible))
                   ' Because warn is on, exactly one message appears, and it lists five column
                   ' labels separated by carriage returns.
                   Assert.Single(messages)
                   Assert.Contains("Expected Preheat" & vbCr & "Actual Preheat" & vbCr & "Expected Soak" & vbCr & "Actual Soak" & vbCr & "Preheat Energy", messages(0))
                   ' The tooltip on the barcode cell holds the decoded fitting fields, one per
                   ' line, each ending in a carriage return.
                   Assert.Equal("Manufacturer: E" & vbCr & "Fitting Type: Saddle" & vbCr & "Fitting Size: 63mm" & vbCr, main.DataGridView1.Rows(0).Cells(26).ToolTipText)
                   Assert.Equal("Last File Path: " & source, main.ToolStripStatusLabel1.Text)
               End Sub)
    End Sub

    <Fact>
    Sub OpenCsvGivesTheSameRowsInTwelveHourTime()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   Settings(hours24:=False)
                   ' The second and third welds carry "***" and an empty string as barcodes, so
                   ' the barcode column can be checked for text that is passed through unchanged.
                   Dim text As String = LogText({Weld(1, "01/03/2024", 0), Weld(2, "02/03/2024", 7, code:="***"), Weld(3, "05/03/2024", 0, code:="")})
                   ' The CSV is the same tab log with commas in place of tabs, written as ASCII;
                   ' warnings are off, so no message is expected.
                   Assert.Empty(Open(main, TempFile(".csv", Encoding.ASCII.GetBytes(text.Replace(vbTab, ",")))))
                   Assert.Equal({"1", "2", "3"}, Column(main, 0))
                   Assert.Equal({"02:05 PM", "02:05 PM", "02:05 PM"}, Column(main, 3))
                   Assert.Equal({Barcode, "***", ""}, Column(main, 26))
                   ' Auto-hide is off here, so column 5 stays visible, unlike the pfd test above.
                   Assert.True(main.DataGridView1.Columns(5).Visible)
               End Sub)
    End Sub

    <Fact>
    Sub CorruptAndEmptyFilesAreRefusedUnlessFixed()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   Settings()
                   ' Starts from a good three-weld file and overwrites the byte that follows the
                   ' first byte of value 20 with 200.
                   Dim bytes As Byte() = File.ReadAllBytes(ThreeWelds())
                   bytes(Array.IndexOf(bytes, CByte(13 + 7)) + 1) = 200
                   Dim corrupt As String = TempFile(".pfd", bytes)
                   ' With FixFileErrors off, the load is refused with one message naming the file,
                   ' and the grid stays empty.
                   Assert.Equal({"File: " & corrupt & vbCrLf & "contains corrupt data"}, Open(main, corrupt))
                   Assert.Equal(0, main.DataGridView1.RowCount)

                   ' With FixFileErrors on, the same damaged file loads without a message, and the
                   ' damaged weld number is shown as "*".
                   RalroTix.My.MySettings.Default.FixFileErrors = True
                   Assert.Empty(Open(main, corrupt))
                   Assert.Equal({"*", "2", "3"}, Column(main, 0))

                   ' A two-byte CSV made of 200 followed by a carriage return is refused once
                   ' FixFileErrors is switched back off.
                   Dim csv As String = TempFile(".csv", {200, 13})
                   RalroTix.My.MySettings.Default.FixFileErrors = False
                   Assert.Equal({"File: " & csv & vbCrLf & "contains corrupt data"}, Open(main, csv))

                   ' A pfd that has a header but no weld lines gets its own "no weld data"
                   ' message.
                   Dim empty As String = Pfd(LogText({}))
                   Assert.Equal({"File: " & empty & vbCrLf & "contains no weld data"}, Open(main, empty))
               End Sub)
    End Sub

    <Fact>
    Sub DropLoadsPfdAndRefusesOtherFiles()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   Settings()
                   Using dialogs As New Dialogs()
                       ' A .txt drop is answered with one message and loads nothing; Dialogs
                       ' closes the message box so the test can go on.
                       Drop(main, TempFile(".txt", {65}))
                       Assert.Equal({"Only pfd files can be opened with drag and drop"}, dialogs.Messages)
                       Assert.Equal(0, main.DataGridView1.RowCount)
                       Drop(main, ThreeWelds())
                       Assert.Equal(3, main.DataGridView1.RowCount)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Sub EncLogDroppedOrOpenedIsDecryptedAndItsBarcodeDecoded()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   Settings()
                   ' Each weld here is three records, t=1, t=2 and t=3. The two wst values are
                   ' 86400 seconds apart, so the second row is expected exactly one day after the
                   ' first, at the same time of day. Scaled values are checked as shown: wv=395
                   ' gives 39.5 Volts, to=61000 gives 61s and wc=50 gives 5 Amps. The second weld
                   ' has an empty bar and s=7.
                   Dim source As String = Enc({
                       "t=1,wn=101,wst=1709301900,ser=SN9,bar=050500000630000000000000,op=AB,amb=12,lat=51.5,lon=-0.12,pval=1,t1=_A,t2=_B,t3=_C,bn=7,rwt=60,fr=1200",
                       "t=2,to=61000,wv=395,wc=50", "t=3,s=0,e=5000,awt=61,ct=300",
                       "t=1,wn=102,wst=1709388300,ser=SN9,bar=,op=AB,amb=3,pval=0,rwt=60,fr=1200",
                       "t=2,to=61000,wv=395,wc=50", "t=3,s=7,e=0,awt=0,ct=0"})
                   Using dialogs As New Dialogs()
                       Drop(main, source)
                       ' Unlike the .txt drop, dropping this file shows no message at all.
                       Assert.Empty(dialogs.Messages)
                   End Using
                   Dim rows = main.DataGridView1.Rows
                   ' Weld numbers from this log are compared as Long values, while the second load
                   ' below checks them as text.
                   Assert.Equal({101L, 102L}, Column(main, 0).Select(Function(v) CLng(v)))
                   Assert.Equal({New Date(2024, 3, 1, 14, 5, 0), New Date(2024, 3, 2, 14, 5, 0)}, {rows(0).Cells(2).Value, rows(1).Cells(2).Value})
                   Assert.Equal({"SN9", "14:05", "0", "61s", "39.5 Volts", "5000 Joules", "300s"}, {1, 3, 4, 10, 12, 15, 11}.Select(Function(i) CStr(rows(0).Cells(i).Value)))
                   ' The failed weld, whose e is 0, shows "5 Amps" in column 15 where the first
                   ' row shows its energy; its empty barcode is shown as "***" in both the
                   ' manufacturer cell and the barcode cell.
                   Assert.Equal({"7", "5 Amps", "***", "***"}, {4, 15, 22, 26}.Select(Function(i) CStr(rows(1).Cells(i).Value)))
                   Assert.Equal(Color.OrangeRed, rows(1).DefaultCellStyle.BackColor)
                   Assert.Equal({"E", "Elbow", "63mm", "51.5 -0.12"}, {22, 23, 24, 18}.Select(Function(i) CStr(rows(0).Cells(i).Value)))
                   Assert.StartsWith("Manufacturer: E", rows(0).Cells(26).ToolTipText)
                   ' Images are compared by Size, because the loaded image is not the same object
                   ' as the resource.
                   Assert.Equal(RalroTix.My.Resources.Elbow.Size, main.PictureBox1.BackgroundImage.Size)

                   ' Clearing the rows and opening the same file through the normal open path must
                   ' give the same weld numbers and update the status bar.
                   main.DataGridView1.Rows.Clear()
                   Assert.Empty(Open(main, source))
                   Assert.Equal({"101", "102"}, Column(main, 0))
                   Assert.Equal("Last File Path: " & source, main.ToolStripStatusLabel1.Text)
               End Sub)
    End Sub

    <Fact>
    Sub BarcodeDecodesItsFieldsAndLeavesOtherTextUnlabelled()
        ' The decoder accepts 24 digits, with or without a leading underscore, and writes each
        ' decoded field on its own line ending in a carriage return.
        Assert.Equal("Manufacturer: Z" & vbCr & "Fitting Type: Tapping Tee" & vbCr & "Fitting Size: 125mm" & vbCr,
                     Barcode_Decode.Decode("_261600001250000000000000"))
        ' A type code the decoder does not know is still labelled and shown as X.
        Assert.Contains("Fitting Type: X" & vbCr, Barcode_Decode.Decode("012400000630000000000000"))
        ' The last two inputs each have one digit fewer than the accepted form, with an underscore
        ' in front or a letter at the end. These, like the empty string and the "***" placeholder,
        ' get no labelled fields.
        For Each other As String In {"", "***", "_05190000063000000000000", "05190000063000000000000A"}
            Assert.DoesNotContain("Manufacturer: ", Barcode_Decode.Decode(other))
        Next
    End Sub

    <Fact>
    Sub ChartsCountGoodAndBadWelds()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   Settings()
                   Open(main, ThreeWelds())
                   ' Two good welds and one bad one give pie shares of 2/3 and 1/3, which round to
                   ' 66.67 and 33.33.
                   Dim share = main.Chart1.Series(0).Points.Select(Function(p) Math.Round(p.YValues(0), 2))
                   Assert.Equal({66.67, 33.33}, share)
                   Dim bars = main.Chart2.Series(0).Points
                   ' The bar chart has one point per error code that occurs: here a single bar at
                   ' x = 7 with a count of 1.
                   Assert.Equal({7.0, 1.0}, {CDbl(bars.Single().XValue), bars(0).YValues(0)})
                   Assert.Equal({"2", "1"}, {main.GoodWeldCountTxt.Text, main.BadWeldCountTxt.Text})
               End Sub)
    End Sub

    <Fact>
    Sub ClickedRowFillsTheDetailPanelAndItsLinkOpensTheMap()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   Settings()
                   ' Only weld 1 has a location, and only weld 2 has an error code (7) and the
                   ' Elbow fitting, so the detail panel must change when the selected row changes.
                   Open(main, Pfd(LogText({Weld(1, "01/03/2024", 0, location:="51.5 -0.12"), Weld(2, "02/03/2024", 7, "Elbow")})))
                   Assert.True(main.LinkLabel1.Enabled)
                   ' After loading, the link is enabled for weld 1, and clicking it launches a
                   ' Google Maps place address built from the location text.
                   Assert.Equal("https://www.google.co.uk/maps/place/51.5 -0.12", Opened(Sub() Invoke(main, "LinkLabel1_LinkClicked", main.LinkLabel1, Nothing)))

                   main.DataGridView1.CurrentCell = main.DataGridView1.Rows(1).Cells(0)
                   ' CellClick is called by reflection after CurrentCell is set, because the
                   ' handler reads the current row.
                   Invoke(main, "CellClick", main.DataGridView1, EventArgs.Empty)
                   ' Weld 2 has no location, so the link text becomes "***" and the link is
                   ' disabled; code 7 selects both its description and the Cold picture.
                   Assert.Equal({"2", "Elbow", "7", "Ambient temperature less than minimum", "JB", "***"},
                                {main.WeldNumberTxt.Text, main.FittingTypeTxt.Text, main.ErrorCodeTxt.Text, main.ErrorDesc.Text, main.OpNameTxt.Text, main.LinkLabel1.Text})
                   Assert.Equal(RalroTix.My.Resources.Elbow.Size, main.PictureBox1.BackgroundImage.Size)
                   Assert.Equal(RalroTix.My.Resources.Cold.Size, main.PictureBox2.BackgroundImage.Size)
                   Assert.False(main.LinkLabel1.Enabled)
               End Sub)
    End Sub
End Class
