''' <summary>
''' Converts a pressure typed into txtPressureInput from the unit chosen in cboPressureInput to the
''' unit chosen in cboPressureOutput, and writes the result into txtPressureOutput. Editing the
''' text, changing either combo box or clicking butCalculate all lead to DoCalcualtion.
''' DoCalcualtion uses the input combo's index to pick one of twelve per-unit methods. That method
''' uses the output combo's index to pick one fixed multiplier. No state is kept between calls,
''' because the two SelectedIndex values and the input text are read again on every call. Text that
''' CDbl cannot parse brings up a message box and leaves the earlier output unchanged.
''' </summary>
Public Class Pressure_Converter

    ''' <summary>
    ''' Converts live as the user types, so the output follows each keystroke without pressing
    ''' butCalculate. An empty box, or a lone minus sign, is skipped instead of converted. Any other
    ''' text that is not yet a complete number, such as "." or "1e", still goes through and makes
    ''' the conversion method show its "Please enter a number" message.
    ''' </summary>
    Private Sub txtPressureInput_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtPressureInput.TextChanged

        ' The "-" test lets the user start typing a negative value without CDbl failing on the
        ' first character. Once a digit follows, for example "-5", the text no longer matches and
        ' conversion goes ahead. Or evaluates both sides, which costs nothing here because both
        ' are plain string comparisons.
        If txtPressureInput.Text = "" Or Me.txtPressureInput.Text = "-" Then
            Exit Sub

        Else
            ' The empty and "-" guard exists only in this handler. The button and combo-box
            ' handlers call DoCalcualtion directly.
            DoCalcualtion()

        End If

    End Sub

    ''' <summary>
    ''' Dispatches on the source unit. Read together with the factors in each branch method, the
    ''' index order is: 0 atmosphere, 1 bar, 2 hectopascal, 3 kilogram per square centimetre, 4
    ''' kilogram per square metre, 5 kilopascal, 6 millibar, 7 millimetre of mercury, 8 pascal, 9
    ''' pound per square foot, 10 pound per square inch, 11 torr. The output combo uses the same
    ''' order. Reordering or inserting items in either combo box shifts every mapping here and in
    ''' all twelve branch methods.
    ''' </summary>
    Private Sub DoCalcualtion()


        ' If nothing is selected (index -1) or the index is above 11, no branch matches and the
        ' output text is left unchanged.
        If Me.cboPressureInput.SelectedIndex = 0 Then
            atmosphere_calc()

        ElseIf Me.cboPressureInput.SelectedIndex = 1 Then
            bar_calc()

        ElseIf Me.cboPressureInput.SelectedIndex = 2 Then
            hectopascal_calc()

        ElseIf Me.cboPressureInput.SelectedIndex = 3 Then
            kilogram_per_sq_cm()

        ElseIf Me.cboPressureInput.SelectedIndex = 4 Then
            kilogram_per_sq_meter()

        ElseIf Me.cboPressureInput.SelectedIndex = 5 Then
            kilopascal()

        ElseIf Me.cboPressureInput.SelectedIndex = 6 Then
            millibar_calc()

        ElseIf Me.cboPressureInput.SelectedIndex = 7 Then
            millimeter_of_mercury()

        ElseIf Me.cboPressureInput.SelectedIndex = 8 Then
            pascal_calc()

        ElseIf Me.cboPressureInput.SelectedIndex = 9 Then
            pounds_per_square_foot()

        ElseIf Me.cboPressureInput.SelectedIndex = 10 Then
            PoundsPerSquareInch_calc()

        ElseIf Me.cboPressureInput.SelectedIndex = 11 Then
            torr_calc()

        End If
    End Sub

    ''' <summary>
    ''' Converts from atmospheres. Each branch multiplies the parsed input by the number of target
    ''' units in one atmosphere. For example, with output index 8, an input of 2 gives 2 * 101325 =
    ''' 202650 pascal. The result is a Double assigned to a String property, so it is turned into
    ''' text using the current culture's number format.
    ''' </summary>
    Private Sub atmosphere_calc()

        If Me.cboPressureOutput.SelectedIndex = 0 Then
            Try
                ' The identity branch still parses and rewrites the value, so an input of "007"
                ' shows as "7" in the output.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
            Exit Sub

        ElseIf Me.cboPressureOutput.SelectedIndex = 1 Then
            Try

                ' Every branch in this method and the eleven like it follows the same pattern:
                ' parse, multiply, assign. A parse failure is caught, and the user gets the same
                ' prompt whichever branch ran.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.01325
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        ElseIf Me.cboPressureOutput.SelectedIndex = 2 Then
            Try

                ' Hectopascal (index 2) and millibar (index 6) share the factor 1013.25, because
                ' one hectopascal equals one millibar.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1013.25
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 3 Then
            Try

                ' Kilogram per square centimetre and kilogram per square metre differ by exactly
                ' 10000, which matches the gap between this factor and the one in the index 4
                ' branch.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0332274528
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 4 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 10332.274528
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 5 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 101.325
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 6 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1013.25
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 7 Then
            Try

                ' Millimetre of mercury (index 7) and torr (index 11) both use 760 here. The same
                ' pairing repeats in every method, so these two output choices always give
                ' identical results.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 760.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 8 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 101325.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 9 Then
            Try

                ' Pounds per square foot is 144 times pounds per square inch, so this factor is
                ' 144 times the psi factor below: 14.69596432068 * 144 ≈ 2116.2189. That relation
                ' holds in every method and is a quick check when editing a factor.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 2116.218862178
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 10 Then
            Try

                ' Worked example: 1 atmosphere gives 14.69596432068 psi. Converting that back with
                ' the psi method's atmosphere factor of 0.0680458919319 gives about 1.0000000,
                ' within the precision of the rounded constants.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 14.69596432068
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 11 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 760.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Converts from bar. One bar is exactly 100000 pascal, so the metric factors are exact powers
    ''' of ten: 1000 for hectopascal and millibar, 100 for kilopascal, 100000 for pascal. The other
    ''' factors are rounded to about thirteen significant digits. This is the default input unit set
    ''' in the form's Load handler.
    ''' </summary>
    Private Sub bar_calc()

        If Me.cboPressureOutput.SelectedIndex = 0 Then
            Try
                ' 0.986923266716 is the reciprocal of 1.01325, the bar factor used in
                ' atmosphere_calc, so atmosphere and bar round-trip closely but not always to the
                ' last digit.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.986923266716
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
            Exit Sub

        ElseIf Me.cboPressureOutput.SelectedIndex = 1 Then
            Try
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        ElseIf Me.cboPressureOutput.SelectedIndex = 2 Then
            Try
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1000.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 3 Then
            Try
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.019716212978
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 4 Then
            Try
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 10197.16212978
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 5 Then
            Try
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 100.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 6 Then
            Try
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1000.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 7 Then
            Try
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 750.0616827042
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 8 Then
            Try
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 100000.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 9 Then
            Try
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 2088.545632547
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 10 Then
            Try
                ' With the defaults set at load, bar to psi, this is the branch that runs. For
                ' example, typing 2 gives 2 * 14.50378911491 = 29.00757822982.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 14.50378911491
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 11 Then
            Try
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 750.0616827042
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Converts from hectopascals. Each factor here is the bar factor divided by 1000, because one
    ''' bar is 1000 hectopascal. For example, 1013.25 hPa to atmospheres gives 1013.25 *
    ''' 0.000986923266716 ≈ 1.0000000. This method and millibar_calc contain the same twelve
    ''' factors.
    ''' </summary>
    Private Sub hectopascal_calc()

        If Me.cboPressureOutput.SelectedIndex = 0 Then
            Try
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.000986923266716
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
            Exit Sub

        ElseIf Me.cboPressureOutput.SelectedIndex = 1 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.001
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        ElseIf Me.cboPressureOutput.SelectedIndex = 2 Then
            Try

                ' Index 2 (hectopascal) and index 6 (millibar) both multiply by 1.0 here, so they
                ' show the same value.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 3 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.001019716212978
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 4 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 10.19716212978
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 5 Then
            Try

                ' One hectopascal is 100 pascal, which is 0.1 kilopascal, so 50 hPa gives 5 kPa in
                ' this branch.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.1
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 6 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 7 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.7500616827042
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 8 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 100.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 9 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 2.088545632547
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 10 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.01450378911491
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 11 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.7500616827042
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Converts from kilograms-force per square centimetre. The metric factors come from 0.980665
    ''' bar per unit: times 1000 gives 980.665 hPa, times 100 gives 98.0665 kPa, and times 100000
    ''' gives 98066.5 Pa. For example, 10 input units with output index 8 give 980665 pascal.
    ''' </summary>
    Private Sub kilogram_per_sq_cm()

        If Me.cboPressureOutput.SelectedIndex = 0 Then
            Try

                ' 0.9678411053541 is 0.980665 divided by 1.01325, tying this factor to the
                ' atmosphere-to-bar ratio used elsewhere.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.9678411053541
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
            Exit Sub

        ElseIf Me.cboPressureOutput.SelectedIndex = 1 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.980665
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        ElseIf Me.cboPressureOutput.SelectedIndex = 2 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 980.665
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 3 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 4 Then
            Try

                ' One square centimetre is one ten-thousandth of a square metre, so the
                ' per-square-metre value is 10000 times larger. An input of 1.5 gives 15000.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 10000.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 5 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 98.0665
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 6 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 980.665
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 7 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 735.5592400691
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 8 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 98066.5
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 9 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 2048.163602741
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 10 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 14.22335835237
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 11 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 735.5592400691
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Converts from kilograms-force per square metre. Every factor is the matching
    ''' kilogram-per-square-centimetre factor divided by 10000. For example, 10000 input units with
    ''' output index 3 give 10000 * 0.0001 = 1. Small inputs produce very small results, such as 1
    ''' unit to bar giving 0.0000980665, which may show in scientific notation depending on how
    ''' Double formats to text.
    ''' </summary>
    Private Sub kilogram_per_sq_meter()

        If Me.cboPressureOutput.SelectedIndex = 0 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.00009678411053541
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
            Exit Sub

        ElseIf Me.cboPressureOutput.SelectedIndex = 1 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.0000980665
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        ElseIf Me.cboPressureOutput.SelectedIndex = 2 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.0980665
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 3 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.0001
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 4 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 5 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.00980665
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 6 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.0980665
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 7 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.07355592400691
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 8 Then
            Try

                ' One kilogram-force per square metre is 9.80665 pascal. An input of 100 gives
                ' 980.665 Pa in this branch.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 9.80665
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 9 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.2048163602741
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 10 Then
            Try

                ' Shown for orientation: 0.001422335835237 is the psi factor from
                ' kilogram_per_sq_cm divided by 10000.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.001422335835237
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 11 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.07355592400691
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Converts from kilopascals. One kilopascal is 0.01 bar, 10 hectopascal or millibar, and 1000
    ''' pascal, so those branches use exact decimal factors. The remaining factors are the bar
    ''' factors divided by 100. For example, 101.325 kPa to atmospheres gives 101.325 *
    ''' 0.00986923266716 ≈ 1.0000000.
    ''' </summary>
    Private Sub kilopascal()

        If Me.cboPressureOutput.SelectedIndex = 0 Then
            Try
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.00986923266716
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
            Exit Sub

        ElseIf Me.cboPressureOutput.SelectedIndex = 1 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.01
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        ElseIf Me.cboPressureOutput.SelectedIndex = 2 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 10.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 3 Then
            Try
                ' The factor for index 3 is one ten-thousandth of the one for index 4, the same
                ' square-centimetre-to-square-metre scale as in the other methods.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.01019716212978
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 4 Then
            Try
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 101.9716212978
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 5 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 6 Then
            Try
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 10.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 7 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 7.500616827042
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 8 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1000.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 9 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 20.88545632547
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 10 Then
            Try

                ' Worked example: 100 kPa gives 14.50378911491 psi, which matches converting 1 bar
                ' in bar_calc, because 100 kPa equals 1 bar.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.1450378911491
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 11 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 7.500616827042
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Converts from millibars. The factors are identical to those in hectopascal_calc, because the
    ''' two units are the same size. A change to one factor here must be mirrored there, or the two
    ''' inputs will start to give different results for the same number.
    ''' </summary>
    Private Sub millibar_calc()

        If Me.cboPressureOutput.SelectedIndex = 0 Then
            Try
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.000986923266716
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
            Exit Sub

        ElseIf Me.cboPressureOutput.SelectedIndex = 1 Then
            Try

                ' 1000 millibar gives 1 bar here. The bar_calc branch for millibar multiplies by
                ' 1000, which reverses this.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.001
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        ElseIf Me.cboPressureOutput.SelectedIndex = 2 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 3 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.001019716212978
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 4 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 10.19716212978
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 5 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.1
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 6 Then
            Try

                ' The identity factor sits at index 6 (millibar), with a second 1.0 at index 2
                ' (hectopascal), so either output choice echoes the input.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 7 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.7500616827042
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 8 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 100.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 9 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 2.088545632547
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 10 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.01450378911491
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 11 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.7500616827042
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Converts from millimetres of mercury. The factors assume 760 mmHg per atmosphere, so the
    ''' atmosphere factor is 1/760 and the pascal factor is 101325/760 ≈ 133.3223684211. This method
    ''' and torr_calc contain the same twelve factors, and index 7 and index 11 both return the
    ''' input unchanged.
    ''' </summary>
    Private Sub millimeter_of_mercury()

        If Me.cboPressureOutput.SelectedIndex = 0 Then
            Try
                ' Worked example: 760 mmHg gives 760 * 0.001315789473684 = 0.99999999999984
                ' atmospheres, not exactly 1, because the constant is truncated. That tail of
                ' digits can appear in the output text.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.001315789473684
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
            Exit Sub

        ElseIf Me.cboPressureOutput.SelectedIndex = 1 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.001333223684211
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        ElseIf Me.cboPressureOutput.SelectedIndex = 2 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.333223684211
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 3 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.001359509806316
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 4 Then
            Try

                ' The kilogram-per-square-metre factor is 10000 times the
                ' kilogram-per-square-centimetre factor two branches above: 0.001359509806316 *
                ' 10000 = 13.59509806316.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 13.59509806316
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 5 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.1333223684211
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 6 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.333223684211
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 7 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 8 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 133.3223684211
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 9 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 2.784498502865
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 10 Then
            Try

                ' Multiplying this by 144 gives the psf factor of about 2.7845 used in the branch
                ' above.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.01933679515879
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 11 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Converts from pascals, the smallest input unit, so most factors are below one. They are the
    ''' bar factors divided by 100000, because one bar is 100000 pascal. For example, 101325 Pa to
    ''' atmospheres gives 101325 * 0.00000986923266716 ≈ 1.0000000. Large inputs are fine because
    ''' Double arithmetic does not overflow at realistic pressures.
    ''' </summary>
    Private Sub pascal_calc()

        If Me.cboPressureOutput.SelectedIndex = 0 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.00000986923266716
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
            Exit Sub

        ElseIf Me.cboPressureOutput.SelectedIndex = 1 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.00001
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        ElseIf Me.cboPressureOutput.SelectedIndex = 2 Then
            Try

                ' Both hectopascal (index 2) and millibar (index 6) use 0.01, so 250 Pa gives 2.5
                ' in either unit.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.01
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 3 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.00001019716212978
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 4 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.1019716212978
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 5 Then
            Try

                ' 1000 Pa gives exactly 1 kPa. This is the reverse of the 1000 factor in
                ' kilopascal().
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.001
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 6 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.01
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 7 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.007500616827042
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 8 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 9 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.02088545632547
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 10 Then
            Try

                ' Worked example: 6894.75 Pa gives 6894.75 * 0.0001450378911491 ≈ 1.0000 psi,
                ' matching the 6894.75 pascal factor in PoundsPerSquareInch_calc.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.0001450378911491
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 11 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.007500616827042
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Converts from pounds per square foot. The metric factors are the psi factors divided by 144,
    ''' for example 6894.75 / 144 = 47.88020833333 pascal. For example, 144 psf with output index 10
    ''' gives 144 * 0.006944444444444 ≈ 0.99999999999994 psi, again showing how truncation in the
    ''' stored factors reaches the last digits.
    ''' </summary>
    Private Sub pounds_per_square_foot()

        If Me.cboPressureOutput.SelectedIndex = 0 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.0004725409161938
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
            Exit Sub

        ElseIf Me.cboPressureOutput.SelectedIndex = 1 Then
            Try

                ' 0.0004788020833333 is 0.0689475 / 144, the psi-to-bar factor scaled down by one
                ' square foot's 144 square inches.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.0004788020833333
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        ElseIf Me.cboPressureOutput.SelectedIndex = 2 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.4788020833333
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 3 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.0004882422471826
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 4 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 4.882422471826
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 5 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.04788020833333
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 6 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.4788020833333
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 7 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.3591310963073
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 8 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 47.88020833333
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 9 Then
            Try

                ' Identity branch: psf to psf rewrites the parsed value.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 10 Then
            Try

                ' 0.006944444444444 is 1/144 truncated, so 288 psf gives 1.999999999999872 psi
                ' instead of exactly 2.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.006944444444444
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 11 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.3591310963073
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Converts from pounds per square inch. The metric factors all come from 6894.75 pascal per
    ''' psi: 0.0689475 bar, 68.9475 hPa or mbar, and 6.89475 kPa. Index 10 is the identity and index
    ''' 9 is exactly 144. For example, 5 psi with output index 5 gives 5 * 6.89475 = 34.47375 kPa.
    ''' </summary>
    Private Sub PoundsPerSquareInch_calc()

        If Me.cboPressureOutput.SelectedIndex = 0 Then
            Try

                ' The atmosphere factor is close to 1 / 14.69596432068, the psi factor in
                ' atmosphere_calc, but it is taken from 6894.75 Pa rather than an exact
                ' reciprocal. Round trips can therefore drift in the last few digits.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.0680458919319
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
            Exit Sub

        ElseIf Me.cboPressureOutput.SelectedIndex = 1 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.0689475
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        ElseIf Me.cboPressureOutput.SelectedIndex = 2 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 68.9475
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 3 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.0703068835943
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 4 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 703.068835943
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 5 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 6.89475
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 6 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 68.9475
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 7 Then
            Try

                ' Millimetre of mercury (index 7) and torr (index 11) share 51.71487786825, so 1
                ' psi shows the same number for both.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 51.71487786825
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 8 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 6894.75
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 9 Then
            Try

                ' One square foot holds 144 square inches, so this factor is exact. 2 psi gives
                ' 288 psf.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 144.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 10 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 11 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 51.71487786825
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Converts from torr. Every factor is identical to the one in millimeter_of_mercury, so the
    ''' two source units always produce the same output for the same input and output index. For
    ''' example, 7.5 torr with output index 8 gives 7.5 * 133.3223684211 ≈ 999.918 pascal.
    ''' </summary>
    Private Sub torr_calc()

        If Me.cboPressureOutput.SelectedIndex = 0 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.001315789473684
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
            Exit Sub

        ElseIf Me.cboPressureOutput.SelectedIndex = 1 Then
            Try

                ' 0.001333223684211 is 101325 / 760 / 100000, the pascal-per-torr value scaled to
                ' bar.
                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.001333223684211
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        ElseIf Me.cboPressureOutput.SelectedIndex = 2 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.333223684211
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 3 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.001359509806316
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 4 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 13.59509806316
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 5 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.1333223684211
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 6 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.333223684211
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 7 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 8 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 133.3223684211
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 9 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 2.784498502865
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 10 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 0.01933679515879
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try
        ElseIf Me.cboPressureOutput.SelectedIndex = 11 Then
            Try

                Me.txtPressureOutput.Text = CDbl(txtPressureInput.Text) * 1.0
            Catch ex As Exception
                MessageBox.Show("Please enter a number")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Recalculates on demand using the current text and selections. It does not apply the empty
    ''' and "-" check, so an empty input here goes to CDbl and ends in the "Please enter a number"
    ''' message.
    ''' </summary>
    Private Sub butCalculate_Click(sender As System.Object, e As System.EventArgs) Handles butCalculate.Click
        DoCalcualtion()
    End Sub

    ''' <summary>
    ''' Changing the source unit re-runs the conversion at once, so the output never keeps showing a
    ''' value computed for the old unit when the text parses.
    ''' </summary>
    Private Sub cboPressureInput_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboPressureInput.SelectedIndexChanged
        DoCalcualtion()
    End Sub

    ''' <summary>
    ''' Changing the target unit likewise recomputes right away. The input text is read again each
    ''' time, not cached.
    ''' </summary>
    Private Sub cboPressureOutput_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboPressureOutput.SelectedIndexChanged
        DoCalcualtion()
    End Sub

    ''' <summary>
    ''' Sets the starting units by index: input 1 (bar) and output 10 (psi). Setting SelectedIndex
    ''' in code raises each combo's SelectedIndexChanged event, so each assignment runs
    ''' DoCalcualtion on whatever text the input box holds at that moment.
    ''' </summary>
    Private Sub Pressure_Converter_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.cboPressureInput.SelectedIndex = 1
        ' This is set after the input index so that the second event sees a valid source unit and
        ' a valid target unit together.
        Me.cboPressureOutput.SelectedIndex = 10
    End Sub
End Class
