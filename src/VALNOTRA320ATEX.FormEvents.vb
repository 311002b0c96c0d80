' Handles closing of the VALNOTRA320ATEX form, fills its control captions from resources, and
' checks which product is attached over the USB FTDI link. When the user closes the form, it is
' hidden instead: the timers stop, the port closes and the form that opened this one is shown
' again. Any close is refused while a connection wizard is open. CheckProductType reads
' calibration data from the device and sets the shared flags trueProduct and possibleDisconnect,
' and it pauses Timer1 while it runs. LoadStrings depends on every control it names already
' existing.
#Region "Imports"




Imports System.Timers

Imports System.Object


#End Region

Partial Public Class VALNOTRA320ATEX
    Inherits System.Windows.Forms.Form

#Region "Form Controls"

    ''' <summary>
    ''' Runs only when a close was not cancelled. FormClosing cancels every UserClosing close and
    ''' every close while the wizard is open, so this handler is reached only for other close
    ''' reasons, such as application exit. It repeats the same shutdown as the hide path.
    ''' </summary>
    Private Sub VALNOTRA320ATEX_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Both timers are stopped before the port is closed, the same order FormClosing uses.
        Timer1.Enabled = False
        Timerscan.Enabled = False
        USB_FTDI.Close_Port()
    End Sub

    ''' <summary>
    ''' Turns a user close into a hide and leaves other close reasons to proceed to FormClosed. The
    ''' wizard test comes first, so it blocks every close reason, not only user closes.
    ''' </summary>
    Private Sub VALNOTRA320ATEX_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Looks for any open VALNOTRA310ConnectionWizard among the application's forms. One open
        ' instance is enough to stop the close.
        If Application.OpenForms.OfType(Of VALNOTRA310ConnectionWizard).Any Then
            MessageBox.Show("Please close connection diagram before exiting")
            ' Cancelling keeps this form open. Exit Sub skips the shutdown below, so the timers
            ' and the port are left running.
            e.Cancel = True
            Exit Sub
        End If
        ' Every user close that gets past the wizard check is cancelled. The form is only hidden, so
        ' this instance and its controls stay alive for the next time it is shown.
        If e.CloseReason <> System.Windows.Forms.CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        ' Timers are disabled before Close_Port, so the port is shut only after periodic work on
        ' this form has been switched off.
        Timerscan.Enabled = False
        Timer1.Enabled = False
        USB_FTDI.Close_Port()
        ' Hide keeps this instance in Application.OpenForms. Showing it again later reuses the
        ' same controls and state.
        Me.Hide()
        ' Returns to whichever form set CallingForm. If none was set, nothing else is shown and
        ' the application may be left with no visible form.
        If Not IsNothing(CallingForm) Then CallingForm.Show()
        ' Cleared after use, so the next code that shows this form must set CallingForm again for
        ' the return to work.
        CallingForm = Nothing
    End Sub

    ''' <summary>
    ''' Fills the text of labels, buttons and options from the EN_VALNOTRA310 resource set. Every control
    ''' named here must already exist when this runs, or the assignment fails on it.
    ''' </summary>
    Private Sub LoadStrings()
        'Sensor LiveData
        lblSensorA.Text = My.Resources.EN_VALNOTRA310.livedata_sensor_a
        lblSensorB.Text = My.Resources.EN_VALNOTRA310.livedata_sensor_b
        lblPreProcess.Text = My.Resources.EN_VALNOTRA310.livedata_pre_process
        lblProcessVariable.Text = My.Resources.EN_VALNOTRA310.livedata_process_variable
        lblLoopOutput.Text = My.Resources.EN_VALNOTRA310.livedata_loop_output
        lblLoopmA.Text = My.Resources.EN_VALNOTRA310.livedata_loop_ma
        lblAmbient.Text = My.Resources.EN_VALNOTRA310.livedata_ambient
        lblSensorWireError.Text = My.Resources.EN_VALNOTRA310.livedata_sensor_wire_status
        lblLoopStatus.Text = My.Resources.EN_VALNOTRA310.livedata_loop_status

        ' Tab 1
        RadioButtonCJAuto.Text = My.Resources.EN_VALNOTRA310.tab1_auto
        ConnectionDiagramButton.Text = My.Resources.EN_VALNOTRA310.tab1_but_connection_diagram
        PresetInput.Text = My.Resources.EN_VALNOTRA310.tab1_chk_but_preset_sensor_sig_to_set
        lblSelectSensor.Text = My.Resources.EN_VALNOTRA310.tab1_select_sensor_title
        lblSelectRange.Text = My.Resources.EN_VALNOTRA310.tab1_sensor_range
        Select_RTD_Type.Text = My.Resources.EN_VALNOTRA310.tab1_chk_but_select
        Select_TC_Type.Text = My.Resources.EN_VALNOTRA310.tab1_chk_but_select_2
        lblColdJunction.Text = My.Resources.EN_VALNOTRA310.tab1_cj
        RadioButtonCJFixed.Text = My.Resources.EN_VALNOTRA310.tab1_fixed
        lblLeads.Text = My.Resources.EN_VALNOTRA310.tab1_leads
        RadioButton2Wire.Text = My.Resources.EN_VALNOTRA310.tab1_rad_but_leads_2
        RadioButton3Wire.Text = My.Resources.EN_VALNOTRA310.tab1_rad_but_leads_3
        RadioButton4Wire.Text = My.Resources.EN_VALNOTRA310.tab1_rad_but_leads_4
        lblResistanceOptions.Text = My.Resources.EN_VALNOTRA310.tab1_resistance_options
        lblSelectSensor.Text = My.Resources.EN_VALNOTRA310.tab1_select_sensor_title
        lblSenAOffset.Text = My.Resources.EN_VALNOTRA310.tab1_sensor_a_offset
        SensorAFailLabel.Text = My.Resources.EN_VALNOTRA310.tab1_sensor_a_fail
        lblSenBOffset.Text = My.Resources.EN_VALNOTRA310.tab1_sensor_b_offset
        lblSenBFail.Text = My.Resources.EN_VALNOTRA310.tab1_sensor_b_fail
        lblSelectRange.Text = My.Resources.EN_VALNOTRA310.tab1_sensor_range
        lblThermocoupleOptions.Text = My.Resources.EN_VALNOTRA310.tab1_thermocouple_options

        ' Tab 2
        DegC2DegC.Text = My.Resources.EN_VALNOTRA310.tab2_but_deg_c
        DegC2DegF.Text = My.Resources.EN_VALNOTRA310.tab2_but_deg_f
        DegC2K.Text = My.Resources.EN_VALNOTRA310.tab2_but_kelvin
        DegC2DegR.Text = My.Resources.EN_VALNOTRA310.tab2_but_deg_r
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
        ScaleOff.Text = My.Resources.EN_VALNOTRA310.tab2_rad_but_off
        ScalieProfileOn.Text = My.Resources.EN_VALNOTRA310.tab2_rad_but_profile
        ScaleOn.Text = My.Resources.EN_VALNOTRA310.tab2_rad_but_scale
        lblTempScales.Text = My.Resources.EN_VALNOTRA310.tab2_temperature_scales
        LblTempWizard.Text = My.Resources.EN_VALNOTRA310.tab2_temperature_range_wizard
        lblTemperatureDiffScales.Text = My.Resources.EN_VALNOTRA310.tab2_temperature_diff_scales
        lblTwoPointScale.Text = My.Resources.EN_VALNOTRA310.tab2_two_point_scale

        ' Tab 3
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
        Start_20mA_Trim.Text = My.Resources.EN_VALNOTRA310.tab3_trim_20ma
        mATrimLbl2.Text = My.Resources.EN_VALNOTRA310.tab3_enter_actual_loop_ma_1
        Trim20mA.Text = My.Resources.EN_VALNOTRA310.tab3_but_trim_1
        HighTrimApplied.Text = My.Resources.EN_VALNOTRA310.tab3_high_trim_applied_1

        ' Tab 4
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
        ButtonResetCalDate.Text = My.Resources.EN_VALNOTRA310.tab4_set_cal_data
        ButtonReadHistory.Text = My.Resources.EN_VALNOTRA310.tab4_refresh
        SaveAllDataToPC.Text = My.Resources.EN_VALNOTRA310.tab4_save_tran_data

        ' TAB 6 Identification
        lblTagNumber.Text = My.Resources.EN_VALNOTRA310.tab6_tag_number
        lblDate.Text = My.Resources.EN_VALNOTRA310.tab6_date
        lblTransmitterId.Text = My.Resources.EN_VALNOTRA310.tab6_transmitter_id
        lblDescription.Text = My.Resources.EN_VALNOTRA310.tab6_description
        lblPollingAddress.Text = My.Resources.EN_VALNOTRA310.tab6_polling_address
        lblMessage.Text = My.Resources.EN_VALNOTRA310.tab6_message
        lblFinalAssemblyNumber.Text = My.Resources.EN_VALNOTRA310.tab6_final_assembly_number
        lblLongTag.Text = My.Resources.EN_VALNOTRA310.tab6_long_tag
        lblTranaducerSerialNumber.Text = My.Resources.EN_VALNOTRA310.tab6_transducer_serial_number
        SetSerialNumber.Text = My.Resources.EN_VALNOTRA310.tab6_set
        lblConfigCounter.Text = My.Resources.EN_VALNOTRA310.tab6_config_counter

        ' Tab 7
        lblHartDevicSpec.Text = My.Resources.EN_VALNOTRA310.tab7_hart_device_specification
        lblInfoManftID.Text = My.Resources.EN_VALNOTRA310.tab7_manufactuers_id
        lblInfoShortID.Text = My.Resources.EN_VALNOTRA310.tab7_short_device_id
        lblInfoHartRev.Text = My.Resources.EN_VALNOTRA310.tab7_hardware_revision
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
        ' The three device ID labels, suffixed _0 to _2, take the resources numbered 1 to 3. For
        ' example, lblinfodeviceID_0 gets tab7_device_id_1.
        lblinfodeviceID_0.Text = My.Resources.EN_VALNOTRA310.tab7_device_id_1
        lblinfodeviceID_1.Text = My.Resources.EN_VALNOTRA310.tab7_device_id_2
        lblinfodeviceID_2.Text = My.Resources.EN_VALNOTRA310.tab7_device_id_3
        lblNoPreAmblesRepsonce.Text = My.Resources.EN_VALNOTRA310.tab7_no_of_preamble_response
        lblDeviceStatus.Text = My.Resources.EN_VALNOTRA310.tab7_device_status
        lblDeviceStatus.Text = My.Resources.EN_VALNOTRA310.tab7_device_malfunction
        DevStaBit6Label.Text = My.Resources.EN_VALNOTRA310.tab7_config_change
        lblColdStart.Text = My.Resources.EN_VALNOTRA310.tab7_cold_start
        lblStatusAvailable.Text = My.Resources.EN_VALNOTRA310.tab7_more_status_avaliable
        lblLoopFixed.Text = My.Resources.EN_VALNOTRA310.tab7_loop_fixed
        lblmAOutputSaturated.Text = My.Resources.EN_VALNOTRA310.tab7_ma_output_saturated
        lblSVorTVOutsideRange.Text = My.Resources.EN_VALNOTRA310.tab7_sv_or_tv_outside_range
        lblPVOutsideRange.Text = My.Resources.EN_VALNOTRA310.tab7_pv_outside_range
        lblExtendedDevStatus.Text = My.Resources.EN_VALNOTRA310.tab7_extended_device_status
        lblNotDef_1.Text = My.Resources.EN_VALNOTRA310.tab7_not_defined_1
        lblNotDef_2.Text = My.Resources.EN_VALNOTRA310.tab7_not_defined_2
        lblNotDef_3.Text = My.Resources.EN_VALNOTRA310.tab7_not_defined_3
        lblNotDef_4.Text = My.Resources.EN_VALNOTRA310.tab7_not_defined_4
        lblSensorIsolated.Text = My.Resources.EN_VALNOTRA310.tab7_sensor_isolated_signal_fixed
        lblOutsideTempRange.Text = My.Resources.EN_VALNOTRA310.tab7_outside_ambient_temperature_range
        lblDeviceVariableAlert.Text = My.Resources.EN_VALNOTRA310.tab7_device_varaible_alert
        lblMaintenaceRequired.Text = My.Resources.EN_VALNOTRA310.tab7_maintenance_required
    End Sub

    ''' <summary>
    ''' Asks the device for its HART calibration block and classifies the connected product by the
    ''' code in HART_CAL.out_cal(4). The result is left in two fields. possibleDisconnect becomes
    ''' True only when the read fails. trueProduct becomes True only for code 3. Timer1 is off for
    ''' the whole check and is turned back on at both exits, and the cursor is reset to Default at
    ''' both exits.
    ''' </summary>
    Private Sub CheckProductType()
        ' Any runtime error below jumps to L0. That handler restores the timer and cursor, then
        ' continues at the statement after the one that failed, so a single error does not end the
        ' check.
        On Error GoTo L0
        Timer1.Enabled = False
        Dim ftStatus As FT_ERRORS
        ' Reads the calibration data with the CALIB command and argument 1 through the device
        ' identified by dserial. Only the returned FT_ERRORS status is tested here.
        ftStatus = Command_READ_HART_CAL(dserial, CALIB, 1)
        If ftStatus <> FT_ERRORS.FT_OK Then
            ' Any non-OK status is treated as a possible lost connection. The product is marked as
            ' not confirmed, and out_cal is not examined.
            possibleDisconnect = True
            trueProduct = False
        Else
            ' Format rounds the code to three decimals; its text is taken back as a number so that
            ' Select Case compares numbers (a String test would compare "3.000" with "3"). A reading
            ' of 2.9996 formats as "3.000" and matches Case 3, while 2.9994 matches no case.
            Select Case CDec(Format(HART_CAL.out_cal(4), "##0.000"))
                ' Code 1 is reported as the VALNOTRA210 model. The user is told to use that
                ' model's form, and the connection itself counts as good.
                Case 1
                    MessageBox.Show(VALNOTRA210_MODEL & "Connected please close form and open" & VALNOTRA210_MODEL & " form")
                    trueProduct = False
                    possibleDisconnect = False
                ' Code 2 is handled the same way for the VALNOTRA310 model.
                Case 2
                    MessageBox.Show(VALNOTRA310_MODEL & "Connected please close form and open" & VALNOTRA310_MODEL & " form")
                    trueProduct = False
                    possibleDisconnect = False
                ' Code 3 is the only case that confirms the product this form serves. Both flags
                ' are set so that the connection is good and the product is correct.
                Case 3
                    possibleDisconnect = False
                    trueProduct = True
                ' Any other code, for example 2.9994 or 4, leaves both flags with whatever values
                ' they held before this call.
                Case Else

            End Select

        End If
        ' Normal exit. Re-enabling Timer1 here pairs with disabling it at the top.
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        Exit Sub
' Error path. It restores the same timer and cursor state as the normal exit before resuming.
L0:
        Timer1.Enabled = True
        Me.Cursor = Cursors.Default
        ' Resume Next goes back into the body after the failing statement. Later statements,
        ' including the normal exit at the end, can still run after an error.
        Resume Next
    End Sub

#End Region
End Class
