' Fills a detail panel from the grid's current weld row and narrows the grid to the rows that
' match a search value. PopulateInfoBoxes reads fixed cell positions of DataGridView1.CurrentRow.
' It picks a fitting picture from the type text and an error description and picture from the
' error code text. Filter_Click selects every row whose chosen column differs from TextBox1 and
' removes those rows. It then calls the highlight, selection, info box, date and chart routines in
' that order, so PopulateInfoBoxes reads whichever row is current after SelectFirstVisible.
' Form1_Load sets the title, status text, short date pattern and drag-and-drop once at start-up.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every read uses a fixed cell index, so the grid's column order must keep these positions: 23
    ''' is the fitting type, 4 the error code and 18 the location. Each cell value is converted
    ''' late-bound to String when it is assigned to a text box.
    ''' </summary>
    Private Sub PopulateInfoBoxes()
        Try

            Dim FittingTypeValue As String
            ' Assigning the cell's Object to a String converts it. A value that cannot convert
            ' throws and ends in the Catch, so the later boxes are not filled.
            FittingTypeValue = DataGridView1.CurrentRow.Cells(23).Value
            ' Comparing a String to Nothing with = is true for both Nothing and an empty string,
            ' so a blank type also shows No_Image.
            If FittingTypeValue = Nothing Then
                PictureBox1.BackgroundImage = My.Resources.No_Image
            ElseIf FittingTypeValue = "Coupler" Or FittingTypeValue = "Monofiliar Coupler" Then
                PictureBox1.BackgroundImage = My.Resources.Coupler
            ElseIf FittingTypeValue = "Socket" Or FittingTypeValue = "Single Socket" Then
                ' Socket types show the same Coupler picture as couplers.
                PictureBox1.BackgroundImage = My.Resources.Coupler
            ElseIf FittingTypeValue = "Saddle" Or FittingTypeValue = "Tapping Tee" Or FittingTypeValue = "Tapping tee or Saddle" Or FittingTypeValue = "(TWD) Tapping Tee" Then
                PictureBox1.BackgroundImage = My.Resources.Saddle
            ElseIf FittingTypeValue = "Reducer" Then
                PictureBox1.BackgroundImage = My.Resources.Reducer
            ElseIf FittingTypeValue = "Elbow" Then
                PictureBox1.BackgroundImage = My.Resources.Elbow
            ElseIf FittingTypeValue = "Tee" Then
                PictureBox1.BackgroundImage = My.Resources.Tee
            Else
                PictureBox1.BackgroundImage = My.Resources.No_Image
            End If

            ' The text box shows the raw cell text, even when the type matched no picture and
            ' No_Image is shown.
            FittingTypeTxt.Text = DataGridView1.CurrentRow.Cells(23).Value

            FittingDiameterTxt.Text = DataGridView1.CurrentRow.Cells(24).Value
            ExpectedTimeTxt.Text = DataGridView1.CurrentRow.Cells(9).Value
            FittingResistanceTxt.Text = DataGridView1.CurrentRow.Cells(13).Value
            FittingManuTxt.Text = DataGridView1.CurrentRow.Cells(22).Value
            WeldingBarcodeTxt.Text = DataGridView1.CurrentRow.Cells(26).Value
            WeldNumberTxt.Text = DataGridView1.CurrentRow.Cells(0).Value
            WeldDateTxt.Text = DataGridView1.CurrentRow.Cells(2).Value
            WeldTimeTxt.Text = DataGridView1.CurrentRow.Cells(3).Value
            AmbTempTxt.Text = DataGridView1.CurrentRow.Cells(25).Value
            ActualTimeTxt.Text = DataGridView1.CurrentRow.Cells(10).Value
            CoolTimeTxt.Text = DataGridView1.CurrentRow.Cells(11).Value
            SetVoltageTxt.Text = DataGridView1.CurrentRow.Cells(12).Value
            WeldEnergyTxt.Text = DataGridView1.CurrentRow.Cells(15).Value
            PipeScrapedTxt.Text = DataGridView1.CurrentRow.Cells(20).Value
            PipeClampedTxt.Text = DataGridView1.CurrentRow.Cells(21).Value
            OpNameTxt.Text = DataGridView1.CurrentRow.Cells(16).Value
            OpNumberTxt.Text = DataGridView1.CurrentRow.Cells(17).Value
            ' This cell is kept as Object, unlike the others, so a Nothing cell is tested directly
            ' instead of being converted first.
            Dim LocationValue As Object = DataGridView1.CurrentRow.Cells(18).Value
            ' OrElse stops before ToString when the cell is Nothing. "***" counts as no location,
            ' so the link shows it but is disabled and cannot be clicked.
            If LocationValue Is Nothing OrElse LocationValue.ToString() = "***" Then
                LinkLabel1.Text = "***"
                LinkLabel1.Enabled = False
            Else
                LinkLabel1.Text = LocationValue.ToString()
                LinkLabel1.Enabled = True
            End If


            JobReferenceTxt.Text = DataGridView1.CurrentRow.Cells(19).Value
            SerialNoTxt.Text = DataGridView1.CurrentRow.Cells(1).Value

            Dim ErrorCodeValue As String
            ' The same String conversion applies here, and a failed conversion also ends in the
            ' Catch.
            ErrorCodeValue = DataGridView1.CurrentRow.Cells(4).Value
            ErrorCodeTxt.Text = ErrorCodeValue
            ' As with the fitting type, both Nothing and an empty string take this branch.
            If ErrorCodeValue = Nothing Then
                ErrorDesc.Text = My.Resources.No_error_recorded
                PictureBox2.BackgroundImage = My.Resources.No_Image
            ElseIf ErrorCodeValue = "0" Then
                ErrorDesc.Text = My.Resources.Weld_Ok
                PictureBox2.BackgroundImage = My.Resources.OK_TICK
            ElseIf ErrorCodeValue = "1" Then
                ErrorDesc.Text = My.Resources.Stuck_button_on_start_up
                PictureBox2.BackgroundImage = My.Resources.No_Image
            ElseIf ErrorCodeValue = "2" Then
                ErrorDesc.Text = My.Resources.Output_fault_before_weld_start
                PictureBox2.BackgroundImage = My.Resources.No_Image
            ElseIf ErrorCodeValue = "3" Then
                ErrorDesc.Text = My.Resources.Toroid_thermal_switch_tripped
                PictureBox2.BackgroundImage = My.Resources.No_Image
            ElseIf ErrorCodeValue = "4" Then
                ErrorDesc.Text = My.Resources.No_calibration
                PictureBox2.BackgroundImage = My.Resources.No_Image
            ElseIf ErrorCodeValue = "5" Then
                ErrorDesc.Text = My.Resources.Case_temperature_sensor_failt_
                PictureBox2.BackgroundImage = My.Resources.No_Image
            ElseIf ErrorCodeValue = "6" Then
                ErrorDesc.Text = My.Resources.Case_temperature_out_of_limits
                PictureBox2.BackgroundImage = My.Resources.No_Image
            ElseIf ErrorCodeValue = "7" Then
                ErrorDesc.Text = My.Resources.Ambient_temperature_less_than_
                PictureBox2.BackgroundImage = My.Resources.Cold
            ElseIf ErrorCodeValue = "8" Then
                ErrorDesc.Text = My.Resources.Ambient_temperature_more_than_
                PictureBox2.BackgroundImage = My.Resources.Hot
            ElseIf ErrorCodeValue = "10" Then
                ErrorDesc.Text = My.Resources.Low_supply_frequency_40Hz
                PictureBox2.BackgroundImage = My.Resources.Low_High_Frequency
            ElseIf ErrorCodeValue = "11" Then
                ErrorDesc.Text = My.Resources.High_supply_frequency_70Hz
                PictureBox2.BackgroundImage = My.Resources.Low_High_Frequency
            ElseIf ErrorCodeValue = "12" Then
                ErrorDesc.Text = My.Resources.High_supply_voltage_140V
                PictureBox2.BackgroundImage = My.Resources.Low_High_Frequency
            ElseIf ErrorCodeValue = "13" Then
                ErrorDesc.Text = My.Resources.Low_supply_voltage_95V
                PictureBox2.BackgroundImage = My.Resources.Low_High_Frequency
            ElseIf ErrorCodeValue = "14" Then
                ErrorDesc.Text = My.Resources.Relay_failed_to_latch_on_weld_
                PictureBox2.BackgroundImage = My.Resources.No_Image
            ElseIf ErrorCodeValue = "19" Then
                ErrorDesc.Text = My.Resources.Triac_short_circuit
                PictureBox2.BackgroundImage = My.Resources.triac
            ElseIf ErrorCodeValue = "20" Then
                ErrorDesc.Text = My.Resources.Low_output_volts_1_25
                PictureBox2.BackgroundImage = My.Resources.Voltmeter
            ElseIf ErrorCodeValue = "21" Then
                ErrorDesc.Text = My.Resources.High_output_volts_1_25
                PictureBox2.BackgroundImage = My.Resources.Voltmeter
            ElseIf ErrorCodeValue = "22" Then
                ErrorDesc.Text = My.Resources.Excess_output_volts_6_25
                PictureBox2.BackgroundImage = My.Resources.Voltmeter
            ElseIf ErrorCodeValue = "23" Then
                ErrorDesc.Text = My.Resources.Low_output_current_2_5A
                PictureBox2.BackgroundImage = My.Resources.Ammeter
            ElseIf ErrorCodeValue = "24" Then
                ErrorDesc.Text = My.Resources.Shorted_turn_detected_in_fitti
                PictureBox2.BackgroundImage = My.Resources.Short1
            ElseIf ErrorCodeValue = "25" Then
                ErrorDesc.Text = My.Resources.User_stop_button_pressed
                PictureBox2.BackgroundImage = My.Resources.Stop_button
            ElseIf ErrorCodeValue = "26" Then
                ErrorDesc.Text = My.Resources.Relay_unlatched
                PictureBox2.BackgroundImage = My.Resources.No_Image
            ElseIf ErrorCodeValue = "27" Then
                ErrorDesc.Text = My.Resources.Fitting_open_circuit
                PictureBox2.BackgroundImage = My.Resources.Open_circuit
            ElseIf ErrorCodeValue = "30" Then
                ErrorDesc.Text = My.Resources.Barcode_mode_No_fitting_connec
                PictureBox2.BackgroundImage = My.Resources.Barcode
            ElseIf ErrorCodeValue = "31" Then
                ErrorDesc.Text = My.Resources.Barcode_mode_Ohms_error
                PictureBox2.BackgroundImage = My.Resources.Barcode
            ElseIf ErrorCodeValue = "34" Then
                ErrorDesc.Text = My.Resources.Fitting_resistance_too_low
                PictureBox2.BackgroundImage = My.Resources.No_Image
            ElseIf ErrorCodeValue = "35" Then
                ErrorDesc.Text = My.Resources.Fitting_diameter_too_big
                PictureBox2.BackgroundImage = My.Resources.No_Image
            ElseIf ErrorCodeValue = "40" Then
                ErrorDesc.Text = My.Resources.Barcode_invalid_Temperature_co
                PictureBox2.BackgroundImage = My.Resources.Barcode
            ElseIf ErrorCodeValue = "41" Then
                ErrorDesc.Text = My.Resources.Barcode_invalid_Resistance_coe
                PictureBox2.BackgroundImage = My.Resources.Barcode
            ElseIf ErrorCodeValue = "42" Then
                ErrorDesc.Text = My.Resources.Barcode_invalid_Welding_voltag
                PictureBox2.BackgroundImage = My.Resources.Barcode
            ElseIf ErrorCodeValue = "43" Then
                ErrorDesc.Text = My.Resources.Barcode_invalid_Regulation_mod
                PictureBox2.BackgroundImage = My.Resources.Barcode
            ElseIf ErrorCodeValue = "44" Then
                ErrorDesc.Text = My.Resources.Barcode_invalid_Fitting_size
                PictureBox2.BackgroundImage = My.Resources.Barcode
            ElseIf ErrorCodeValue = "45" Then
                ErrorDesc.Text = My.Resources.Barcode_invalid_Cooling_time
                PictureBox2.BackgroundImage = My.Resources.Barcode
            ElseIf ErrorCodeValue = "46" Then
                ErrorDesc.Text = My.Resources.Barcode_invalid_Fusion_cycle_t
                PictureBox2.BackgroundImage = My.Resources.Barcode
            ElseIf ErrorCodeValue = "47" Then
                ErrorDesc.Text = My.Resources.Barcode_invalid_Energy_correct
                PictureBox2.BackgroundImage = My.Resources.Barcode
            ElseIf ErrorCodeValue = "48" Then
                ErrorDesc.Text = My.Resources.Barcode_invalid_Component_type
                PictureBox2.BackgroundImage = My.Resources.Barcode
            ElseIf ErrorCodeValue = "49" Then
                ErrorDesc.Text = My.Resources.Barcode_invalid_Check_digit
                PictureBox2.BackgroundImage = My.Resources.Barcode
            ElseIf ErrorCodeValue = "50" Then
                ErrorDesc.Text = My.Resources.USB_memory_Disk_full
                PictureBox2.BackgroundImage = My.Resources.USB
            ElseIf ErrorCodeValue = "51" Then
                ErrorDesc.Text = My.Resources.USB_memory_File_allocation_tab
                PictureBox2.BackgroundImage = My.Resources.USB
            ElseIf ErrorCodeValue = "52" Then
                ErrorDesc.Text = My.Resources.USB_memory_File_not_found
                PictureBox2.BackgroundImage = My.Resources.USB
            ElseIf ErrorCodeValue = "99" Then
                ErrorDesc.Text = My.Resources.Error_99_Exp_Text
                PictureBox2.BackgroundImage = My.Resources.No_Image
            ElseIf ErrorCodeValue = "112" Then
                ErrorDesc.Text = My.Resources.Error_112_Exp_Text
                PictureBox2.BackgroundImage = My.Resources.Voltmeter
            ElseIf ErrorCodeValue = "127" Then
                ErrorDesc.Text = My.Resources.Power_Off_Failure
                PictureBox2.BackgroundImage = My.Resources.Power_off
            Else
                ErrorDesc.Text = My.Resources.Error_Undefined
                PictureBox2.BackgroundImage = My.Resources.No_Image
            End If

        Catch ex As Exception
            ' Boxes set before the failure keep their new values, and the rest keep the previous
            ' row's values.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolStripStatusLabel1.Text = My.Resources.Ctrl_A_to_open_a_new
        ToolStripStatusLabel2.Text = ""
        ' Update repaints the strip at once instead of waiting for the next paint cycle.
        StatusStrip1.Update()
        ' Appends the running assembly's version, separated by a space, to the title set in the
        ' designer.
        Me.Text = Me.Text & " " & My.Application.Info.Version.ToString()

        ' A culture created from the current culture's name is writable, so its short date pattern
        ' can be changed. The current culture object itself may be read-only.
        Dim info As System.Globalization.CultureInfo = New System.Globalization.CultureInfo(System.Globalization.CultureInfo.CurrentCulture.ToString())
        info.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        ' Only this thread's culture changes. Dates formatted or parsed on the UI thread after
        ' this use day/month/year, so day 5 of month 3 shows as 05/03 followed by the four-digit
        ' year.
        System.Threading.Thread.CurrentThread.CurrentCulture = info
        ' Lets the form receive drag-and-drop events.
        Me.AllowDrop = True
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps only the rows whose chosen column matches TextBox1 exactly. Rows that do not match are
    ''' selected and then removed, so a later filter cannot bring them back and successive filters
    ''' narrow the same grid.
    ''' </summary>
    Private Sub Filter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Filter.Click
        Dim rowIndex As Integer

        ' The filter runs only once a column is chosen from the list, because SelectedIndex is
        ' the column index.
        If ComboBox1.SelectedIndex <> -1 Then
            'Unhides hidden rows before we perform a new search
            For Each row In DataGridView1.Rows
                ' Visibility is reset so rows hidden by earlier code take part in the comparison
                ' and can be kept.
                row.Visible = True
            Next row

            ' Set before the long loop. The default cursor is restored after the Try, whether it
            ' succeeds or fails.
            Me.Cursor = Cursors.WaitCursor

            Try

                'Disables Auto sizing
                For Each c As DataGridViewColumn In DataGridView1.Columns
                    ' With AllCells sizing, each row change can re-measure every column. Turning
                    ' it off stops the loop and the removals from doing that over and over.
                    c.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                Next

                ' rowIndex is kept alongside the For Each, which does not use its own loop variable.
                rowIndex = 0

                ' With multi-select on, each Selected = True adds to the selection instead of
                ' replacing it, so a row selected before the filter is unselected first.
                DataGridView1.MultiSelect = True
                DataGridView1.ClearSelection()

                For Each Row In DataGridView1.Rows
                    ' The combo box item order must match the grid's column order, because
                    ' SelectedIndex is used as the column index. Cells are compared as text, so a
                    ' null or numeric cell cannot throw. An empty text box marks every row whose
                    ' cell is not empty.
                    If Convert.ToString(DataGridView1.Rows(rowIndex).Cells(ComboBox1.SelectedIndex).Value) <> TextBox1.Text Then
                        DataGridView1.Rows(rowIndex).Selected = True
                    End If
                    'Update the progress bar
                    If DataGridView1.RowCount > 1 Then
                        ' The guard avoids dividing by zero. With 5 rows the step is 100 / 4 = 25,
                        ' so rowIndex 0 to 4 maps to 0 to 100. With 4 rows, index 2 gives 66.67,
                        ' which rounds to 67 when stored.
                        ToolStripProgressBar1.Value = (100 / (DataGridView1.RowCount - 1)) * rowIndex
                    End If
                    rowIndex += 1
                Next

                'Delete all the selected rows (Non matching entries)
                ' The selection is copied first, because Mono's grid drops it on each Remove.
                Dim Marked As List(Of DataGridViewRow) = DataGridView1.SelectedRows.Cast(Of DataGridViewRow).ToList()
                ' Rows are removed by object reference, so the index shift after each removal does
                ' not change which rows go.
                For ii As Integer = Marked.Count - 1 To 0 Step -1

                    DataGridView1.Rows.Remove(Marked(ii))
                Next ii

                ' Returns the grid to single-row selection after the batch removal.
                DataGridView1.MultiSelect = False

                'Re-enables Auto sizing
                For Each c As DataGridViewColumn In DataGridView1.Columns
                    ' Widths are measured again, now over the remaining rows only.
                    c.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                Next

                ' With no rows left the refresh is skipped, because PopulateInfoBoxes reads
                ' CurrentRow. The detail boxes and charts then keep their earlier content.
                If DataGridView1.Rows.Count <> 0 Then
                    Hilight_Errors()
                    SelectFirstVisible()
                    ' Runs after SelectFirstVisible so that it reads the row that is current at
                    ' that point.
                    PopulateInfoBoxes()
                    IdentifyDates()
                    PopulateCharts()
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                ' After an error the grid is emptied instead of being left partly filtered.
                DataGridView1.Rows.Clear()
            End Try

            Me.Cursor = Cursors.Default
            ' Resets the bar whether the loop finished or failed, but only when a column was
            ' chosen.
            ToolStripProgressBar1.Value = 0

        End If

    End Sub
End Class
