' Loads weld-record files picked from the Open menu into DataGridView1, then runs the shared
' post-load steps that colour, summarise, chart and copy the grid. PFD bytes are shifted down into
' ASCII, while CSV bytes are range-checked and their commas turned into tabs. Both become one
' tab-separated text: the first line is the header and each later line is a weld. Each weld line
' is padded with a blank field for every optional column the text does not name, so rows share one
' column layout. The menu handler must set OpenNewFileName before ProcessNewFile reads it.
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows an Open dialog filtered to .pfd, .csv and .enc, stores the chosen path in
    ''' OpenNewFileName and picks a loader by its extension.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        Dim f As New OpenFileDialog
        f.Filter = "Electrofusion Files|*.pfd;*.csv;*.enc"
        If f.ShowDialog() = DialogResult.OK Then
            OpenNewFileName = f.FileName

            ' The extension is lower-cased before each test, so ".PFD" and ".pfd" take the same
            ' branch; an extension matching neither branch loads nothing.
            If (IO.Path.GetExtension(OpenNewFileName).ToLower = ".pfd" Or IO.Path.GetExtension(OpenNewFileName).ToLower = ".csv") Then
                ProcessNewFile()
            ElseIf (IO.Path.GetExtension(OpenNewFileName).ToLower = ".enc") Then
                ' The .enc branch passes the full path to AES_Decrypt.Main and then runs
                ' ProcessNewFile's post-load steps without ConvertTimes; LastFilePath and
                ' LastFileName are not updated here.
                Me.Cursor = Cursors.WaitCursor
                AES_Decrypt.Main(IO.Path.GetFullPath(f.FileName))
                Hilight_Errors()
                SelectFirstVisible()
                PopulateInfoBoxes()
                IdentifyDates()
                PopulateCharts()
                Copy_DGV1_To_DGV2()
                AutoHidePreheatSoak()
                Me.Cursor = Cursors.Default
                ToolStripStatusLabel1.Text = My.Resources.Last_File_Path & OpenNewFileName
            End If

            ' Runs for every confirmed dialog, so the title shows the chosen path even when the
            ' load reported corrupt data or threw.
            Text = "RalroTix " & My.Application.Info.Version.ToString & " - " & f.FileName
        End If
    End Sub

    ''' <summary>
    ''' Reads OpenNewFileName, turns it into tab-separated ASCII lines and adds one grid row per
    ''' weld line before the post-load steps. Any failure inside the Try is shown in a message box,
    ''' and the status bar, progress bar and cursor are reset afterwards either way.
    ''' </summary>
    Private Sub ProcessNewFile()
        ' Rows are cleared before any check, so a corrupt or failing file leaves the grid empty or
        ' partly filled rather than showing the previous file.
        DataGridView1.Rows.Clear()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim bytes() As Byte = IO.File.ReadAllBytes(OpenNewFileName)
            Dim corruptdata As Boolean = False

            If IO.Path.GetExtension(OpenNewFileName).ToLower = ".pfd" Then
                ToolStripStatusLabel2.Text = My.Resources.Decrypting_pfd_and_Validating_
                StatusStrip1.Update()
                ' Update repaints the strip at once because this method keeps the UI thread busy;
                ' the half-second sleep keeps each stage message on screen.
                Threading.Thread.Sleep(500)

                'De-encrypt PFD here
                For i As Integer = 0 To bytes.Length - 1 Step 1
                    ' Byte minus an Integer literal is computed as Integer, so small bytes go
                    ' negative and fail instead of wrapping. For example, 72 becomes 65, while 3
                    ' (giving -4) or 200 (giving 193) is out of range.
                    If (bytes(i) - 7 >= 0) And (bytes(i) - 7 <= 127) Then
                        bytes(i) = bytes(i) - 7
                    Else
                        If My.Settings.FixFileErrors Then
                            ' With FixFileErrors on, an out-of-range byte becomes 42, the ASCII
                            ' asterisk, and decoding continues; otherwise the first bad byte stops
                            ' the loop and marks the file corrupt.
                            bytes(i) = 42
                        Else
                            corruptdata = True
                            Exit For
                        End If
                    End If
                Next
            Else 'CSV
                ToolStripStatusLabel2.Text = My.Resources.Validating_csv_Data
                StatusStrip1.Update()
                Threading.Thread.Sleep(500)

                'Check for invalid data
                For i As Integer = 0 To bytes.Length - 1 Step 1
                    If (bytes(i) < 0) Or (bytes(i) > 127) Then
                        ' As in the PFD branch, FixFileErrors chooses between writing an ASCII
                        ' asterisk and rejecting the file at the first bad byte.
                        If My.Settings.FixFileErrors Then
                            bytes(i) = 42
                        Else
                            corruptdata = True
                            Exit For
                        End If
                    End If
                    ' Commas (44) become tabs (9), so CSV lines split the same way as decoded PFD
                    ' lines.
                    If bytes(i) = 44 Then
                        bytes(i) = 9
                    End If
                Next
            End If
            If corruptdata = False Then
                ToolStripStatusLabel2.Text = My.Resources.Processing_Header
                StatusStrip1.Update()
                Threading.Thread.Sleep(500)

                'Split into Header and Data
                Dim stringfile As String = System.Text.Encoding.ASCII.GetString(bytes)
                ' A file whose lines end in LF alone is read as if they ended in CR.
                If stringfile.IndexOf(vbCr) < 0 Then stringfile = stringfile.Replace(vbLf, vbCr)
                ' The first CR ends the header. With neither CR nor LF in the text, index is -1
                ' and Substring(0, -1) throws, which the Catch reports; an empty file ends the
                ' same way.
                Dim index As Integer = stringfile.IndexOf(vbCr)
                ' The remainder starts just after that CR, so it holds every weld line and no
                ' header text.
                Dim fileremainder As String = stringfile.Remove(0, index + 1)
                Dim fileheader As String = stringfile.Substring(0, index)

                'Check for weld data
                If fileremainder.Length > 0 Then

                    'Check for Options within File
                    Dim ExpectedPreheatflag As Boolean
                    Dim ActualPreheatflag As Boolean
                    Dim ExpectedSoakflag As Boolean
                    Dim ActualSoakflag As Boolean
                    Dim CoolTimeflag As Boolean
                    Dim PreheatEnergyflag As Boolean
                    Dim OperatorNumberflag As Boolean
                    Dim JobReferenceflag As Boolean
                    Dim PipeScrapedflag As Boolean
                    Dim PipeClampedflag As Boolean
                    Dim FittingTypeflag As Boolean
                    Dim FittingDiameterflag As Boolean
                    Dim AmbientTemperatureflag As Boolean
                    Dim WeldingBarcodeflag As Boolean

                    ' Each flag is True when its label is absent, meaning a blank field must be
                    ' inserted into every weld line. The search covers the whole text, not just
                    ' the header, and needs a tab on both sides of the label.
                    If stringfile.IndexOf(vbTab & "Expected Preheat" & vbTab) > 0 Then ExpectedPreheatflag = False Else ExpectedPreheatflag = True
                    If stringfile.IndexOf(vbTab & "Actual Preheat" & vbTab) > 0 Then ActualPreheatflag = False Else ActualPreheatflag = True
                    If stringfile.IndexOf(vbTab & "Expected Soak" & vbTab) > 0 Then ExpectedSoakflag = False Else ExpectedSoakflag = True
                    If stringfile.IndexOf(vbTab & "Actual Soak" & vbTab) > 0 Then ActualSoakflag = False Else ActualSoakflag = True
                    ' Any one of these spellings counts as the label being present, which keeps
                    ' the file's own cool time field in place.
                    If stringfile.IndexOf(vbTab & "Cool Time" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "TIEMPO ENFRIAR" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Tempo de arrefecimento" & vbTab) > 0 _
                        Or stringfile.IndexOf(vbTab & "Czas Studzenia" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Kuhl Zeit" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Kyltid" & vbTab) > 0 Then CoolTimeflag = False Else CoolTimeflag = True
                    ' This label is matched without a trailing tab, so any field that merely
                    ' starts with it counts as present.
                    If stringfile.IndexOf(vbTab & "Preheat Energy") > 0 Then PreheatEnergyflag = False Else PreheatEnergyflag = True
                    ' A bare "Number" field between tabs also counts, so a column with that exact
                    ' label suppresses the blank operator field.
                    If stringfile.IndexOf(vbTab & "Operator Number" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Number" & vbTab) > 0 Then OperatorNumberflag = False Else OperatorNumberflag = True
                    If stringfile.IndexOf(vbTab & "Job Reference" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "REFERENCIA TRABAJO" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Referencia da obra" & vbTab) > 0 _
                        Or stringfile.IndexOf(vbTab & "Numer Refrencyjny" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Referenz Nummer" & vbTab) > 0 Then JobReferenceflag = False Else JobReferenceflag = True
                    If stringfile.IndexOf(vbTab & "Pipe Scraped" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "TUBO RALLADO" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Tubo raspado" & vbTab) > 0 _
                        Or stringfile.IndexOf(vbTab & "Rura Oskrobana" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Rohr gerieben" & vbTab) > 0 Then PipeScrapedflag = False Else PipeScrapedflag = True
                    If stringfile.IndexOf(vbTab & "Pipe Clamped" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Pipe clamped" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "TUBO FIJADO" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Tubo posicionado" & vbTab) > 0 _
                        Or stringfile.IndexOf(vbTab & "Rura Wycentrowana" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Rohr Geklemmt" & vbTab) > 0 Then PipeClampedflag = False Else PipeClampedflag = True
                    If stringfile.IndexOf(vbTab & "Fitting Type" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Tipo de acessorio" & vbTab) > 0 Then FittingTypeflag = False Else FittingTypeflag = True
                    If stringfile.IndexOf(vbTab & "Fitting Diameter" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Diametro do acessorio" & vbTab) > 0 Then FittingDiameterflag = False Else FittingDiameterflag = True
                    ' Likewise a bare "Temperature" or "Temperatura" label is enough to keep the
                    ' ambient temperature column.
                    If stringfile.IndexOf(vbTab & "Ambient Temperature" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Temperature" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Temperatura" & vbTab) > 0 Then AmbientTemperatureflag = False Else AmbientTemperatureflag = True
                    If stringfile.IndexOf(vbTab & "Welding Barcode" & vbTab) > 0 Or stringfile.IndexOf(vbTab & "Codigo de barras de soldadura") > 0 Then WeldingBarcodeflag = False Else WeldingBarcodeflag = True

                    Dim PowerLevel1flag As Boolean
                    Dim PowerLevel2flag As Boolean
                    Dim PowerLevel3flag As Boolean

                    ' The power level flags look only at the header line, for a space, a digit and
                    ' a tab, as in a label ending in " 1".
                    If fileheader.IndexOf(" 1" & vbTab) > 0 Then PowerLevel1flag = False Else PowerLevel1flag = True
                    If fileheader.IndexOf(" 2" & vbTab) > 0 Then PowerLevel2flag = False Else PowerLevel2flag = True
                    If fileheader.IndexOf(" 3" & vbTab) > 0 Then PowerLevel3flag = False Else PowerLevel3flag = True

                    'Count the welds included in file
                    Dim stringwithnocr As String = Replace(fileremainder, vbCr, "")
                    ' Removing every CR and comparing lengths counts the CRs, which is the number
                    ' of weld lines. For "a" CR "b" CR this gives 2; for "a" CR "b" it gives 1,
                    ' and "b" is never loaded. A remainder without any CR gives 0 welds, and the
                    ' tidy-up below still runs.
                    Dim NumWelds As Integer = fileremainder.Length - stringwithnocr.Length
                    Dim index2 As Integer = 0
                    Dim weldX As String = ""

                    For i As Integer = 0 To NumWelds - 1 Step 1
                        ToolStripStatusLabel2.Text = My.Resources.Processing_Weld & i + 1 & "/" & NumWelds.ToString
                        StatusStrip1.Update()

                        'get next line
                        index2 = fileremainder.IndexOf(vbCr) + 1
                        ' index2 is one past the next CR, so weldX keeps that CR, and after
                        ' splitting it ends up inside the row's last field.
                        weldX = fileremainder.Substring(0, index2)

                        'Preheat Expected
                        If ExpectedPreheatflag = True Then
                            ' Inserts run in rising field order on the already padded line, so
                            ' each later tab count includes the blanks added before it. Reordering
                            ' these blocks would shift columns.
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 5), vbTab)
                        End If

                        ' Preheat Actual
                        If ActualPreheatflag = True Then
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 6), vbTab)
                        End If

                        'Soak Expected
                        If ExpectedSoakflag = True Then
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 7), vbTab)
                        End If

                        'Soak Actual
                        If ActualSoakflag = True Then
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 8), vbTab)
                        End If

                        'Cool Time
                        If CoolTimeflag = True Then
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 11), vbTab)
                        End If

                        'Preheat Energy
                        If PreheatEnergyflag = True Then
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 14), vbTab)
                        End If

                        'Operator Number
                        If OperatorNumberflag = True Then
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 17), vbTab)
                        End If

                        'Job Reference
                        If JobReferenceflag = True Then
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 19), vbTab)
                        End If

                        'Pipe Scraped
                        If PipeScrapedflag = True Then
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 20), vbTab)
                        End If

                        'Pipe Clamped
                        If PipeClampedflag = True Then
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 21), vbTab)
                        End If

                        'Fitting Type
                        If FittingTypeflag = True Then
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 23), vbTab)
                        End If

                        'Fitting Diameter
                        If FittingDiameterflag = True Then
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 24), vbTab)
                        End If

                        'Ambient Temperature
                        If AmbientTemperatureflag = True Then
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 25), vbTab)
                        End If

                        'Welding Barcode
                        If WeldingBarcodeflag = True Then
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 26), vbTab)
                        End If

                        'Power Level 1
                        If PowerLevel1flag = True Then
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 27), vbTab)
                        End If

                        'Power Level 2
                        If PowerLevel2flag = True Then
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 28), vbTab)
                        End If

                        'Power Level 3
                        If PowerLevel3flag = True Then
                            ' The cell indexes used after Rows.Add rely on this padding: 26 is
                            ' read as the barcode and 27 to 29 as the power levels.
                            weldX = weldX.Insert(GetNthIndexStringFunc(weldX, vbTab, 29), vbTab)
                        End If

                        'Add the Weld Line To the Table
                        DataGridView1.Rows.Add(Regex.Split(weldX, vbTab))

                        ' Power level cells not starting with an underscore are set to "_", so an
                        ' inserted blank becomes "_" too. Row i is the row just added, because the
                        ' grid was cleared first and each pass adds exactly one row.
                        If Not DataGridView1.Rows(i).Cells(27).Value.ToString.StartsWith("_") Then DataGridView1.Rows(i).Cells(27).Value = "_"
                        If Not DataGridView1.Rows(i).Cells(28).Value.ToString.StartsWith("_") Then DataGridView1.Rows(i).Cells(28).Value = "_"
                        If Not DataGridView1.Rows(i).Cells(29).Value.ToString.StartsWith("_") Then DataGridView1.Rows(i).Cells(29).Value = "_"

                        ' A cool time starting with a minus sign is shown as "0s".
                        If DataGridView1.Rows(i).Cells("ColCoolTime").Value.ToString.StartsWith("-") Then DataGridView1.Rows(i).Cells("ColCoolTime").Value = "0s"

                        ' Dropping the consumed line puts the next weld line at the front, where
                        ' the next pass looks for its CR.
                        fileremainder = fileremainder.Remove(0, index2)
                        ' The progress value is (100 / NumWelds) * i converted to Integer: with 4
                        ' welds it shows 0, 25, 50 and 75, and it is cleared after the Try.
                        ' Barcode_Decode then turns the barcode cell's text into that cell's
                        ' tooltip.
                        ToolStripProgressBar1.Value = (100 / NumWelds) * i

                        'Barcode decode start
                        DataGridView1.Rows(i).Cells(26).ToolTipText = Barcode_Decode.Decode(DataGridView1.Rows(i).Cells(26).Value.ToString)
                    Next

                    ' Last-file details are recorded only after every weld line was added, so a
                    ' file that throws midway keeps the previous values.
                    ToolStripStatusLabel1.Text = My.Resources.Last_File_Path & OpenNewFileName
                    LastFilePath = OpenNewFileName
                    LastFileName = IO.Path.GetFileName(OpenNewFileName)

                    ToolStripStatusLabel2.Text = My.Resources.Tidying_Up
                    StatusStrip1.Update()

                    ' Hilight_Errors runs first, so its rewrite of "OK" to "0" in column 4 is
                    ' already in place when the later steps run.
                    Hilight_Errors()
                    SelectFirstVisible()
                    PopulateInfoBoxes()
                    IdentifyDates()
                    ConvertTimes()
                    PopulateCharts()
                    Copy_DGV1_To_DGV2()
                    AutoHidePreheatSoak()
                Else
                    ' Reached when nothing follows the header line.
                    MsgBox(My.Resources.File & OpenNewFileName & vbNewLine & My.Resources.Contains_no_weld_data, MsgBoxStyle.Information)
                End If
            Else
                MsgBox(My.Resources.File & OpenNewFileName & vbNewLine & My.Resources.Contains_corrupt_data, MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            ' Any exception from reading, decoding or filling the grid lands here, including the
            ' Substring case above; rows already added stay in the grid.
            MessageBox.Show("OpenToolStripMenuItem " & ex.Message)
            ToolStripStatusLabel2.Text = ""
            StatusStrip1.Update()
        End Try
        ' Runs after success and after a caught failure, restoring the cursor, progress bar and
        ' status text.
        Me.Cursor = Cursors.Default
        ToolStripProgressBar1.Value = 0
        ToolStripStatusLabel2.Text = ""
        StatusStrip1.Update()
    End Sub

    ''' <summary>
    ''' With AutoHideP_S on, hides each checked column whose cells are blank or "***" in every row
    ''' and shows it otherwise. It lists the hidden ones in a message if ReceiveWarningsP_S is also
    ''' on. With no rows every flag stays True, so every checked column is hidden.
    ''' </summary>
    Private Sub AutoHidePreheatSoak()
        If My.Settings.AutoHideP_S = True Then
            Dim strmessage As String
            Dim flag As Boolean
            Dim StandardColumns As Boolean = False
            Dim StrMessage2 As String = Nothing
            flag = True

            For i As Integer = 0 To DataGridView1.RowCount - 1
                ' The late-bound comparison treats Nothing as an empty string, so both an unset
                ' cell and "" count as blank; the first real value ends the scan.
                If DataGridView1.Rows(i).Cells(5).Value <> Nothing And DataGridView1.Rows(i).Cells(5).Value <> "***" Then
                    flag = False
                    Exit For
                End If
            Next

            If flag Then
                DataGridView1.Columns(5).Visible = False
                StandardColumns = True
                StrMessage2 = StrMessage2 & My.Resources.Expected_Preheat & vbCr
            Else
                DataGridView1.Columns(5).Visible = True
            End If

            flag = True
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i).Cells(6).Value <> Nothing And DataGridView1.Rows(i).Cells(6).Value <> "***" Then
                    flag = False
                    Exit For
                End If
            Next
            If flag Then
                DataGridView1.Columns(6).Visible = False
                StandardColumns = True
                StrMessage2 = StrMessage2 & My.Resources.Actual_Preheat & vbCr
            Else
                DataGridView1.Columns(6).Visible = True
            End If

            flag = True
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i).Cells(7).Value <> Nothing And DataGridView1.Rows(i).Cells(7).Value <> "***" Then
                    flag = False
                    Exit For
                End If
            Next
            If flag Then
                DataGridView1.Columns(7).Visible = False
                StandardColumns = True
                StrMessage2 = StrMessage2 & My.Resources.Expected_Soak & vbCr
            Else
                DataGridView1.Columns(7).Visible = True
            End If

            flag = True
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i).Cells(8).Value <> Nothing And DataGridView1.Rows(i).Cells(8).Value <> "***" Then
                    flag = False
                    Exit For
                End If
            Next
            If flag Then
                DataGridView1.Columns(8).Visible = False
                StandardColumns = True
                StrMessage2 = StrMessage2 & My.Resources.Actual_Soak & vbCr
            Else
                DataGridView1.Columns(8).Visible = True
            End If

            flag = True
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i).Cells(14).Value <> Nothing And DataGridView1.Rows(i).Cells(14).Value <> "***" Then
                    flag = False
                    Exit For
                End If
            Next
            If flag Then
                DataGridView1.Columns(14).Visible = False
                StandardColumns = True
                StrMessage2 = StrMessage2 & My.Resources.Preheat_Energy & vbCr
            Else
                DataGridView1.Columns(14).Visible = True
            End If

            'Hide Generators if empty
            flag = True
            ' Columns 20 and 21 are hidden or shown as a pair, and one real value in either keeps
            ' both. Their names are not added to StrMessage2, but hiding them still sets
            ' StandardColumns, so the message can show with only its heading.
            For i As Integer = 0 To DataGridView1.RowCount - 1 Step 1
                If DataGridView1.Rows(i).Cells(20).Value <> Nothing And DataGridView1.Rows(i).Cells(20).Value <> "***" Then
                    flag = False
                    Exit For
                End If
                If DataGridView1.Rows(i).Cells(21).Value <> Nothing And DataGridView1.Rows(i).Cells(21).Value <> "***" Then
                    flag = False
                    Exit For
                End If
            Next
            If flag Then
                DataGridView1.Columns(20).Visible = False
                DataGridView1.Columns(21).Visible = False
                StandardColumns = True
            Else
                DataGridView1.Columns(20).Visible = True
                DataGridView1.Columns(21).Visible = True
            End If

            ' StrMessage2 starts as Nothing, which concatenation treats as empty, so it holds only
            ' the labels appended above, each ending in CR.
            If StandardColumns And My.Settings.ReceiveWarningsP_S Then
                strmessage = My.Resources.The_following_columns_have_bee & vbCr & vbCr & StrMessage2
                MsgBox(strmessage, MsgBoxStyle.Information)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Resets ErrorCount, then counts every row whose column 4 value is above zero and paints that
    ''' row OrangeRed. "OK" is first rewritten to "0" so it compares as a number.
    ''' </summary>
    Private Sub Hilight_Errors()
        ErrorCount = 0
        'Hilight errorcodes red
        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells(4).Value.ToString = "OK" Then DataGridView1.Rows(i).Cells(4).Value = "0"
            ' The comparison is late-bound, so a numeric string such as "3" is converted and
            ' counts as an error, while "0" does not.
            If DataGridView1.Rows(i).Cells(4).Value > 0 Then
                DataGridView1.Rows(i).DefaultCellStyle.BackColor = Drawing.Color.OrangeRed
                ErrorCount += 1
            End If
        Next
        ' The progress bar is cleared here too, since this method also runs on the .enc path,
        ' which never touches the bar itself.
        ToolStripProgressBar1.Value = 0
    End Sub


    ''' <summary>
    ''' Any cell click refreshes the info boxes, which each load also does once after filling the
    ''' grid.
    ''' </summary>
    Private Sub CellClick(sender As Object, e As EventArgs) Handles DataGridView1.CellClick
        PopulateInfoBoxes()
    End Sub

End Class
