' Controls how this form closes and fills in its fixed captions. When a close is requested, the
' closing handler refuses to close while any connection wizard form is open. Otherwise it turns a
' user close into a hide: it stops both timers, closes the USB port and shows the form that opened
' this one again. Closes for any other reason go through, and the FormClosed handler then does the
' same timer and port shutdown. LoadStrings copies resource text onto labels, buttons and radio
' buttons tab by tab and does not depend on the closing logic. CallingForm is the field the
' closing path reads and then clears.
Partial Public Class VALNOTRA310
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shuts down the same way as the closing path below. A form only raises FormClosed when its
    ''' close is not cancelled, and the closing handler below cancels a user close.
    ''' </summary>
    Private Sub VALNOTRA310_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Both timers are stopped before the port is closed, so no further Tick event is raised
        ' once the port has been released.
        Timer1.Enabled = False
        Timerscan.Enabled = False
        ' Close_Port is the last step here, in the same order as the closing handler, so both
        ' paths leave the port closed with the timers already off.
        USB_FTDI.Close_Port()
    End Sub

    ''' <summary>
    ''' Closing never destroys this form. A user close is cancelled, and the form is either kept
    ''' open or hidden, so the same instance can be shown again later.
    ''' </summary>
    Private Sub VALNOTRA310_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim openwizard As Boolean
        ' Any returns True as soon as one VALNOTRA310ConnectionWizard is found among the
        ' application's open forms.
        openwizard = Application.OpenForms.OfType(Of VALNOTRA310ConnectionWizard).Any
        If openwizard = True Then
            ' A form of the provided form type was found.
            MessageBox.Show("Please close connection diagram before exiting")

            ' This branch cancels whatever the CloseReason is, so even an application exit or
            ' system shutdown cannot close this form while a wizard is open. FormClosed is then
            ' not raised, and the timers and port stay as they were.
            e.Cancel = True 'don't want to close!

        Else
            ' No form was found of the provided form type.

            If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
            ' From here on the user close is cancelled, so FormClosed will not run. That is why
            ' the timer and port shutdown is repeated in the next three lines.
            e.Cancel = True 'don't want to close!
            Timerscan.Enabled = False
            Timer1.Enabled = False
            USB_FTDI.Close_Port()
            ' Hide keeps this instance and its controls' current values, so a later Show reuses
            ' them instead of building a new form.
            Me.Hide()
            ' The IsNothing guard covers the case where no calling form was recorded, for example
            ' a second user close after the field below has already been cleared.
            If (Not IsNothing(CallingForm)) Then
                'calling form may not exist?
                CallingForm.Show()
            End If
            ' Once cleared, a later user close of this same instance shows no other form unless
            ' CallingForm is assigned again first.
            CallingForm = Nothing 'added incase VALNOTRA310 is opened again
        End If
    End Sub

    ''' <summary>
    ''' Fills the fixed text of every tab from the EN_VALNOTRA310 resource class, so wording changes
    ''' belong in those resources and not here. This must run after the controls exist. A field that
    ''' is still Nothing throws NullReferenceException and leaves the remaining labels unset.
    ''' </summary>
    Private Sub LoadStrings()
        'tab 0
        lblSensorA.Text = My.Resources.EN_VALNOTRA310.livedata_sensor_a
        lblSensorB.Text = My.Resources.EN_VALNOTRA310.livedata_sensor_b
        lblPreProcess.Text = My.Resources.EN_VALNOTRA310.livedata_pre_process
        lblProcessVariable.Text = My.Resources.EN_VALNOTRA310.livedata_process_variable
        lblLoopOutput.Text = My.Resources.EN_VALNOTRA310.livedata_loop_output
        lblLoopmA.Text = My.Resources.EN_VALNOTRA310.livedata_loop_ma
        lblAmbient.Text = My.Resources.EN_VALNOTRA310.livedata_ambient
        lblmVErrorInfomation.Text = My.Resources.EN_VALNOTRA310.livedata_mv_mode_info
        lblSensorWireStatus.Text = My.Resources.EN_VALNOTRA310.livedata_sensor_wire_status
        lblLoopStatus.Text = My.Resources.EN_VALNOTRA310.livedata_loop_status

        'tab 1
        RadioButtonCJAuto.Text = My.Resources.EN_VALNOTRA310.tab1_auto
        ' Control names and resource keys follow different styles (for example, PresetInput takes
        ' tab1_chk_but_preset_sensor_sig_to_set), so find a control's key from its assignment
        ' here, not from its name.
        ConnectionDiagramButton.Text = My.Resources.EN_VALNOTRA310.tab1_but_connection_diagram
        PresetInput.Text = My.Resources.EN_VALNOTRA310.tab1_chk_but_preset_sensor_sig_to_set
        lblSelectSensor.Text = My.Resources.EN_VALNOTRA310.tab1_select_sensor_title
        lblSelectRange.Text = My.Resources.EN_VALNOTRA310.tab1_sensor_range
        Select_RTD_Type.Text = My.Resources.EN_VALNOTRA310.tab1_chk_but_select
        ' The RTD and thermocouple select controls take separate keys, tab1_chk_but_select and
        ' tab1_chk_but_select_2, so their captions can be worded differently.
        Select_TC_Type.Text = My.Resources.EN_VALNOTRA310.tab1_chk_but_select_2
        lblColdJunction.Text = My.Resources.EN_VALNOTRA310.tab1_cj
        RadioButtonCJFixed.Text = My.Resources.EN_VALNOTRA310.tab1_fixed
        lblLeads.Text = My.Resources.EN_VALNOTRA310.tab1_leads
        RadioButton2Wire.Text = My.Resources.EN_VALNOTRA310.tab1_rad_but_leads_2
        RadioButton3Wire.Text = My.Resources.EN_VALNOTRA310.tab1_rad_but_leads_3
        RadioButton4Wire.Text = My.Resources.EN_VALNOTRA310.tab1_rad_but_leads_4
        lblResistanceOptions.Text = My.Resources.EN_VALNOTRA310.tab1_resistance_options
        ' lblSelectSensor and, further down, lblSelectRange are assigned a second time with the
        ' same keys used earlier in this tab. The later assignment is the one that stays, so a key
        ' change must be made in both places.
        lblSelectSensor.Text = My.Resources.EN_VALNOTRA310.tab1_select_sensor_title
        lblSenAOffset.Text = My.Resources.EN_VALNOTRA310.tab1_sensor_a_offset
        SensorAFailLabel.Text = My.Resources.EN_VALNOTRA310.tab1_sensor_a_fail
        lblSenBOffset.Text = My.Resources.EN_VALNOTRA310.tab1_sensor_b_offset
        lblSenBFail.Text = My.Resources.EN_VALNOTRA310.tab1_sensor_b_fail
        lblSelectRange.Text = My.Resources.EN_VALNOTRA310.tab1_sensor_range
        lblThermocoupleOptions.Text = My.Resources.EN_VALNOTRA310.tab1_thermocouple_options

        'tab 2
        DegC2DegC.Text = My.Resources.EN_VALNOTRA310.tab2_but_deg_c
        DegC2DegF.Text = My.Resources.EN_VALNOTRA310.tab2_but_deg_f
        DegC2K.Text = My.Resources.EN_VALNOTRA310.tab2_but_kelvin
        DegC2DegR.Text = My.Resources.EN_VALNOTRA310.tab2_but_deg_r
        ' The _1 keys give the unit buttons their own text, separate from the deg F and deg R
        ' buttons above.
        DegC2DegFunits.Text = My.Resources.EN_VALNOTRA310.tab2_but_deg_f_1
        DegC2DegRunit.Text = My.Resources.EN_VALNOTRA310.tab2_but_deg_r_1
        lblLowScalePoint.Text = My.Resources.EN_VALNOTRA310.tab2_low_scale_point
        lblHighScalePoint.Text = My.Resources.EN_VALNOTRA310.tab2_high_scale_point
        lblPoints.Text = My.Resources.EN_VALNOTRA310.tab2_points
        lblsensorrange_profile.Text = My.Resources.EN_VALNOTRA310.tab2_pre_process
        lblPreProcess_1.Text = My.Resources.EN_VALNOTRA310.tab2_pre_process_1
        LblInfoProcessRange.Text = My.Resources.EN_VALNOTRA310.tab2_process
        lblInfoProcessUnits.Text = My.Resources.EN_VALNOTRA310.tab2_process_units
        lblProcessVariable_1.Text = My.Resources.EN_VALNOTRA310.tab2_process_variable
        ' The three scaling radio buttons (off, profile and scale) each take their own
        ' tab2_rad_but key.
        ScaleOff.Text = My.Resources.EN_VALNOTRA310.tab2_rad_but_off
        ScalieProfileOn.Text = My.Resources.EN_VALNOTRA310.tab2_rad_but_profile
        ScaleOn.Text = My.Resources.EN_VALNOTRA310.tab2_rad_but_scale
        LblTempWizard.Text = My.Resources.EN_VALNOTRA310.tab2_temperature_range_wizard
        lblTemperatureDiffScales.Text = My.Resources.EN_VALNOTRA310.tab2_temperature_diff_scales
        lblTwoPointScale.Text = My.Resources.EN_VALNOTRA310.tab2_two_point_scale

        'tab 3

        lblDampingProfileOut.Text = My.Resources.EN_VALNOTRA310.tab3_damping_profile_out
        lbl4to20mASignal.Text = My.Resources.EN_VALNOTRA310.tab3_4_to_20ma_signal
        lblSeconds.Text = My.Resources.EN_VALNOTRA310.tab3_seconds
        lblLoopEnabled.Text = My.Resources.EN_VALNOTRA310.tab3_loop_current_mode
        PresetOutputcheckBox.Text = My.Resources.EN_VALNOTRA310.tab3_chk_box_fixed_loop_ma
        lblProfileOut.Text = My.Resources.EN_VALNOTRA310.tab3_profile_out_pv_units
        lblOutputCurrentLimits.Text = My.Resources.EN_VALNOTRA310.tab3_output_current_limits_ma
        lblLow.Text = My.Resources.EN_VALNOTRA310.tab3_low
        lblHigh.Text = My.Resources.EN_VALNOTRA310.tab3_high
        lblBurnoutValues.Text = My.Resources.EN_VALNOTRA310.tab3_burnout_values
        lblRangeFor4to20mASpan.Text = My.Resources.EN_VALNOTRA310.tab3_range_for_4_to_20_ma_span
        lblLow4mA.Text = My.Resources.EN_VALNOTRA310.tab3_low_4_ma
        lblHigh20mA.Text = My.Resources.EN_VALNOTRA310.tab3_high_20_ma
        lblDACTrim.Text = My.Resources.EN_VALNOTRA310.tab3_dac_trim
        Start_4mA_Trim.Text = My.Resources.EN_VALNOTRA310.tab3_trim_4ma
        mATrimLbl1.Text = My.Resources.EN_VALNOTRA310.tab3_enter_actual_loop_ma
        Trim4mA.Text = My.Resources.EN_VALNOTRA310.tab3_but_trim
        LowTrimApplied.Text = My.Resources.EN_VALNOTRA310.tab3_low_trim_applied
        ResetTrim.Text = My.Resources.EN_VALNOTRA310.tab3_clear_trim
        ' The 20 mA trim group uses its own keys, with a _1 suffix where the 4 mA group has none.
        ' Editing a 4 mA trim text therefore leaves this group unchanged.
        Start_20mA_Trim.Text = My.Resources.EN_VALNOTRA310.tab3_trim_20ma
        mATrimLbl2.Text = My.Resources.EN_VALNOTRA310.tab3_enter_actual_loop_ma_1
        Trim20mA.Text = My.Resources.EN_VALNOTRA310.tab3_but_trim_1
        HighTrimApplied.Text = My.Resources.EN_VALNOTRA310.tab3_high_trim_applied_1

        'tab 4
        lblOperationData.Text = My.Resources.EN_VALNOTRA310.tab4_operation_data
        ButtonResetOperationData.Text = My.Resources.EN_VALNOTRA310.tab4_button_reset_max_min_power
        lblMinPvValue.Text = My.Resources.EN_VALNOTRA310.tab4_min_pv_value
        lblMaxPvValue.Text = My.Resources.EN_VALNOTRA310.tab4_max_pv_value
        lblOperationTimeFromManufacture.Text = My.Resources.EN_VALNOTRA310.tab4_operation_time_from_manufacture
        lblCalibration.Text = My.Resources.EN_VALNOTRA310.tab4_calibration
        lblOperationFromCalibration.Text = My.Resources.EN_VALNOTRA310.tab4_operation_time_from_calibration
        lblCalDate_1.Text = My.Resources.EN_VALNOTRA310.tab4_cal_date
        lblCalCertNumber.Text = My.Resources.EN_VALNOTRA310.tab4_cal_cert_number
        lblCalBy.Text = My.Resources.EN_VALNOTRA310.tab4_cal_by
        ' ButtonResetCalDate shows the tab4_set_cal_data text, so its caption follows that key and
        ' not the button's name.
        ButtonResetCalDate.Text = My.Resources.EN_VALNOTRA310.tab4_set_cal_data
        ButtonReadHistory.Text = My.Resources.EN_VALNOTRA310.tab4_refresh
        SaveAllDataToPC.Text = My.Resources.EN_VALNOTRA310.tab4_save_tran_data


        'tab 5
        lblDataLog.Text = My.Resources.EN_VALNOTRA310.tab5_data_log
        ' This tab takes only three captions from resources, all set in this block.
        lblLogRate.Text = My.Resources.EN_VALNOTRA310.tab5_log_rate
        ButtonReadLog.Text = My.Resources.EN_VALNOTRA310.tab5_read_log


        'tab 6
        lblTagNumber.Text = My.Resources.EN_VALNOTRA310.tab6_tag_number
        lblDate.Text = My.Resources.EN_VALNOTRA310.tab6_date
        lblTransmitterId.Text = My.Resources.EN_VALNOTRA310.tab6_transmitter_id
        lblDescription.Text = My.Resources.EN_VALNOTRA310.tab6_description
        lblPollingAddress.Text = My.Resources.EN_VALNOTRA310.tab6_polling_address
        lblMessage.Text = My.Resources.EN_VALNOTRA310.tab6_message
        lblFinalAssemblyNumber.Text = My.Resources.EN_VALNOTRA310.tab6_final_assembly_number
        lblLongTag.Text = My.Resources.EN_VALNOTRA310.tab6_long_tag
        lblTranaducerSerialNumber.Text = My.Resources.EN_VALNOTRA310.tab6_transducer_serial_number
        ' SetSerialNumber is the only button on this tab that gets a caption here. The other
        ' assignments are labels.
        SetSerialNumber.Text = My.Resources.EN_VALNOTRA310.tab6_set
        lblConfigCounter.Text = My.Resources.EN_VALNOTRA310.tab6_config_counter

        'tab 7
        lblHartDevicSpec.Text = My.Resources.EN_VALNOTRA310.tab7_hart_device_specification
        lblInfoManftID.Text = My.Resources.EN_VALNOTRA310.tab7_manufactuers_id
        lblInfoShortID.Text = My.Resources.EN_VALNOTRA310.tab7_short_device_id
        lblInfoHartRev.Text = My.Resources.EN_VALNOTRA310.tab7_hart_revision
        lblInfoDeviceRev.Text = My.Resources.EN_VALNOTRA310.tab7_device_revision

        lblInfoSoftRev.Text = My.Resources.EN_VALNOTRA310.tab7_software_revision
        lblInfoHardRev.Text = My.Resources.EN_VALNOTRA310.tab7_hardware_revision
        lblInfoUnqID.Text = My.Resources.EN_VALNOTRA310.tab7_unique_id
        lblInfoNoPreAmbles.Text = My.Resources.EN_VALNOTRA310.tab7_no_of_preamles_request
        lblInfoMaxVar.Text = My.Resources.EN_VALNOTRA310.tab7_max_no_variables
        lblInfoConfigChange.Text = My.Resources.EN_VALNOTRA310.tab7_conf_change_count
        lblExtdDeviceStatus.Text = My.Resources.EN_VALNOTRA310.tab7_extd_device_status
        lblInfoExtdManfrID.Text = My.Resources.EN_VALNOTRA310.tab7_extd_manufactuer_id
        lblInfoExtdLblDistID.Text = My.Resources.EN_VALNOTRA310.tab7_extd_distribruter_id
        lblInfoDeviceProfile.Text = My.Resources.EN_VALNOTRA310.tab7_device_profile
        ' The control suffixes _0 to _2 map to the keys tab7_device_id_1 to _3, so the two
        ' numberings are offset by one.
        lblinfodeviceID_0.Text = My.Resources.EN_VALNOTRA310.tab7_device_id_1
        lblinfodeviceID_1.Text = My.Resources.EN_VALNOTRA310.tab7_device_id_2
        lblinfodeviceID_2.Text = My.Resources.EN_VALNOTRA310.tab7_device_id_3
        lblNoPreAmblesRepsonce.Text = My.Resources.EN_VALNOTRA310.tab7_no_of_preamble_response
        lblDeviceStatus.Text = My.Resources.EN_VALNOTRA310.tab7_device_status
        ' DevStaBit7Label and DevStaBit6Label take the malfunction and configuration-change texts.
        ' The labels that follow carry the remaining device status texts and have no bit number in
        ' their names.
        DevStaBit7Label.Text = My.Resources.EN_VALNOTRA310.tab7_device_malfunction
        DevStaBit6Label.Text = My.Resources.EN_VALNOTRA310.tab7_config_change
        lblColdStart.Text = My.Resources.EN_VALNOTRA310.tab7_cold_start
        lblStatusAvailable.Text = My.Resources.EN_VALNOTRA310.tab7_more_status_avaliable
        lblLoopFixed.Text = My.Resources.EN_VALNOTRA310.tab7_loop_fixed
        lblmAOutputSaturated.Text = My.Resources.EN_VALNOTRA310.tab7_ma_output_saturated
        lblSVorTVOutsideRange.Text = My.Resources.EN_VALNOTRA310.tab7_sv_or_tv_outside_range
        lblPVOutsideRange.Text = My.Resources.EN_VALNOTRA310.tab7_pv_outside_range
        lblExtendedDevStatus.Text = My.Resources.EN_VALNOTRA310.tab7_extended_device_status
        ' Each of the four not-defined labels has its own key, _1 to _4, so their texts can be set
        ' separately.
        lblNotDef_1.Text = My.Resources.EN_VALNOTRA310.tab7_not_defined_1
        lblNotDef_2.Text = My.Resources.EN_VALNOTRA310.tab7_not_defined_2
        lblNotDef_3.Text = My.Resources.EN_VALNOTRA310.tab7_not_defined_3
        lblNotDef_4.Text = My.Resources.EN_VALNOTRA310.tab7_not_defined_4
        lblSensorIsolated.Text = My.Resources.EN_VALNOTRA310.tab7_sensor_isolated_signal_fixed
        lblOutsideTempRange.Text = My.Resources.EN_VALNOTRA310.tab7_outside_ambient_temperature_range
        lblDeviceVariableAlert.Text = My.Resources.EN_VALNOTRA310.tab7_device_varaible_alert
        ' This is the last assignment. A key missing from the generated resource class fails at
        ' compile time, while a control that is still Nothing fails at run time with all earlier
        ' captions already set.
        lblMaintenaceRequired.Text = My.Resources.EN_VALNOTRA310.tab7_maintenance_required

    End Sub


End Class
