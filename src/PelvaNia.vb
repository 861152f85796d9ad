''' <summary>
''' Windows form that computes servo tuning gains. Velocity proportional and integral gains come
''' from a load inertia ratio, a filter delay time and a coefficient for the chosen drive type;
''' position proportional, integral and derivative gains come from a stiffness slider. PelvaNia_Load
''' adapts the layout to the system font and seeds default inputs, chboxVeloInteg_CheckedChanged
''' changes the stiffness slider range, and btnCalculate_Click validates input, computes and shows
''' the gains. Any gain above 32767 is flagged with a message and a per-group error code in shared
''' fields. tmrError_Tick reads those codes and the stored gain fields to make the offending boxes
''' blink.
''' </summary>
Public Class PelvaNia
    Dim Inertia_Ratio As Decimal
    Dim Time_Constant As UInteger
    Dim Stiffness_Internal As Decimal
    Dim Stiffness As Decimal
    Dim Kp_Velocity As UInteger
    Dim Ki_Velocity As UInteger
    Dim Kp_Position As UInteger
    Dim Ki_Position As UInteger
    Dim Kd_Position As UInteger
    ''' <summary>
    ''' Error codes per gain group, set by btnCalculate_Click and read by tmrError_Tick: 0 no error,
    ''' 1 proportional gain too large, 2 integral gain too large, 3 both.
    ''' </summary>
    Dim Error_Timer_Vel As Integer
    Dim Error_Timer_Pos As Integer
    ''' <summary>
    ''' Blink phase for tmrError_Tick: 0 means the next tick shows the flagged values, 1 means it
    ''' blanks them.
    ''' </summary>
    Dim Toggle_Error As Integer
    Dim FontSize As Integer
    ''' <summary>
    ''' Layout scale picked from the menu font size: 100, 125 or 150; only 125 gets its own control
    ''' positions.
    ''' </summary>
    Dim TextSize As Integer

    'SV160E2 Gain Calculator constants
    Dim SV160E2_coef = 5560.9
    'SV400E2 Gain Calculator constants
    Dim SV400E2_coef = 1173.7

    ''' <summary>
    ''' Help file expected beside the executable; handed to HelpProvider1 at load and opened from
    ''' the help menu.
    ''' </summary>
    Dim strHelpPath As String = System.IO.Path.Combine(Application.StartupPath, "Help_for_FENMETRA_Servo.chm")

    Private Sub PelvaNia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FontSize = System.Windows.Forms.SystemInformation.MenuFont.Size()
        ' Menu font sizes below 15 map to 100, above 15 to 150, and exactly 15 to 125; for
        ' example, a size of 9 gives 100, so the designer layout is kept.
        TextSize = IIf(FontSize < 15, 100, IIf(FontSize > 15, 150, 125))
        If TextSize = 125 Then
            lblSelectServo.Left = 410
            CBoxServoType.Left = 595
            CBoxServoType.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            tboxTitle.Font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            tboxTitle.Left = 480
            PictureBox1.Left = 738
            tboxInertiaRatio.Left = 330
            cboxLPFilter.Left = 500
            chboxVeloInteg.Left = 390
            chboxPosDerivative.Left = 411
            tbarStiffness.Left = 250
            tbarStiffness.Width = 400
            tboxSliderValue.Left = 660
            lblMinus.Left = 258
            lblPlus.Left = 625
            btnCalculate.Height = 45
            btnCalculate.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            tboxVelProp.Left = 305
            tboxVelInter.Left = 305
            tboxPosProp.Left = 305
            tboxPosInt.Left = 305
            tboxPosDer.Left = 305
            tboxErrorMessageVel.Width = 350
            tboxErrorMessageVel.Font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            tboxErrorMessagePos.Width = 350
            tboxErrorMessagePos.Font = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
            Me.Width = 950
        End If
        ' The "Select..." text is the sentinel btnCalculate_Click checks to refuse calculation
        ' before a drive is chosen.
        CBoxServoType.Text = "Select..."
        tboxInertiaRatio.Text = "0.0"
        cboxLPFilter.Text = "2"
        chboxVeloInteg.Checked = 0
        ' The default 45 shows as 4.5, giving a stiffness divisor of 6.5 - 4.5 = 2.0 in the
        ' position gain formulas.
        tbarStiffness.Value = 45
        tboxSliderValue.Text = (tbarStiffness.Value / 10).ToString()
        chboxPosDerivative.Checked = 0
        btnCalculate.Select()
        tmrError.Enabled = False
        Toggle_Error = 0
        HelpProvider1.HelpNamespace = strHelpPath
    End Sub

    Private Sub tbarStiffness_Scroll(sender As Object, e As EventArgs) Handles tbarStiffness.Scroll
        tboxSliderValue.Text = (tbarStiffness.Value / 10).ToString()
    End Sub

    Private Sub tboxSliderValue_TextChanged(sender As Object, e As EventArgs) Handles tboxSliderValue.TextChanged
        ' Keeps the box tied to the slider, so any typed text is replaced by the slider value
        ' divided by ten.
        tboxSliderValue.Text = (tbarStiffness.Value / 10).ToString()
    End Sub

    Private Sub chboxVeloInteg_CheckedChanged(sender As Object, e As EventArgs) Handles chboxVeloInteg.CheckedChanged
        ' Unchecked allows slider values 5 to 60 (0.5 to 6.0) and resets to 45; the slider is laid
        ' out wider for this larger range.
        If chboxVeloInteg.Checked = 0 Then
            tbarStiffness.Minimum = 5
            tbarStiffness.Maximum = 60
            tbarStiffness.Value = 45
            ' These positions must match the 125 layout set in PelvaNia_Load, since unchecking
            ' restores that layout.
            If TextSize = 125 Then
                tbarStiffness.Width = 400
                lblPlus.Left = 625
                tboxSliderValue.Left = 660
            Else
                tbarStiffness.Width = 320
                lblPlus.Left = 496
                tboxSliderValue.Left = 523
            End If
        ElseIf chboxVeloInteg.Checked Then
            ' With velocity integral on, the upper limit drops to 35 (3.5) and the track bar pulls
            ' a larger value down into the new range, which is why the text box is refreshed at
            ' the end.
            tbarStiffness.Minimum = 5
            tbarStiffness.Maximum = 35
            If TextSize = 125 Then
                tbarStiffness.Width = 238
                lblPlus.Left = 456
                tboxSliderValue.Left = 481
            Else
                tbarStiffness.Width = 190
                lblPlus.Left = 365
                tboxSliderValue.Left = 385
            End If

        End If
        tboxSliderValue.Text = (tbarStiffness.Value / 10).ToString()
    End Sub

    Private Sub btnCalculate_Click(sender As Object, e As EventArgs) Handles btnCalculate.Click
        If CBoxServoType.Text = "Select..." Then
            MessageBox.Show("Please select Servo Drive!", "Atention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' In Visual Basic an empty string compares equal to Nothing, so this catches an empty box.
        If tboxInertiaRatio.Text = Nothing Then
            MessageBox.Show("Please enter Inertia Ratio Value!", "Atention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            tboxVelProp.Text = ""
            tboxVelInter.Text = ""
            tboxPosProp.Text = ""
            tboxPosInt.Text = ""
            tboxPosDer.Text = ""
            tboxInertiaRatio.Select()
            Exit Sub
        ElseIf Not IsNumeric(tboxInertiaRatio.Text) Then
            tboxInertiaRatio.ForeColor = Color.Red
            MessageBox.Show("Please enter numeric value for Inertia Ratio Value!", "Atention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            tboxInertiaRatio.Text = ""
            tboxVelProp.Text = ""
            tboxVelInter.Text = ""
            tboxPosProp.Text = ""
            tboxPosInt.Text = ""
            tboxPosDer.Text = ""
            tboxInertiaRatio.Select()
            Exit Sub
        Else
            ' The text is converted to Decimal here; the accepted range is then checked as 0 to 20
            ' inclusive.
            Inertia_Ratio = tboxInertiaRatio.Text
        End If

        If Inertia_Ratio > 20 Or Inertia_Ratio < 0 Then
            tboxInertiaRatio.ForeColor = Color.Red
            MessageBox.Show("Inertia Ratio Value is out of allowable (0 - 20) range!", "Atention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            tboxVelProp.Text = ""
            tboxVelInter.Text = ""
            tboxPosProp.Text = ""
            tboxPosInt.Text = ""
            tboxPosDer.Text = ""
            tboxInertiaRatio.Select()
            Exit Sub
        Else
            tboxInertiaRatio.ForeColor = Color.Black
            tboxErrorMessageVel.Text = ""
            ' The filter delay time comes from the combo box text; every formula divides by
            ' Time_Constant + 1, so a zero entry still gives a nonzero divisor.
            Time_Constant = cboxLPFilter.Text()
            If CBoxServoType.Text = "FENMETRA SV160E2" Then
                ' Example: inertia ratio 0 and delay 2 give 5560.9 / 3 = 1853.6, stored in the
                ' UInteger field as 1854. If the drive text matches neither type, Kp_Velocity
                ' keeps its value from the previous calculation.
                Kp_Velocity = (SV160E2_coef * (Inertia_Ratio + 1)) / (Time_Constant + 1)
                tboxTitle.Text = "FENMETRA SV160E2 GAIN CALCULATOR"
                tboxTitle.ForeColor = Color.DarkRed
            ElseIf CBoxServoType.Text = "FENMETRA SV400E2" Then
                Kp_Velocity = (SV400E2_coef * (Inertia_Ratio + 1)) / (Time_Constant + 1)
                tboxTitle.Text = "FENMETRA SV400E2 GAIN CALCULATOR"
                tboxTitle.ForeColor = Color.DarkGreen
            End If
            tboxVelProp.Text = Kp_Velocity
            If chboxVeloInteg.Checked Then
                ' Example: Kp 1854 and delay 2 give 1854 * 8 / 18 = 824.
                Ki_Velocity = (Kp_Velocity * 8) / ((Time_Constant + 1) * 6)
            Else
                Ki_Velocity = 0
            End If
            tboxVelInter.Text = Ki_Velocity
            Stiffness_Internal = tboxSliderValue.Text
            ' Inverts the slider reading so a higher slider gives a smaller divisor and larger
            ' position gains; 4.5 gives 2.0.
            Stiffness = 6.5 - Stiffness_Internal

            If chboxPosDerivative.Checked = 0 Then

                ' Example with stiffness 2.0 and delay 2: 13107.2 / 6 = 2184.5, stored as 2185;
                ' the integral gain is then 2185 * 8 / 36 = 485.6, stored as 486.
                Kp_Position = 13107.2 / (Stiffness * (Time_Constant + 1))
                Ki_Position = (Kp_Position * 8) / (6 * Stiffness * (Time_Constant + 1))
                Kd_Position = 0
            Else
                ' Example with the same inputs: 19660.8 / 6 = 3276.8, stored as 3277; integral 8 *
                ' 3277 / 30 = 873.9, stored as 874; derivative 0.2 * 3277 * 6 = 3932.4, stored as
                ' 3932.
                Kp_Position = 19660.8 / (Stiffness * (Time_Constant + 1))
                Ki_Position = (8 * Kp_Position) / (5 * Stiffness * (Time_Constant + 1))
                Kd_Position = 0.2 * (Kp_Position) * Stiffness * (Time_Constant + 1)
            End If
            tboxPosProp.Text = Kp_Position
            tboxPosProp.ForeColor = Color.Blue
            tboxPosInt.Text = Ki_Position
            tboxPosDer.Text = Kd_Position
            tboxPosDer.ForeColor = Color.Blue

            'Error Managing
            If Kp_Velocity > 32767 And Ki_Velocity <= 32767 Then
                Error_Timer_Vel = 1
                tmrError.Enabled = True
                tboxVelProp.ForeColor = Color.Red
                ' Rewrites the gain that is within range in case an earlier blink tick had blanked
                ' it.
                tboxVelInter.Text = Ki_Velocity
                tboxVelInter.ForeColor = Color.Blue
                tboxErrorMessageVel.Text = "Velocity Proportional Gain exceeded its limit (0 - 32767). Try to increase the Velocity Feedback Low Pass Filter Delay Time value."
            ElseIf Kp_Velocity <= 32767 And Ki_Velocity > 32767 Then
                Error_Timer_Vel = 2
                tmrError.Enabled = True
                tboxVelInter.ForeColor = Color.Red
                tboxVelProp.Text = Kp_Velocity
                tboxVelProp.ForeColor = Color.Blue
                tboxErrorMessageVel.Text = "Velocity Integral Gain exceeded its limit (0 - 32767). Try to increase the Velocity Feedback Low Pass Filter Delay Time value."
            ElseIf Kp_Velocity > 32767 And Ki_Velocity > 32767 Then
                Error_Timer_Vel = 3
                tmrError.Enabled = True
                tboxVelProp.ForeColor = Color.Red
                tboxVelInter.ForeColor = Color.Red
                tboxErrorMessageVel.Text = "Velocity Proportional and Integral Gains exceeded their limits (0 - 32767). Try to increase the Velocity Feedback Low Pass Filter Delay Time value."
            Else
                ' This disables the timer, but the position checks below run afterwards and can
                ' enable it again. The timer therefore ends enabled whenever either group has an
                ' error.
                Error_Timer_Vel = 0
                tmrError.Enabled = False
                tboxVelProp.Text = Kp_Velocity
                tboxVelProp.ForeColor = Color.Blue
                tboxVelInter.Text = Ki_Velocity
                tboxVelInter.ForeColor = Color.Blue
                tboxErrorMessageVel.Text = ""
            End If

            If Kp_Position > 32767 And Ki_Position <= 32767 Then
                Error_Timer_Pos = 1
                tmrError.Enabled = True
                tboxPosProp.ForeColor = Color.Red
                tboxPosInt.Text = Ki_Position
                tboxPosInt.ForeColor = Color.Blue
                tboxErrorMessagePos.Text = "Position Proprtional Gain exceeded its limit (0 - 32767). Try to reduce the Stiffness value."
            ElseIf Kp_Position <= 32767 And Ki_Position > 32767 Then
                Error_Timer_Pos = 2
                tmrError.Enabled = True
                tboxPosInt.ForeColor = Color.Red
                tboxPosProp.Text = Kp_Position
                tboxPosProp.ForeColor = Color.Blue
                tboxErrorMessagePos.Text = "Position Integral Gain exceeded its limit (0 - 32767). Try to reduce the Stiffness value."
            ElseIf Kp_Position > 32767 And Ki_Position > 32767 Then
                Error_Timer_Pos = 3
                tmrError.Enabled = True
                tboxPosInt.ForeColor = Color.Red
                tboxPosProp.ForeColor = Color.Red
                tboxErrorMessagePos.Text = "Position Proportional and Integral Gains exceeded their limits (0 - 32767). Try to reduce the Stiffness value."
            Else
                ' Unlike the velocity branch, this does not disable the timer, so a pending
                ' velocity error keeps blinking.
                Error_Timer_Pos = 0
                tboxPosProp.Text = Kp_Position
                tboxPosProp.ForeColor = Color.Blue
                tboxPosInt.Text = Ki_Position
                tboxPosInt.ForeColor = Color.Blue
                tboxPosDer.Text = Kd_Position
                tboxPosDer.ForeColor = Color.Blue
                tboxErrorMessagePos.Text = ""
            End If

        End If

    End Sub

    Private Sub tboxInertiaRatio_GotFocus(sender As Object, e As EventArgs) Handles tboxInertiaRatio.GotFocus
        tboxInertiaRatio.Text = ""
        tboxInertiaRatio.ForeColor = Color.Black
    End Sub

    Private Sub tmrError_Tick(sender As Object, e As EventArgs) Handles tmrError.Tick

        'Toggle feature on the selected Error Message on Velocity or Position Calculations
        If Toggle_Error = 0 Then
            If Error_Timer_Vel = 1 Then
                tboxVelProp.Text = Kp_Velocity
            ElseIf Error_Timer_Vel = 2 Then
                tboxVelInter.Text = Ki_Velocity
            ElseIf Error_Timer_Vel = 3 Then
                tboxVelProp.Text = Kp_Velocity
                tboxVelInter.Text = Ki_Velocity
            End If
            If Error_Timer_Pos = 1 Then
                tboxPosProp.Text = Kp_Position
            ElseIf Error_Timer_Pos = 2 Then
                tboxPosInt.Text = Ki_Position
            ElseIf Error_Timer_Pos = 3 Then
                tboxPosProp.Text = Kp_Position
                tboxPosInt.Text = Ki_Position
            End If
        ElseIf Toggle_Error = 1 Then
            If Error_Timer_Vel = 1 Then
                tboxVelProp.Text = ""
            ElseIf Error_Timer_Vel = 2 Then
                tboxVelInter.Text = ""
            ElseIf Error_Timer_Vel = 3 Then
                tboxVelProp.Text = ""
                tboxVelInter.Text = ""
            End If
            If Error_Timer_Pos = 1 Then
                tboxPosProp.Text = ""
            ElseIf Error_Timer_Pos = 2 Then
                tboxPosInt.Text = ""
            ElseIf Error_Timer_Pos = 3 Then
                tboxPosProp.Text = ""
                tboxPosInt.Text = ""
            End If
        End If
        ' The phase flips after the boxes are updated, so the first tick after an error redraws
        ' the values.
        If Toggle_Error = 0 Then
            Toggle_Error = 1
        ElseIf Toggle_Error = 1 Then
            Toggle_Error = 0
        End If

    End Sub

    Private Sub UserManualF1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserManualF1ToolStripMenuItem.Click
        ' Opens the table of contents of the help file set as HelpProvider1.HelpNamespace during
        ' load.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.TableOfContents)
    End Sub
End Class
