Imports PdfSharp.Pdf.IO
Imports RalroTix

''' <summary>
''' Each test loads welds, triggers a report or export from the menu, and checks the files written
''' and the path handed to xdg-open.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' Runs the application's startup handler once, on the UI thread, before any test in this
    ''' class.
    ''' </summary>
    Shared Sub New()
        Ui.Run(Sub() Invoke(RalroTix.My.MyProject.Application, "MyApplication_Startup", Nothing, Nothing))
    End Sub

    ''' <summary>
    ''' Opens the PDF with PdfSharp in Import mode, only to count its pages.
    ''' </summary>
    Private Shared Function Pages(pdf As String) As Integer
        Return PdfReader.Open(pdf, PdfDocumentOpenMode.Import).PageCount
    End Function

    <Fact>
    Sub SmartSaveWritesTheReportIntoItsFolderWithTheSource()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   Settings()
                   ' A fresh temp folder is used as DefaultLocation, so the single PDF found under
                   ' it below can only come from this test.
                   Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
                   With RalroTix.My.MySettings.Default
                       .EnableSmartSave = True
                       .CreateSmartFolder = True
                       .CopySourceFile = True
                       .DefaultLocation = folder
                   End With
                   Dim source As String = Pfd(LogText({Weld(1, "01/03/2024", 0), Weld(2, "02/03/2024", 7), Weld(3, "05/03/2024", 0), Weld(4, "06/03/2024", 0)}))
                   Open(main, source)
                   Dim launched As String = Opened(Sub() main.TwoJointsTo1PageToolStripMenuItem.PerformClick())

                   ' Smart save puts its output in a RalroTix subfolder of DefaultLocation; Single
                   ' makes the test fail if no PDF or more than one is written.
                   Dim pdf As String = Directory.GetFiles(Path.Combine(folder, "RalroTix"), "*.pdf", SearchOption.AllDirectories).Single()
                   Dim reportFolder As String = Path.GetDirectoryName(pdf)
                   Assert.Equal(Path.GetFileNameWithoutExtension(pdf), Path.GetFileName(reportFolder))
                   ' The smart folder and the PDF share one name: SN77, an underscore and twelve
                   ' digits.
                   Assert.Matches("^SN77_\d{12}$", Path.GetFileName(reportFolder))
                   ' CopySourceFile puts a byte-for-byte copy of the source log next to the
                   ' report.
                   Assert.Equal(File.ReadAllBytes(source), File.ReadAllBytes(Path.Combine(reportFolder, Path.GetFileName(source))))
                   Assert.Equal(3, Pages(pdf))
                   Assert.Equal(pdf, Path.GetFullPath(launched))
                   ' The settings are shared by every test, so they are reset before the next test
                   ' reads them.
                   RalroTix.My.MySettings.Default.Reset()
               End Sub)
    End Sub

    <Fact>
    Sub WithoutSmartSaveTheDialogChoosesTheFile()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   Settings()
                   Open(main, ThreeWelds())
                   ' GetTempFileName creates an empty file; adding .pdf gives an unused name,
                   ' which the save dialog is then answered with.
                   Dim pdf As String = Path.GetTempFileName() & ".pdf"
                   Using dialogs As New Dialogs(pdf)
                       Assert.Equal(pdf, Opened(Sub() main.ThreeJointTo1PageToolStripMenuItem.PerformClick()))
                   End Using
                   Assert.Equal(2, Pages(pdf))
               End Sub)
    End Sub

    <Fact>
    Sub EmptyGridGivesNoReportAndNoExport()
        Ui.Run(Sub()
                   ' No settings and no loaded file: both commands must stop at a message before
                   ' the answered save dialog can write the target.
                   Dim main As Form1 = Fresh()
                   Dim target As String = Path.GetTempFileName() & ".csv"
                   Using dialogs As New Dialogs(target)
                       main.OneJointTo1PageToolStripMenuItem1.PerformClick()
                       main.ExportToExcelToolStripMenuItem.PerformClick()
                       Assert.Equal({"No data to process", "No data to export"}, dialogs.Messages)
                   End Using
                   Assert.False(File.Exists(target))
               End Sub)
    End Sub

    <Fact>
    Sub ExportWritesTheVisibleColumnsAndOpensTheFile()
        Ui.Run(Sub()
                   Dim main As Form1 = Fresh()
                   ' Auto-hide hides columns 5, 6, 7, 8 and 14, which are also left out of the
                   ' exported file.
                   Settings(autoHide:=True)
                   Open(main, ThreeWelds())
                   Dim target As String = Path.GetTempFileName() & ".csv"
                   Using dialogs As New Dialogs(target)
                       Assert.Equal(target, Opened(Sub() main.ExportToExcelToolStripMenuItem.PerformClick()))
                       Assert.Equal({"Please save this file in Excel format"}, dialogs.Messages)
                   End Using
                   Dim lines As String() = File.ReadAllLines(target)
                   Dim shown = Labels.Where(Function(l, i) Not {5, 6, 7, 8, 14}.Contains(i))
                   ' One header line followed by one line for each of the three welds.
                   Assert.Equal(4, lines.Length)
                   Assert.Equal(String.Join(",", shown), lines(0))
                   Assert.Equal("2,SN77,02/03/2024,14:05,7,60s,61s,0s,39.5 Volts,1.2 Ohms,5000 Joules,JB,42,***,REF1,Yes,No,E,Elbow,63mm,12 C," & Barcode & ",_T1,_,_T3", lines(2))
               End Sub)
    End Sub
End Class
