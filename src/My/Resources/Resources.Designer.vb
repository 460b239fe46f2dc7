Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("RalroTix.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property _0s() As String
            Get
                Return ResourceManager.GetString("_0s", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _Count() As String
            Get
                Return ResourceManager.GetString("_Count", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _Count0() As String
            Get
                Return ResourceManager.GetString("_Count0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _Error() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_Error", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _is_the_most_current_version() As String
            Get
                Return ResourceManager.GetString("_is_the_most_current_version", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _Ohms() As String
            Get
                Return ResourceManager.GetString("_Ohms", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _pdf() As String
            Get
                Return ResourceManager.GetString("_pdf", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _PERCENT_P0() As String
            Get
                Return ResourceManager.GetString("_PERCENT_P0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _pfd() As String
            Get
                Return ResourceManager.GetString("_pfd", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _TAB() As String
            Get
                Return ResourceManager.GetString("_TAB", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _The_application_will_now_inst() As String
            Get
                Return ResourceManager.GetString("_The_application_will_now_inst", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _VAL_0() As String
            Get
                Return ResourceManager.GetString("_VAL_0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property _VALX() As String
            Get
                Return ResourceManager.GetString("_VALX", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Actual_Preheat() As String
            Get
                Return ResourceManager.GetString("Actual_Preheat", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Actual_Soak() As String
            Get
                Return ResourceManager.GetString("Actual_Soak", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Actual_Time() As String
            Get
                Return ResourceManager.GetString("Actual_Time", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Actual_Voltage() As String
            Get
                Return ResourceManager.GetString("Actual_Voltage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property ADP_Arrows_48x48() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ADP_Arrows_48x48", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        Friend ReadOnly Property ADP_Query_csv() As String
            Get
                Return ResourceManager.GetString("ADP_Query_csv", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RalroTix() As String
            Get
                Return ResourceManager.GetString("RalroTix", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RalroTix_Logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RalroTix_Logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property TelreTor_Logo_2014() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TelreTor_Logo_2014", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Ambient_Temperature() As String
            Get
                Return ResourceManager.GetString("Ambient_Temperature", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Ambient_temperature_less_than_() As String
            Get
                Return ResourceManager.GetString("Ambient_temperature_less_than_", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Ambient_temperature_more_than_() As String
            Get
                Return ResourceManager.GetString("Ambient_temperature_more_than_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Ammeter() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ammeter", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property An_update_is_available_Would_y() As String
            Get
                Return ResourceManager.GetString("An_update_is_available_Would_y", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Application_is_not_network_dep() As String
            Get
                Return ResourceManager.GetString("Application_is_not_network_dep", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property AW_Arrows_lozenge_48x48() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("AW_Arrows_lozenge_48x48", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Barcode() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Barcode", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Barcode_invalid_Check_digit() As String
            Get
                Return ResourceManager.GetString("Barcode_invalid_Check_digit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Barcode_invalid_Component_type() As String
            Get
                Return ResourceManager.GetString("Barcode_invalid_Component_type", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Barcode_invalid_Cooling_time() As String
            Get
                Return ResourceManager.GetString("Barcode_invalid_Cooling_time", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Barcode_invalid_Energy_correct() As String
            Get
                Return ResourceManager.GetString("Barcode_invalid_Energy_correct", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Barcode_invalid_Fitting_size() As String
            Get
                Return ResourceManager.GetString("Barcode_invalid_Fitting_size", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Barcode_invalid_Fusion_cycle_t() As String
            Get
                Return ResourceManager.GetString("Barcode_invalid_Fusion_cycle_t", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Barcode_invalid_Regulation_mod() As String
            Get
                Return ResourceManager.GetString("Barcode_invalid_Regulation_mod", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Barcode_invalid_Resistance_coe() As String
            Get
                Return ResourceManager.GetString("Barcode_invalid_Resistance_coe", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Barcode_invalid_Temperature_co() As String
            Get
                Return ResourceManager.GetString("Barcode_invalid_Temperature_co", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Barcode_invalid_Welding_voltag() As String
            Get
                Return ResourceManager.GetString("Barcode_invalid_Welding_voltag", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Barcode_mode_No_fitting_connec() As String
            Get
                Return ResourceManager.GetString("Barcode_mode_No_fitting_connec", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Barcode_mode_Ohms_error() As String
            Get
                Return ResourceManager.GetString("Barcode_mode_Ohms_error", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Cannot_install_the_latest_vers() As String
            Get
                Return ResourceManager.GetString("Cannot_install_the_latest_vers", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Case_temperature_out_of_limits() As String
            Get
                Return ResourceManager.GetString("Case_temperature_out_of_limits", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Case_temperature_sensor_failt_() As String
            Get
                Return ResourceManager.GetString("Case_temperature_sensor_failt_", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ChartArea1() As String
            Get
                Return ResourceManager.GetString("ChartArea1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ColCoolTime() As String
            Get
                Return ResourceManager.GetString("ColCoolTime", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Cold() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Cold", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Contains_corrupt_data() As String
            Get
                Return ResourceManager.GetString("Contains_corrupt_data", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Contains_no_weld_data() As String
            Get
                Return ResourceManager.GetString("Contains_no_weld_data", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Cool_Time() As String
            Get
                Return ResourceManager.GetString("Cool_Time", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Coupler() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Coupler", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Coupler0() As String
            Get
                Return ResourceManager.GetString("Coupler0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property csv_Files_csv_txt_Files_txt() As String
            Get
                Return ResourceManager.GetString("csv_Files_csv_txt_Files_txt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Ctrl_A_to_open_a_new() As String
            Get
                Return ResourceManager.GetString("Ctrl_A_to_open_a_new", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Ctrl_O_or_Ctrl_A_to_open_a_new() As String
            Get
                Return ResourceManager.GetString("Ctrl_O_or_Ctrl_A_to_open_a_new", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Czas_Studzenia() As String
            Get
                Return ResourceManager.GetString("Czas_Studzenia", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property dd_MM_yyyy() As String
            Get
                Return ResourceManager.GetString("dd_MM_yyyy", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ddMMyyhhmmss() As String
            Get
                Return ResourceManager.GetString("ddMMyyhhmmss", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Decrypting_pfd_and_Validating_() As String
            Get
                Return ResourceManager.GetString("Decrypting_pfd_and_Validating_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Elbow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Elbow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Elbow0() As String
            Get
                Return ResourceManager.GetString("Elbow0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Error_100_Exp_Text() As String
            Get
                Return ResourceManager.GetString("Error_100_Exp_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Error_112_Exp_Text() As String
            Get
                Return ResourceManager.GetString("Error_112_Exp_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Error_73_Exp_Text() As String
            Get
                Return ResourceManager.GetString("Error_73_Exp_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Error_74_Exp_Text() As String
            Get
                Return ResourceManager.GetString("Error_74_Exp_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Error_75_Exp_Text() As String
            Get
                Return ResourceManager.GetString("Error_75_Exp_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Error_81_Exp_Text() As String
            Get
                Return ResourceManager.GetString("Error_81_Exp_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Error_82_Exp_Text() As String
            Get
                Return ResourceManager.GetString("Error_82_Exp_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Error_83_Exp_Text() As String
            Get
                Return ResourceManager.GetString("Error_83_Exp_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Error_99_Exp_Text() As String
            Get
                Return ResourceManager.GetString("Error_99_Exp_Text", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Error_Analysis() As String
            Get
                Return ResourceManager.GetString("Error_Analysis", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Error_Code() As String
            Get
                Return ResourceManager.GetString("Error_Code", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Error_Undefined() As String
            Get
                Return ResourceManager.GetString("Error_Undefined", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Error0() As String
            Get
                Return ResourceManager.GetString("Error0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Excess_output_volts_6_25() As String
            Get
                Return ResourceManager.GetString("Excess_output_volts_6_25", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Expected_Preheat() As String
            Get
                Return ResourceManager.GetString("Expected_Preheat", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Expected_Soak() As String
            Get
                Return ResourceManager.GetString("Expected_Soak", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Expected_Time() As String
            Get
                Return ResourceManager.GetString("Expected_Time", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property f() As String
            Get
                Return ResourceManager.GetString("f", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property FAIL() As String
            Get
                Return ResourceManager.GetString("FAIL", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property File() As String
            Get
                Return ResourceManager.GetString("File", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property File_and_Report_Information() As String
            Get
                Return ResourceManager.GetString("File_and_Report_Information", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property File_Name() As String
            Get
                Return ResourceManager.GetString("File_Name", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property File_Name0() As String
            Get
                Return ResourceManager.GetString("File_Name0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property File_Size_in_Bytes() As String
            Get
                Return ResourceManager.GetString("File_Size_in_Bytes", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property File_Size_in_Bytes0() As String
            Get
                Return ResourceManager.GetString("File_Size_in_Bytes0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Find() As String
            Get
                Return ResourceManager.GetString("Find", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Find_Next() As String
            Get
                Return ResourceManager.GetString("Find_Next", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fitting_Diameter() As String
            Get
                Return ResourceManager.GetString("Fitting_Diameter", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fitting_diameter_too_big() As String
            Get
                Return ResourceManager.GetString("Fitting_diameter_too_big", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fitting_Manufacturer() As String
            Get
                Return ResourceManager.GetString("Fitting_Manufacturer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fitting_open_circuit() As String
            Get
                Return ResourceManager.GetString("Fitting_open_circuit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fitting_Resistance() As String
            Get
                Return ResourceManager.GetString("Fitting_Resistance", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fitting_resistance_too_low() As String
            Get
                Return ResourceManager.GetString("Fitting_resistance_too_low", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Fitting_Type() As String
            Get
                Return ResourceManager.GetString("Fitting_Type", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property HH_mm() As String
            Get
                Return ResourceManager.GetString("HH_mm", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property hh_mm_tt() As String
            Get
                Return ResourceManager.GetString("hh_mm_tt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property High_output_volts_1_25() As String
            Get
                Return ResourceManager.GetString("High_output_volts_1_25", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property High_supply_frequency_70Hz() As String
            Get
                Return ResourceManager.GetString("High_supply_frequency_70Hz", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property High_supply_voltage_140V() As String
            Get
                Return ResourceManager.GetString("High_supply_voltage_140V", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Hot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Hot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property http_www_telretor_co_uk() As String
            Get
                Return ResourceManager.GetString("http_www_telretor_co_uk", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property https_www_google_co_uk_maps_pl() As String
            Get
                Return ResourceManager.GetString("https_www_google_co_uk_maps_pl", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icons8_About_64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icons8_About_64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icons8_Add_File_64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icons8_Add_File_64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icons8_Administrative_Tools_64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icons8_Administrative_Tools_64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icons8_Classroom_64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icons8_Classroom_64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icons8_Downloading_Updates_64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icons8_Downloading_Updates_64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icons8_Exit_64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icons8_Exit_64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icons8_File_Preview_64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icons8_File_Preview_64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icons8_Merge_Files_64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icons8_Merge_Files_64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icons8_Microsoft_Excel_64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icons8_Microsoft_Excel_64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icons8_Print_64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icons8_Print_64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icons8_Statistics_64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icons8_Statistics_64", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property icons8_view_details_512() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icons8_view_details_512", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property IdentifyDates() As String
            Get
                Return ResourceManager.GetString("IdentifyDates", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Inside() As String
            Get
                Return ResourceManager.GetString("Inside", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Job_Location() As String
            Get
                Return ResourceManager.GetString("Job_Location", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Job_Reference() As String
            Get
                Return ResourceManager.GetString("Job_Reference", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Joint_Analysis() As String
            Get
                Return ResourceManager.GetString("Joint_Analysis", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Kuhl_Zeit() As String
            Get
                Return ResourceManager.GetString("Kuhl_Zeit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Kyltid() As String
            Get
                Return ResourceManager.GetString("Kyltid", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Last_File_Path() As String
            Get
                Return ResourceManager.GetString("Last_File_Path", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Last_File_Path_Multiple_files_() As String
            Get
                Return ResourceManager.GetString("Last_File_Path_Multiple_files_", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Low_High_Frequency() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Low_High_Frequency", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Low_output_current_2_5A() As String
            Get
                Return ResourceManager.GetString("Low_output_current_2_5A", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Low_output_volts_1_25() As String
            Get
                Return ResourceManager.GetString("Low_output_volts_1_25", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Low_supply_frequency_40Hz() As String
            Get
                Return ResourceManager.GetString("Low_supply_frequency_40Hz", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Low_supply_voltage_95V() As String
            Get
                Return ResourceManager.GetString("Low_supply_voltage_95V", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Maximum_of_501_pages() As String
            Get
                Return ResourceManager.GetString("Maximum_of_501_pages", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property MM_dd_yyyy() As String
            Get
                Return ResourceManager.GetString("MM_dd_yyyy", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property No_calibration() As String
            Get
                Return ResourceManager.GetString("No_calibration", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property No_data_to_export() As String
            Get
                Return ResourceManager.GetString("No_data_to_export", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property No_data_to_process() As String
            Get
                Return ResourceManager.GetString("No_data_to_process", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property No_error_recorded() As String
            Get
                Return ResourceManager.GetString("No_error_recorded", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property No_Image() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("No_Image", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property No_Image_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("No_Image_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Number() As String
            Get
                Return ResourceManager.GetString("Number", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Numer_Refrencyjny() As String
            Get
                Return ResourceManager.GetString("Numer_Refrencyjny", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property OK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property OK_TICK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OK_TICK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property OK0() As String
            Get
                Return ResourceManager.GetString("OK0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Only_pfd_files_can_be_opened_w() As String
            Get
                Return ResourceManager.GetString("Only_pfd_files_can_be_opened_w", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Open_circuit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Open_circuit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property OpenAnotherToolStripMenuItem_C() As String
            Get
                Return ResourceManager.GetString("OpenAnotherToolStripMenuItem_C", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property OpenToolStripMenuItem() As String
            Get
                Return ResourceManager.GetString("OpenToolStripMenuItem", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Operator_Name() As String
            Get
                Return ResourceManager.GetString("Operator_Name", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Operator_Number() As String
            Get
                Return ResourceManager.GetString("Operator_Number", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Output_fault_before_weld_start() As String
            Get
                Return ResourceManager.GetString("Output_fault_before_weld_start", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Page() As String
            Get
                Return ResourceManager.GetString("Page", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PC_User_Information() As String
            Get
                Return ResourceManager.GetString("PC_User_Information", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property pdf() As String
            Get
                Return ResourceManager.GetString("pdf", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PDF_Files_pdf_pdf() As String
            Get
                Return ResourceManager.GetString("PDF_Files_pdf_pdf", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Performance_Analysis() As String
            Get
                Return ResourceManager.GetString("Performance_Analysis", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PFD_file_pfd_Excel_Worksheets_() As String
            Get
                Return ResourceManager.GetString("PFD_file_pfd_Excel_Worksheets_", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PieLabelStyle() As String
            Get
                Return ResourceManager.GetString("PieLabelStyle", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pipe_Clamped() As String
            Get
                Return ResourceManager.GetString("Pipe_Clamped", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pipe_clamped0() As String
            Get
                Return ResourceManager.GetString("Pipe_clamped0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Pipe_Scraped() As String
            Get
                Return ResourceManager.GetString("Pipe_Scraped", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Please_check_your_network_conn() As String
            Get
                Return ResourceManager.GetString("Please_check_your_network_conn", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Please_check_your_network_conn0() As String
            Get
                Return ResourceManager.GetString("Please_check_your_network_conn0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Please_save_this_file_in_Excel() As String
            Get
                Return ResourceManager.GetString("Please_save_this_file_in_Excel", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Power_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Power_off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Power_Off_Failure() As String
            Get
                Return ResourceManager.GetString("Power_Off_Failure", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Preferences_Saved() As String
            Get
                Return ResourceManager.GetString("Preferences_Saved", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Preheat_Energy() As String
            Get
                Return ResourceManager.GetString("Preheat_Energy", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Print_Doc_Background() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Print_Doc_Background", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Printer_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Printer_icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Processing_Header() As String
            Get
                Return ResourceManager.GetString("Processing_Header", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Processing_Weld() As String
            Get
                Return ResourceManager.GetString("Processing_Weld", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Reducer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Reducer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Reducer0() As String
            Get
                Return ResourceManager.GetString("Reducer0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Referencia_da_obra() As String
            Get
                Return ResourceManager.GetString("Referencia_da_obra", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property REFERENCIA_TRABAJO() As String
            Get
                Return ResourceManager.GetString("REFERENCIA_TRABAJO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Referenz_Nummer() As String
            Get
                Return ResourceManager.GetString("Referenz_Nummer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Relay_failed_to_latch_on_weld_() As String
            Get
                Return ResourceManager.GetString("Relay_failed_to_latch_on_weld_", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Relay_unlatched() As String
            Get
                Return ResourceManager.GetString("Relay_unlatched", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Report_Generated() As String
            Get
                Return ResourceManager.GetString("Report_Generated", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Reported_Errors() As String
            Get
                Return ResourceManager.GetString("Reported_Errors", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Rohr_Geklemmt() As String
            Get
                Return ResourceManager.GetString("Rohr_Geklemmt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Rohr_gerieben() As String
            Get
                Return ResourceManager.GetString("Rohr_gerieben", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Rura_Oskrobana() As String
            Get
                Return ResourceManager.GetString("Rura_Oskrobana", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Rura_Wycentrowana() As String
            Get
                Return ResourceManager.GetString("Rura_Wycentrowana", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Saddle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Saddle", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Saddle0() As String
            Get
                Return ResourceManager.GetString("Saddle0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Serial_Number() As String
            Get
                Return ResourceManager.GetString("Serial_Number", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Short1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Short1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Shorted_turn_detected_in_fitti() As String
            Get
                Return ResourceManager.GetString("Shorted_turn_detected_in_fitti", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Socket() As String
            Get
                Return ResourceManager.GetString("Socket", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Stop_button() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Stop_button", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Stuck_button_on_start_up() As String
            Get
                Return ResourceManager.GetString("Stuck_button_on_start_up", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Tee() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tee", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Tee0() As String
            Get
                Return ResourceManager.GetString("Tee0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Temperature() As String
            Get
                Return ResourceManager.GetString("Temperature", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tempo_de_arrefecimento() As String
            Get
                Return ResourceManager.GetString("Tempo_de_arrefecimento", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property The_application_has_been_upgra() As String
            Get
                Return ResourceManager.GetString("The_application_has_been_upgra", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property The_following_columns_have_bee() As String
            Get
                Return ResourceManager.GetString("The_following_columns_have_bee", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property The_language_change_will_take_() As String
            Get
                Return ResourceManager.GetString("The_language_change_will_take_", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property The_new_version_of_the_applica() As String
            Get
                Return ResourceManager.GetString("The_new_version_of_the_applica", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property This_application_cannot_be_upd() As String
            Get
                Return ResourceManager.GetString("This_application_cannot_be_upd", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property This_application_has_detected_() As String
            Get
                Return ResourceManager.GetString("This_application_has_detected_", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property This_application_has_detected_0() As String
            Get
                Return ResourceManager.GetString("This_application_has_detected_0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tidying_Up() As String
            Get
                Return ResourceManager.GetString("Tidying_Up", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TIEMPO_ENFRIAR() As String
            Get
                Return ResourceManager.GetString("TIEMPO_ENFRIAR", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Toroid_thermal_switch_tripped() As String
            Get
                Return ResourceManager.GetString("Toroid_thermal_switch_tripped", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Total_Number_of_Joints() As String
            Get
                Return ResourceManager.GetString("Total_Number_of_Joints", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Total_Number_of_Joints_No_Erro() As String
            Get
                Return ResourceManager.GetString("Total_Number_of_Joints_No_Erro", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Total_Number_of_Joints_With_Er() As String
            Get
                Return ResourceManager.GetString("Total_Number_of_Joints_With_Er", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Traceability_1() As String
            Get
                Return ResourceManager.GetString("Traceability_1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Traceability_2() As String
            Get
                Return ResourceManager.GetString("Traceability_2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Traceability_3() As String
            Get
                Return ResourceManager.GetString("Traceability_3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property triac() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("triac", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Triac_short_circuit() As String
            Get
                Return ResourceManager.GetString("Triac_short_circuit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TUBO_FIJADO() As String
            Get
                Return ResourceManager.GetString("TUBO_FIJADO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tubo_posicionado() As String
            Get
                Return ResourceManager.GetString("Tubo_posicionado", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TUBO_RALLADO() As String
            Get
                Return ResourceManager.GetString("TUBO_RALLADO", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tubo_raspado() As String
            Get
                Return ResourceManager.GetString("Tubo_raspado", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Update_Available() As String
            Get
                Return ResourceManager.GetString("Update_Available", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property USB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("USB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property USB_memory_Disk_full() As String
            Get
                Return ResourceManager.GetString("USB_memory_Disk_full", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property USB_memory_File_allocation_tab() As String
            Get
                Return ResourceManager.GetString("USB_memory_File_allocation_tab", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property USB_memory_File_not_found() As String
            Get
                Return ResourceManager.GetString("USB_memory_File_not_found", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property User_stop_button_pressed() As String
            Get
                Return ResourceManager.GetString("User_stop_button_pressed", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Users_Exit_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Users_Exit_icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Validating_csv_Data() As String
            Get
                Return ResourceManager.GetString("Validating_csv_Data", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Verdana() As String
            Get
                Return ResourceManager.GetString("Verdana", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Version() As String
            Get
                Return ResourceManager.GetString("Version", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property version_to_version() As String
            Get
                Return ResourceManager.GetString("version_to_version", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Voltmeter() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Voltmeter", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Weld_Date() As String
            Get
                Return ResourceManager.GetString("Weld_Date", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Weld_Number() As String
            Get
                Return ResourceManager.GetString("Weld_Number", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Weld_Ok() As String
            Get
                Return ResourceManager.GetString("Weld_Ok", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Weld_Status() As String
            Get
                Return ResourceManager.GetString("Weld_Status", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Weld_Time() As String
            Get
                Return ResourceManager.GetString("Weld_Time", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Welding_Barcode() As String
            Get
                Return ResourceManager.GetString("Welding_Barcode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Welding_Energy() As String
            Get
                Return ResourceManager.GetString("Welding_Energy", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
