Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class EN_VALNOTRA310
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SysaRex.EN_VALNOTRA310", GetType(EN_VALNOTRA310).Assembly)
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
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property livedata_ambient() As String
            Get
                Return ResourceManager.GetString("livedata_ambient", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property livedata_loop_ma() As String
            Get
                Return ResourceManager.GetString("livedata_loop_ma", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property livedata_loop_output() As String
            Get
                Return ResourceManager.GetString("livedata_loop_output", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property livedata_loop_status() As String
            Get
                Return ResourceManager.GetString("livedata_loop_status", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property livedata_mv_mode_info() As String
            Get
                Return ResourceManager.GetString("livedata_mv_mode_info", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property livedata_pre_process() As String
            Get
                Return ResourceManager.GetString("livedata_pre_process", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property livedata_process_variable() As String
            Get
                Return ResourceManager.GetString("livedata_process_variable", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property livedata_sensor_a() As String
            Get
                Return ResourceManager.GetString("livedata_sensor_a", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property livedata_sensor_b() As String
            Get
                Return ResourceManager.GetString("livedata_sensor_b", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property livedata_sensor_wire_status() As String
            Get
                Return ResourceManager.GetString("livedata_sensor_wire_status", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_auto() As String
            Get
                Return ResourceManager.GetString("tab1_auto", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_but_connection_diagram() As String
            Get
                Return ResourceManager.GetString("tab1_but_connection_diagram", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_chk_but_preset_sensor_sig_to_set() As String
            Get
                Return ResourceManager.GetString("tab1_chk_but_preset_sensor_sig_to_set", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_chk_but_select() As String
            Get
                Return ResourceManager.GetString("tab1_chk_but_select", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_chk_but_select_2() As String
            Get
                Return ResourceManager.GetString("tab1_chk_but_select_2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_cj() As String
            Get
                Return ResourceManager.GetString("tab1_cj", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_fixed() As String
            Get
                Return ResourceManager.GetString("tab1_fixed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_leads() As String
            Get
                Return ResourceManager.GetString("tab1_leads", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_rad_but_leads_2() As String
            Get
                Return ResourceManager.GetString("tab1_rad_but_leads_2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_rad_but_leads_3() As String
            Get
                Return ResourceManager.GetString("tab1_rad_but_leads_3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_rad_but_leads_4() As String
            Get
                Return ResourceManager.GetString("tab1_rad_but_leads_4", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_resistance_options() As String
            Get
                Return ResourceManager.GetString("tab1_resistance_options", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_select_sensor_title() As String
            Get
                Return ResourceManager.GetString("tab1_select_sensor_title", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_sensor_a_fail() As String
            Get
                Return ResourceManager.GetString("tab1_sensor_a_fail", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_sensor_a_offset() As String
            Get
                Return ResourceManager.GetString("tab1_sensor_a_offset", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_sensor_b_fail() As String
            Get
                Return ResourceManager.GetString("tab1_sensor_b_fail", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_sensor_b_offset() As String
            Get
                Return ResourceManager.GetString("tab1_sensor_b_offset", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_sensor_preset() As String
            Get
                Return ResourceManager.GetString("tab1_sensor_preset", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_sensor_range() As String
            Get
                Return ResourceManager.GetString("tab1_sensor_range", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_setpoint() As String
            Get
                Return ResourceManager.GetString("tab1_setpoint", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab1_thermocouple_options() As String
            Get
                Return ResourceManager.GetString("tab1_thermocouple_options", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_but_deg_c() As String
            Get
                Return ResourceManager.GetString("tab2_but_deg_c", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_but_deg_f() As String
            Get
                Return ResourceManager.GetString("tab2_but_deg_f", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_but_deg_f_1() As String
            Get
                Return ResourceManager.GetString("tab2_but_deg_f_1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_but_deg_r() As String
            Get
                Return ResourceManager.GetString("tab2_but_deg_r", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_but_deg_r_1() As String
            Get
                Return ResourceManager.GetString("tab2_but_deg_r_1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_but_kelvin() As String
            Get
                Return ResourceManager.GetString("tab2_but_kelvin", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_high_scale_point() As String
            Get
                Return ResourceManager.GetString("tab2_high_scale_point", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_low_scale_point() As String
            Get
                Return ResourceManager.GetString("tab2_low_scale_point", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_points() As String
            Get
                Return ResourceManager.GetString("tab2_points", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_pre_process() As String
            Get
                Return ResourceManager.GetString("tab2_pre_process", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_pre_process_1() As String
            Get
                Return ResourceManager.GetString("tab2_pre_process_1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_process() As String
            Get
                Return ResourceManager.GetString("tab2_process", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_process_units() As String
            Get
                Return ResourceManager.GetString("tab2_process_units", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_process_variable() As String
            Get
                Return ResourceManager.GetString("tab2_process_variable", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_rad_but_off() As String
            Get
                Return ResourceManager.GetString("tab2_rad_but_off", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_rad_but_profile() As String
            Get
                Return ResourceManager.GetString("tab2_rad_but_profile", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_rad_but_scale() As String
            Get
                Return ResourceManager.GetString("tab2_rad_but_scale", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_temperature_diff_scales() As String
            Get
                Return ResourceManager.GetString("tab2_temperature_diff_scales", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_temperature_range_wizard() As String
            Get
                Return ResourceManager.GetString("tab2_temperature_range_wizard", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_temperature_scales() As String
            Get
                Return ResourceManager.GetString("tab2_temperature_scales", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab2_two_point_scale() As String
            Get
                Return ResourceManager.GetString("tab2_two_point_scale", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_4_to_20ma_signal() As String
            Get
                Return ResourceManager.GetString("tab3_4_to_20ma_signal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_burnout_values() As String
            Get
                Return ResourceManager.GetString("tab3_burnout_values", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_but_trim() As String
            Get
                Return ResourceManager.GetString("tab3_but_trim", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_but_trim_1() As String
            Get
                Return ResourceManager.GetString("tab3_but_trim_1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_chk_box_fixed_loop_ma() As String
            Get
                Return ResourceManager.GetString("tab3_chk_box_fixed_loop_ma", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_clear_trim() As String
            Get
                Return ResourceManager.GetString("tab3_clear_trim", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_dac_trim() As String
            Get
                Return ResourceManager.GetString("tab3_dac_trim", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_damping_profile_out() As String
            Get
                Return ResourceManager.GetString("tab3_damping_profile_out", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_enter_actual_loop_ma() As String
            Get
                Return ResourceManager.GetString("tab3_enter_actual_loop_ma", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_enter_actual_loop_ma_1() As String
            Get
                Return ResourceManager.GetString("tab3_enter_actual_loop_ma_1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_high() As String
            Get
                Return ResourceManager.GetString("tab3_high", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_high_20_ma() As String
            Get
                Return ResourceManager.GetString("tab3_high_20_ma", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_high_trim_applied_1() As String
            Get
                Return ResourceManager.GetString("tab3_high_trim_applied_1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_loop_current_mode() As String
            Get
                Return ResourceManager.GetString("tab3_loop_current_mode", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_low() As String
            Get
                Return ResourceManager.GetString("tab3_low", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_low_4_ma() As String
            Get
                Return ResourceManager.GetString("tab3_low_4_ma", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_low_trim_applied() As String
            Get
                Return ResourceManager.GetString("tab3_low_trim_applied", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_note_resets_on_power_up() As String
            Get
                Return ResourceManager.GetString("tab3_note_resets_on_power_up", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_output_current_limits_ma() As String
            Get
                Return ResourceManager.GetString("tab3_output_current_limits_ma", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_profile_out_pv_units() As String
            Get
                Return ResourceManager.GetString("tab3_profile_out_pv_units", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_range_for_4_to_20_ma_span() As String
            Get
                Return ResourceManager.GetString("tab3_range_for_4_to_20_ma_span", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_seconds() As String
            Get
                Return ResourceManager.GetString("tab3_seconds", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_trim_20ma() As String
            Get
                Return ResourceManager.GetString("tab3_trim_20ma", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab3_trim_4ma() As String
            Get
                Return ResourceManager.GetString("tab3_trim_4ma", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab4_button_reset_max_min_power() As String
            Get
                Return ResourceManager.GetString("tab4_button_reset_max_min_power", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab4_cal_by() As String
            Get
                Return ResourceManager.GetString("tab4_cal_by", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab4_cal_cert_number() As String
            Get
                Return ResourceManager.GetString("tab4_cal_cert_number", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab4_cal_date() As String
            Get
                Return ResourceManager.GetString("tab4_cal_date", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab4_calibration() As String
            Get
                Return ResourceManager.GetString("tab4_calibration", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab4_max_pv_value() As String
            Get
                Return ResourceManager.GetString("tab4_max_pv_value", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab4_min_pv_value() As String
            Get
                Return ResourceManager.GetString("tab4_min_pv_value", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab4_no_of_power_ups() As String
            Get
                Return ResourceManager.GetString("tab4_no_of_power_ups", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab4_operation_data() As String
            Get
                Return ResourceManager.GetString("tab4_operation_data", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab4_operation_time_from_calibration() As String
            Get
                Return ResourceManager.GetString("tab4_operation_time_from_calibration", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab4_operation_time_from_manufacture() As String
            Get
                Return ResourceManager.GetString("tab4_operation_time_from_manufacture", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab4_refresh() As String
            Get
                Return ResourceManager.GetString("tab4_refresh", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab4_save_tran_data() As String
            Get
                Return ResourceManager.GetString("tab4_save_tran_data", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab4_set_cal_data() As String
            Get
                Return ResourceManager.GetString("tab4_set_cal_data", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab4_units() As String
            Get
                Return ResourceManager.GetString("tab4_units", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab5_data_log() As String
            Get
                Return ResourceManager.GetString("tab5_data_log", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab5_log_rate() As String
            Get
                Return ResourceManager.GetString("tab5_log_rate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab5_read_log() As String
            Get
                Return ResourceManager.GetString("tab5_read_log", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab6_config_counter() As String
            Get
                Return ResourceManager.GetString("tab6_config_counter", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab6_date() As String
            Get
                Return ResourceManager.GetString("tab6_date", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab6_description() As String
            Get
                Return ResourceManager.GetString("tab6_description", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab6_final_assembly_number() As String
            Get
                Return ResourceManager.GetString("tab6_final_assembly_number", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab6_long_tag() As String
            Get
                Return ResourceManager.GetString("tab6_long_tag", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab6_message() As String
            Get
                Return ResourceManager.GetString("tab6_message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab6_polling_address() As String
            Get
                Return ResourceManager.GetString("tab6_polling_address", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab6_set() As String
            Get
                Return ResourceManager.GetString("tab6_set", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab6_tag_number() As String
            Get
                Return ResourceManager.GetString("tab6_tag_number", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab6_transducer_serial_number() As String
            Get
                Return ResourceManager.GetString("tab6_transducer_serial_number", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab6_transmitter_id() As String
            Get
                Return ResourceManager.GetString("tab6_transmitter_id", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_cold_start() As String
            Get
                Return ResourceManager.GetString("tab7_cold_start", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_conf_change_count() As String
            Get
                Return ResourceManager.GetString("tab7_conf_change_count", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_config_change() As String
            Get
                Return ResourceManager.GetString("tab7_config_change", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_device_id_1() As String
            Get
                Return ResourceManager.GetString("tab7_device_id_1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_device_id_2() As String
            Get
                Return ResourceManager.GetString("tab7_device_id_2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_device_id_3() As String
            Get
                Return ResourceManager.GetString("tab7_device_id_3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_device_malfunction() As String
            Get
                Return ResourceManager.GetString("tab7_device_malfunction", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_device_profile() As String
            Get
                Return ResourceManager.GetString("tab7_device_profile", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_device_revision() As String
            Get
                Return ResourceManager.GetString("tab7_device_revision", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_device_status() As String
            Get
                Return ResourceManager.GetString("tab7_device_status", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_device_varaible_alert() As String
            Get
                Return ResourceManager.GetString("tab7_device_varaible_alert", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_extd_device_status() As String
            Get
                Return ResourceManager.GetString("tab7_extd_device_status", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_extd_distribruter_id() As String
            Get
                Return ResourceManager.GetString("tab7_extd_distribruter_id", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_extd_manufactuer_id() As String
            Get
                Return ResourceManager.GetString("tab7_extd_manufactuer_id", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_extended_device_status() As String
            Get
                Return ResourceManager.GetString("tab7_extended_device_status", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_hardware_revision() As String
            Get
                Return ResourceManager.GetString("tab7_hardware_revision", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_hart_device_specification() As String
            Get
                Return ResourceManager.GetString("tab7_hart_device_specification", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_hart_revision() As String
            Get
                Return ResourceManager.GetString("tab7_hart_revision", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_loop_fixed() As String
            Get
                Return ResourceManager.GetString("tab7_loop_fixed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_ma_output_saturated() As String
            Get
                Return ResourceManager.GetString("tab7_ma_output_saturated", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_maintenance_required() As String
            Get
                Return ResourceManager.GetString("tab7_maintenance_required", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_manufactuers_id() As String
            Get
                Return ResourceManager.GetString("tab7_manufactuers_id", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_max_no_variables() As String
            Get
                Return ResourceManager.GetString("tab7_max_no_variables", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_more_status_avaliable() As String
            Get
                Return ResourceManager.GetString("tab7_more_status_avaliable", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_no_of_preamble_response() As String
            Get
                Return ResourceManager.GetString("tab7_no_of_preamble_response", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_no_of_preamles_request() As String
            Get
                Return ResourceManager.GetString("tab7_no_of_preamles_request", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_not_defined_1() As String
            Get
                Return ResourceManager.GetString("tab7_not_defined_1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_not_defined_2() As String
            Get
                Return ResourceManager.GetString("tab7_not_defined_2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_not_defined_3() As String
            Get
                Return ResourceManager.GetString("tab7_not_defined_3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_not_defined_4() As String
            Get
                Return ResourceManager.GetString("tab7_not_defined_4", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_outside_ambient_temperature_range() As String
            Get
                Return ResourceManager.GetString("tab7_outside_ambient_temperature_range", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_pv_outside_range() As String
            Get
                Return ResourceManager.GetString("tab7_pv_outside_range", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_sensor_isolated_signal_fixed() As String
            Get
                Return ResourceManager.GetString("tab7_sensor_isolated_signal_fixed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_short_device_id() As String
            Get
                Return ResourceManager.GetString("tab7_short_device_id", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_software_revision() As String
            Get
                Return ResourceManager.GetString("tab7_software_revision", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_sv_or_tv_outside_range() As String
            Get
                Return ResourceManager.GetString("tab7_sv_or_tv_outside_range", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tab7_unique_id() As String
            Get
                Return ResourceManager.GetString("tab7_unique_id", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
