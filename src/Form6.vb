''' <summary>
''' Builds a lookup table of status and error codes when the form loads. A 128-slot array indexed by
''' code number is filled from resource strings for the defined codes, and each index then becomes
''' one grid row holding the code and its text. Rows whose slot was never assigned are hidden rather
''' than removed, so each row's index still equals its code.
''' </summary>
Public Class Form6

    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim err_text As String()
        ' 0 To 127 gives 128 slots, one per code. Slots not assigned below stay Nothing.
        ReDim err_text(0 To 127)

        err_text(0) = My.Resources.Weld_Ok
        err_text(1) = My.Resources.Stuck_button_on_start_up
        err_text(2) = My.Resources.Output_fault_before_weld_start
        err_text(3) = My.Resources.Toroid_thermal_switch_tripped
        err_text(4) = My.Resources.No_calibration
        err_text(5) = My.Resources.Case_temperature_sensor_failt_
        err_text(6) = My.Resources.Case_temperature_out_of_limits
        err_text(7) = My.Resources.Ambient_temperature_less_than_
        err_text(8) = My.Resources.Ambient_temperature_more_than_
        ' Several codes point to the same Error_Undefined resource. They still hold text, so their
        ' rows stay visible.
        err_text(9) = My.Resources.Error_Undefined
        err_text(10) = My.Resources.Low_supply_frequency_40Hz
        err_text(11) = My.Resources.High_supply_frequency_70Hz
        err_text(12) = My.Resources.High_supply_voltage_140V
        err_text(13) = My.Resources.Low_supply_voltage_95V
        err_text(14) = My.Resources.Relay_failed_to_latch_on_weld_
        err_text(15) = My.Resources.Error_Undefined
        err_text(16) = My.Resources.Error_Undefined
        err_text(17) = My.Resources.Error_Undefined
        err_text(18) = My.Resources.Error_Undefined
        err_text(19) = My.Resources.Triac_short_circuit
        err_text(20) = My.Resources.Low_output_volts_1_25
        err_text(21) = My.Resources.High_output_volts_1_25
        err_text(22) = My.Resources.Excess_output_volts_6_25
        err_text(23) = My.Resources.Low_output_current_2_5A
        err_text(24) = My.Resources.Shorted_turn_detected_in_fitti
        err_text(25) = My.Resources.User_stop_button_pressed
        err_text(26) = My.Resources.Relay_unlatched
        err_text(27) = My.Resources.Fitting_open_circuit
        err_text(28) = My.Resources.Error_Undefined
        err_text(29) = My.Resources.Error_Undefined
        err_text(30) = My.Resources.Barcode_mode_No_fitting_connec
        err_text(31) = My.Resources.Barcode_mode_Ohms_error
        err_text(32) = My.Resources.Error_Undefined
        err_text(33) = My.Resources.Error_Undefined
        err_text(34) = My.Resources.Fitting_resistance_too_low
        err_text(35) = My.Resources.Fitting_diameter_too_big
        err_text(36) = My.Resources.Error_Undefined
        err_text(37) = My.Resources.Error_Undefined
        err_text(38) = My.Resources.Error_Undefined
        err_text(39) = My.Resources.Error_Undefined
        err_text(40) = My.Resources.Barcode_invalid_Temperature_co
        err_text(41) = My.Resources.Barcode_invalid_Resistance_coe
        err_text(42) = My.Resources.Barcode_invalid_Welding_voltag
        err_text(43) = My.Resources.Barcode_invalid_Regulation_mod
        err_text(44) = My.Resources.Barcode_invalid_Fitting_size
        err_text(45) = My.Resources.Barcode_invalid_Cooling_time
        err_text(46) = My.Resources.Barcode_invalid_Fusion_cycle_t
        err_text(47) = My.Resources.Barcode_invalid_Energy_correct
        err_text(48) = My.Resources.Barcode_invalid_Component_type
        err_text(49) = My.Resources.Barcode_invalid_Check_digit
        err_text(50) = My.Resources.USB_memory_Disk_full
        err_text(51) = My.Resources.USB_memory_File_allocation_tab
        err_text(52) = My.Resources.USB_memory_File_not_found
        ' Codes 53 to 72 and the other skipped numbers get no text, so their rows are hidden
        ' later.
        err_text(73) = My.Resources.Error_73_Exp_Text
        err_text(74) = My.Resources.Error_74_Exp_Text
        err_text(75) = My.Resources.Error_75_Exp_Text
        err_text(81) = My.Resources.Error_81_Exp_Text
        err_text(82) = My.Resources.Error_82_Exp_Text
        err_text(83) = My.Resources.Error_83_Exp_Text
        err_text(99) = My.Resources.Error_99_Exp_Text
        err_text(112) = My.Resources.Error_112_Exp_Text
        err_text(127) = My.Resources.Power_Off_Failure

        ' The code column keeps a fixed width of 100 pixels, and the text column grows to fit its
        ' longest entry.
        DataGridView1.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView1.Columns(0).Width = 100
        DataGridView1.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

        For Index1 As Integer = 0 To err_text.Length - 1
            ' One row is added per slot, so row index equals code number only if the grid starts
            ' with no rows.
            DataGridView1.Rows.Add(1)
            DataGridView1.Rows(Index1).Cells(0).Value = Index1
            DataGridView1.Rows(Index1).Cells(1).Value = err_text(Index1)
        Next

        For Index1 As Integer = 0 To DataGridView1.Rows.Count - 1
            ' Hiding instead of deleting keeps the row positions aligned with the code numbers.
            If DataGridView1.Rows(Index1).Cells(1).Value = Nothing Then
                DataGridView1.Rows(Index1).Visible = False
            End If
        Next

    End Sub
End Class
