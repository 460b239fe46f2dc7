' Filters the joint grid by a date range and refreshes the good/bad weld charts, info boxes and
' date pickers from whatever rows remain. It also handles the menu actions for the report, CSV
' export, update check and the other forms. DataGridView2 holds a backup of DataGridView1; the
' Undo handler copies it back and then runs the same refresh chain as a load. That chain is
' Hilight_Errors, SelectFirstVisible, PopulateInfoBoxes, IdentifyDates and PopulateCharts. Column
' 2 holds each row's date, column 3 its time and column 4 its error code, where 0 marks a good
' weld.
Imports System.IO.Ports
Imports System.Globalization
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows dated strictly before the start picker's day or strictly after the end picker's day are
    ''' removed from the grid rather than hidden, so both ends of the range are kept.
    ''' </summary>
    Private Sub DateFilter_Click(sender As Object, e As EventArgs) Handles DateFilter.Click

        ' Rows hidden by an earlier step are shown again, so the date test runs over the whole
        ' grid and the later refresh counts them.
        For Each row In DataGridView1.Rows
            row.Visible = True
        Next

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Auto-sizing is switched off during the scan so the columns aren't re-measured as
            ' rows change. AllCells is restored once the rows are removed.
            For Each col As DataGridViewColumn In DataGridView1.Columns
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            Next
            Dim rowIndex As Integer = 0
            ' Multi-select must be on while marking rows; with it off, selecting one row would
            ' drop the rows already marked for removal. A row selected before the filter is
            ' unselected first.
            DataGridView1.MultiSelect = True
            DataGridView1.ClearSelection()

            For Each row In DataGridView1.Rows

                ' Each picker's Date drops its time of day, so rows are compared against whole
                ' days. A cell that can't convert throws, and the Catch below then empties the
                ' grid.
                If Convert.ToDateTime(DataGridView1.Rows(rowIndex).Cells(2).Value) < DateTimePicker1.Value.Date Or Convert.ToDateTime(DataGridView1.Rows(rowIndex).Cells(2).Value) > DateTimePicker2.Value.Date Then
                    DataGridView1.Rows(rowIndex).Selected = True
                End If

                ' The guard avoids dividing by zero when the grid holds one row.
                If DataGridView1.RowCount > 1 Then
                    ' The bar reaches 100 on the last row. For example, with 5 rows, row index 2
                    ' gives 100 / 4 * 2 = 50.
                    ToolStripProgressBar1.Value = (100 / (DataGridView1.RowCount - 1) * rowIndex)
                End If

                rowIndex += 1
                DataGridView1.Enabled = True
            Next
            ' The selection is copied first, because each Remove shrinks SelectedRows (and Mono's
            ' grid drops it altogether).
            Dim Marked As List(Of DataGridViewRow) = DataGridView1.SelectedRows.Cast(Of DataGridViewRow).ToList()
            ' Rows are removed by reference, so later removals aren't affected by earlier ones
            ' shifting the indexes.
            For i As Integer = Marked.Count - 1 To 0 Step -1
                DataGridView1.Rows.Remove(Marked(i))
            Next
            DataGridView1.MultiSelect = False
            For Each col As DataGridViewColumn In DataGridView1.Columns
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Next

            ' The refresh runs only when rows remain, because IdentifyDates reads the first and
            ' last rows.
            If DataGridView1.Rows.Count <> 0 Then
                Hilight_Errors()
                SelectFirstVisible()
                PopulateInfoBoxes()
                IdentifyDates()
                PopulateCharts()

            End If
        Catch ex As Exception
            ' Any failure in the filter leaves the grid empty rather than partly filtered.
            MessageBox.Show(ex.Message)

            DataGridView1.Rows.Clear()


        End Try
        Me.Cursor = Cursors.Default
        ToolStripProgressBar1.Value = 0

    End Sub






    ''' <summary>
    ''' Fills DataGridView2 as a backup of DataGridView1. Clone copies a row's structure but not its
    ''' values, so each cell value is copied across. The placeholder new row is skipped.
    ''' </summary>
    Private Sub Copy_DGV1_To_DGV2()
        Dim source As DataGridView = DataGridView1
        Dim destination As DataGridView = DataGridView2
        Dim rows As New List(Of DataGridViewRow)

        For Each row As DataGridViewRow In source.Rows
            If Not row.IsNewRow Then
                Dim tmp As DataGridViewRow = row.Clone
                For Each cell As DataGridViewCell In row.Cells
                    tmp.Cells(cell.ColumnIndex).Value = cell.Value
                Next
                rows.Add(tmp)
            End If
        Next


        ' Clearing the destination's columns also drops its old rows. The source's columns are
        ' cloned in before the rows are added, so the copied cells match them.
        destination.Columns.Clear()
        For Each dgvc As DataGridViewColumn In source.Columns
            destination.Columns.Add(dgvc.Clone)

        Next
        destination.Rows.AddRange(rows.ToArray)
    End Sub

    ''' <summary>
    ''' Mirror of Copy_DGV1_To_DGV2, restoring the backup's columns and rows into the main grid.
    ''' </summary>
    Private Sub Copy_DGV2_To_DGV1()

        Dim source As DataGridView = DataGridView2
        Dim destination As DataGridView = DataGridView1
        Dim rows As New List(Of DataGridViewRow)

        For Each row As DataGridViewRow In source.Rows
            If Not row.IsNewRow Then
                Dim tmp As DataGridViewRow = row.Clone
                For Each cell As DataGridViewCell In row.Cells
                    tmp.Cells(cell.ColumnIndex).Value = cell.Value
                Next
                rows.Add(tmp)
            End If
        Next


        destination.Columns.Clear()
        For Each dgvc As DataGridViewColumn In source.Columns
            destination.Columns.Add(dgvc.Clone)
        Next
        destination.Rows.AddRange(rows.ToArray)

    End Sub

    ''' <summary>
    ''' The Undo buttons of both filters copy the backup grid that the last load filled back, then
    ''' refresh as a load does.
    ''' </summary>
    Private Sub UndoFilter_Click(sender As Object, e As EventArgs) Handles UndoTxtFilter.Click, UndoDateFilter.Click
        If DataGridView2.Rows.Count <> 0 Then
            Copy_DGV2_To_DGV1()
            Hilight_Errors()
            SelectFirstVisible()
            PopulateInfoBoxes()
            IdentifyDates()
            PopulateCharts()
            AutoHidePreheatSoak()
        End If
    End Sub

    ''' <summary>
    ''' Selects the first cell of the first visible row. If no row is visible, nothing is selected.
    ''' </summary>
    Sub SelectFirstVisible()
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Visible = True Then
                DataGridView1.Rows(i).Cells(0).Selected = True
                Exit Sub
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Rewrites column 3 as text. When the TimeFormat setting is False it uses 12-hour "hh:mm tt";
    ''' otherwise it uses 24-hour "HH:mm". Under an English culture, 14:05 becomes "02:05 PM" or
    ''' "14:05". Each cell is parsed again with the current culture, so either output can be
    ''' switched to the other on a later call.
    ''' </summary>
    Sub ConvertTimes()
        If My.Settings.TimeFormat = False Then
            For i = 0 To DataGridView1.RowCount - 1

                DataGridView1.Rows(i).Cells(3).Value = Convert.ToDateTime(DataGridView1.Rows(i).Cells(3).Value).ToString("hh:mm tt")
            Next
        Else
            For i = 0 To DataGridView1.RowCount - 1

                DataGridView1.Rows(i).Cells(3).Value = Convert.ToDateTime(DataGridView1.Rows(i).Cells(3).Value).ToString("HH:mm")
            Next

        End If
    End Sub

    ''' <summary>
    ''' Sets the start picker from the first row's date and the end picker from the last row's date.
    ''' An empty grid throws here, and the error is shown, not raised.
    ''' </summary>
    Sub IdentifyDates()


        ' Month-first is tried before day-first, so text valid in both orders is read as
        ' month-first.
        Dim allowedFormats = New String() {"MM/dd/yyyy", "dd/MM/yyyy"}
        Dim result As Date
        Try

            ' IsDate follows the current culture. Otherwise the text is parsed as month-first or
            ' day-first, written back to the cell as dd/MM/yyyy and the parsed date goes to the
            ' picker; text that matches neither format is left as it is.
            If IsDate(DataGridView1.Rows(0).Cells(2).Value.ToString) Then
                DateTimePicker1.Value = DataGridView1.Rows(0).Cells(2).Value
            ElseIf DateTime.TryParseExact(DataGridView1.Rows(0).Cells(2).Value.ToString, allowedFormats, DateTimeFormatInfo.InvariantInfo, DateTimeStyles.None, result) Then
                DataGridView1.Rows(0).Cells(2).Value = result.ToString("dd/MM/yyyy")
                DateTimePicker1.Value = result
            End If

            If IsDate(DataGridView1.Rows(DataGridView1.RowCount - 1).Cells(2).Value.ToString) Then
                DateTimePicker2.Value = DataGridView1.Rows(DataGridView1.RowCount - 1).Cells(2).Value
            ElseIf DateTime.TryParseExact(DataGridView1.Rows(DataGridView1.RowCount - 1).Cells(2).Value.ToString, allowedFormats, DateTimeFormatInfo.InvariantInfo, DateTimeStyles.None, result) Then
                DataGridView1.Rows(DataGridView1.RowCount - 1).Cells(2).Value = result.ToString("dd/MM/yyyy")
                DateTimePicker2.Value = result
            End If

        Catch ex As Exception
            MessageBox.Show("IdentifyDates() " & ex.Message)
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens a maps place search for the label's text.
        Document_Open.Start("https://www.google.co.uk/maps/place/" & LinkLabel1.Text)
    End Sub

    Private Sub TelreTorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TelreTorToolStripMenuItem.Click, AdvanceWeldingToolStripMenuItem.Click
        Form2.Show()

    End Sub

    Private Sub CreditsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreditsToolStripMenuItem.Click

        Form4.Show()
    End Sub

    Private Sub PreferencesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreferencesToolStripMenuItem.Click
        Form3.Show()
    End Sub

    Private Sub ErrorDescriptionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ErrorDescriptionToolStripMenuItem.Click
        Form6.Show()
    End Sub

    Private Sub ViewSourceFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewSourceFileToolStripMenuItem.Click
        Form5.Show()
    End Sub

    ''' <summary>
    ''' Writes the grid's visible columns comma-separated: a line of their headers, then a line a
    ''' row.
    ''' </summary>
    Private Sub ExportToExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        Try
            ' With an empty grid, no dialog is shown and only a message appears.
            If DataGridView1.Rows.Count > 0 Then
                Dim textDialog As New SaveFileDialog
                textDialog.Filter = My.Resources.csv_Files_csv_txt_Files_txt
                textDialog.DefaultExt = "csv"
                textDialog.FileName = My.Resources.ADP_Query_csv
                If textDialog.ShowDialog() = DialogResult.OK Then
                    ' Hidden columns are left out of both the header line and every row line, so
                    ' each line has the same number of fields.
                    Dim Columns = DataGridView1.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).ToList()
                    Dim Lines As New List(Of String) From {String.Join(",", Columns.Select(Function(c) c.HeaderText))}
                    For Each row As DataGridViewRow In DataGridView1.Rows
                        Lines.Add(String.Join(",", Columns.Select(Function(c) Convert.ToString(row.Cells(c.Index).Value))))
                    Next
                    IO.File.WriteAllLines(textDialog.FileName, Lines)
                    MsgBox(My.Resources.Please_save_this_file_in_Excel, MsgBoxStyle.Information)
                    Document_Open.Start(textDialog.FileName)
                End If
            Else
                MsgBox(My.Resources.No_data_to_export)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The ClickOnce update check. Only a network-deployed copy can update itself.
    ''' </summary>
    Private Sub UpdateApplicationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateApplicationToolStripMenuItem.Click
        If My.Application.IsNetworkDeployed Then
            UpdateDeployment()
        Else
            MsgBox(My.Resources.Application_is_not_network_dep, MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Kept apart from the menu handler: Mono's System.Deployment lacks these types, and a method
    ''' that names them cannot run there at all.
    ''' </summary>
    Private Sub UpdateDeployment()
        ' CurrentDeployment is read only after the caller has checked IsNetworkDeployed.
        Dim AD As ApplicationDeployment = ApplicationDeployment.CurrentDeployment
        Dim info As UpdateCheckInfo
        Try
            info = AD.CheckForDetailedUpdate()
        Catch dde As DeploymentDownloadException
            MsgBox(My.Resources.The_new_version_of_the_applica & dde.Message & vbLf & vbLf & My.Resources.Please_check_your_network_conn)
            Return
        Catch ioe As InvalidOperationException
            MsgBox(My.Resources.This_application_cannot_be_upd & ioe.Message)
            Return
        End Try
        If Not info.UpdateAvailable Then
            MsgBox(AD.CurrentVersion.ToString() & My.Resources._is_the_most_current_version, MsgBoxStyle.Information)
            Return
        End If
        ' A required update shows a notice and installs without asking. An optional one installs
        ' only if the user picks OK.
        If info.IsUpdateRequired Then
            MsgBox(My.Resources.This_application_has_detected_ & My.Resources.version_to_version & info.MinimumRequiredVersion.ToString() & My.Resources._The_application_will_now_inst, MsgBoxStyle.Information, My.Resources.Update_Available)
        ElseIf MsgBox(My.Resources.An_update_is_available_Would_y, MsgBoxStyle.OkCancel, My.Resources.Update_Available) <> MsgBoxResult.Ok Then
            Return
        End If
        Try
            AD.Update()
            MsgBox(My.Resources.The_application_has_been_upgra)
            ' The new version takes effect once the application restarts.
            Application.Restart()
        Catch dde As DeploymentDownloadException
            MsgBox(My.Resources.Cannot_install_the_latest_vers & vbLf & vbLf & My.Resources.Please_check_your_network_conn)
        End Try
    End Sub

    ''' <summary>
    ''' Counts the visible rows by the error code in column 4, using ErrorArray. It then draws a
    ''' two-slice doughnut of good against bad welds and a bar chart of each nonzero error code. It
    ''' also fills the good and bad count boxes.
    ''' </summary>
    Private Sub PopulateCharts()
        Try
            Dim TotalJoints As Integer = 0
            ' The counts are cleared first, so each call reflects only the rows visible now.
            Array.Clear(ErrorArray, 0, ErrorArray.Length)

            For d As Integer = 0 To DataGridView1.Rows.Count - 1

                If DataGridView1.Rows(d).Visible = True Then
                    ' The code text indexes ErrorArray directly. A code outside its bounds throws,
                    ' and the Catch shows the message.
                    ErrorArray(DataGridView1.Rows(d).Cells(4).Value.ToString) += 1
                    TotalJoints += 1
                End If
            Next

            ' PercentCalc is the share of one joint. For example, with 20 visible rows and 15
            ' coded 0, it is 5, so the slices are 75 and 25.
            Dim PercentCalc As Decimal = 100 / TotalJoints
            Chart1.Titles.Clear()
            Chart1.Series(0).Points.Clear()

            ' Slice 0 is the good welds, with code 0.
            Chart1.Series(0).Points.AddXY("#PERCENT{P0}", {ErrorArray(0) * PercentCalc})
            Chart1.Series(0).Points(0).Color = Color.Green
            Chart1.Series(0).Points(0).LabelForeColor = Color.Yellow
            Chart1.Series(0).Points(0).LabelFormat = 1
            ' Slice 1 is every visible row with a nonzero code.
            Chart1.Series(0).Points.AddXY("#PERCENT{P0}", {(TotalJoints - ErrorArray(0)) * PercentCalc})
            Chart1.Series(0).Points(1).Color = Color.Red
            Chart1.Series(0).Points(1).LabelForeColor = Color.Yellow
            Chart1.Series(0).Points(1).LabelFormat = 1

            Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Doughnut
            Chart1.Series(0)("PieLabelStyle") = "Inside"
            Chart1.ChartAreas("ChartArea1").Area3DStyle.Enable3D = True
            Chart1.Series(0).ToolTip = "#PERCENT{P0}"

            'Generate Error Chart
            Chart2.Titles.Clear()

            ' Every code is copied, and code 0 is zeroed, so the axis scale reflects error codes
            ' only. For example, a maximum of 12 gives an interval of Round(2.4) = 2.
            Dim ExamineArray(127) As Integer
            Array.Copy(ErrorArray, ExamineArray, ErrorArray.Length)
            ExamineArray(0) = 0

            Chart2.Series(0).Points.Clear()

            Chart2.ChartAreas(0).AxisX.Minimum = 0
            Chart2.ChartAreas(0).AxisY.Minimum = 0
            ' With no error codes at all the maximum stays above the minimum of zero.
            Chart2.ChartAreas(0).AxisY.Maximum = Math.Max(ExamineArray.Max, 1)
            Chart2.ChartAreas(0).AxisY.Interval = Math.Round(ExamineArray.Max / 5, 0)
            ' Code 0 is skipped, and only codes with at least one row get a bar, with the code on
            ' the X axis.
            For i = 1 To ErrorArray.Length - 1
                If ErrorArray(i) <> 0 Then
                    Chart2.Series(0).Points.AddXY(i, ErrorArray(i))

                End If
            Next
            Chart2.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Bar
            Chart2.ChartAreas("ChartArea1").Area3DStyle.Enable3D = True
            Chart2.Series(0).ToolTip = My.Resources.Error0 & "#VALX" & My.Resources._Count0 & "#VAL{0}"
            ' The two boxes show the same counts as the doughnut slices.
            GoodWeldCountTxt.Text = ErrorArray(0).ToString
            BadWeldCountTxt.Text = (TotalJoints - ErrorArray(0)).ToString
        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Each report entry sets NumberOfJoints before calling GenerateReport, which runs with that
    ''' count. Three, two and one are the values used here.
    ''' </summary>
    Private Sub ThreeJointTo1PageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ThreeJointTo1PageToolStripMenuItem.Click
        NumberOfJoints = 3
        GenerateReport()

    End Sub
    ''' <summary>
    ''' Same as the three-joint entry, but with two joints.
    ''' </summary>
    Private Sub TwoJointsTo1PageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TwoJointsTo1PageToolStripMenuItem.Click
        NumberOfJoints = 2
        GenerateReport()
    End Sub

    ''' <summary>
    ''' Same as the three-joint entry, but with one joint.
    ''' </summary>
    Private Sub OneJointTo1PageToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles OneJointTo1PageToolStripMenuItem1.Click
        NumberOfJoints = 1
        GenerateReport()
    End Sub
End Class
