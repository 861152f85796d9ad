' Windows Forms under Mono is single-threaded: the form tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class PelvaNiaTests

    ' The form as the program makes it: created, shown, so that PelvaNia_Load runs.
    Private Shared Function ShownForm() As Global.PelvaNia.PelvaNia
        Dim f As New Global.PelvaNia.PelvaNia()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ' Raises a protected On... event method, as a user's scroll or the timer would.
    Private Shared Sub Raise(target As Object, method As String)
        ' GetMethod with NonPublic and Instance also finds protected methods inherited from the
        ' control's base types, such as OnScroll and OnTick. An unknown name returns Nothing, so
        ' Invoke throws instead of silently doing nothing. The single argument must match the
        ' method's one EventArgs parameter.
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    ' Clicks Calculate Gains and returns the text of the message box that it shows, closing it;
    ' Nothing when no box is shown. Under Mono the box is a Form in Application.OpenForms.
    Private Shared Function Calculate(f As Global.PelvaNia.PelvaNia) As String
        Dim message As String = Nothing
        ' PerformClick blocks while a modal box is open. This timer runs on the same UI thread, so
        ' it can still tick inside the box's message loop, read the box's text and close it, which
        ' lets PerformClick return. If no box opens, the click returns before any 50 ms tick, and
        ' message stays Nothing.
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms
                    If box IsNot f Then
                        ' msgbox_text is a private field of the box's type, read by reflection, so
                        ' this works only where the box exposes that field.
                        message = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                        box.Close()
                        ' Closing a form changes Application.OpenForms, so enumeration must stop
                        ' here rather than continue over a changed collection.
                        Exit For
                    End If
                Next
            End Sub
        closer.Start()
        f.btnCalculate.PerformClick()
        ' Disposing stops the timer, so it cannot close a form that a later step opens.
        closer.Dispose()
        Return message
    End Function

    Private Shared Function Gains(f As Global.PelvaNia.PelvaNia) As String()
        ' The order is velocity proportional, velocity integral, position proportional, position
        ' integral, position derivative; the array assertions below depend on it.
        Return {f.tboxVelProp.Text, f.tboxVelInter.Text, f.tboxPosProp.Text, f.tboxPosInt.Text, f.tboxPosDer.Text}
    End Function

    <Fact>
    Public Sub FormStartsWithItsDefaults()
        Using f = ShownForm()
            Assert.Equal("FENMETRA Servo Gain Calculator", f.Text)
            Assert.Equal("Select...", f.CBoxServoType.Text)
            Assert.Equal("0.0", f.tboxInertiaRatio.Text)
            Assert.Equal("2", f.cboxLPFilter.Text)
            Assert.Equal(45, f.tbarStiffness.Value)
            ' The box shows the slider value divided by ten: 45 gives "4.5", and 30 gives "3"
            ' further down.
            Assert.Equal("4.5", f.tboxSliderValue.Text)
            Assert.False(f.chboxVeloInteg.Checked)
            Assert.False(f.chboxPosDerivative.Checked)
            Assert.NotNull(f.PictureBox1.Image)
            Assert.NotNull(f.PictureBox2.Image)
        End Using
    End Sub

    <Fact>
    Public Sub CalculatesGainsForSV160E2()
        Using f = ShownForm()
            f.CBoxServoType.Text = "FENMETRA SV160E2"
            ' Nothing means no message box appeared, so the input was accepted with the default
            ' ratio of 0.0 and filter of 2.
            Assert.Null(Calculate(f))
            Assert.Equal({"1854", "0", "2185", "486", "0"}, Gains(f))
            Assert.Equal("FENMETRA SV160E2 GAIN CALCULATOR", f.tboxTitle.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CheckBoxesAddTheirGains()
        Using f = ShownForm()
            f.CBoxServoType.Text = "FENMETRA SV160E2"
            f.chboxVeloInteg.Checked = True
            ' The message is ignored here; only the gains that the check box turns on are
            ' asserted.
            Calculate(f)
            Assert.Equal("824", f.tboxVelInter.Text)
            f.chboxVeloInteg.Checked = False
            f.chboxPosDerivative.Checked = True
            Calculate(f)
            ' Skip(2) drops the two velocity gains and keeps the three position gains, with the
            ' derivative now filled.
            Assert.Equal({"3277", "874", "3932"}, Gains(f).Skip(2))
        End Using
    End Sub

    <Fact>
    Public Sub CalculatesGainsForSV400E2()
        Using f = ShownForm()
            f.CBoxServoType.Text = "FENMETRA SV400E2"
            Calculate(f)
            Assert.Equal("391", f.tboxVelProp.Text)
            Assert.Equal("FENMETRA SV400E2 GAIN CALCULATOR", f.tboxTitle.Text)
        End Using
    End Sub

    <Fact>
    Public Sub InputMistakesShowTheirMessage()
        Using f = ShownForm()
            Assert.Equal("Please select Servo Drive!", Calculate(f))
            Assert.Equal("", f.tboxVelProp.Text)
            f.CBoxServoType.Text = "FENMETRA SV160E2"
            ' This first run fills the gains, so the next assertion shows that an invalid ratio
            ' clears all five of them rather than leaving old values.
            Calculate(f)
            f.tboxInertiaRatio.Text = ""
            Assert.Equal("Please enter Inertia Ratio Value!", Calculate(f))
            Assert.All(Gains(f), Sub(g) Assert.Equal("", g))
            f.tboxInertiaRatio.Text = "abc"
            Assert.Equal("Please enter numeric value for Inertia Ratio Value!", Calculate(f))
            ' Non-numeric input is also wiped from the ratio box itself.
            Assert.Equal("", f.tboxInertiaRatio.Text)
            f.tboxInertiaRatio.Text = "25"
            Assert.Equal("Inertia Ratio Value is out of allowable (0 - 20) range!", Calculate(f))
        End Using
    End Sub

    <Fact>
    Public Sub RatioBoxTakesBothEndsOfItsRangeAndEmptiesOnFocus()
        Using f = ShownForm()
            f.CBoxServoType.Text = "FENMETRA SV160E2"
            ' Both ends are accepted, so the 0 to 20 range is inclusive, while 25 above is
            ' rejected.
            For Each ratio In {"0", "20"}
                f.tboxInertiaRatio.Text = ratio
                Assert.Null(Calculate(f))
                Assert.NotEqual("", f.tboxVelProp.Text)
            Next
            f.tboxInertiaRatio.Focus()
            ' DoEvents lets the focus handler run before the box is checked.
            Application.DoEvents()
            Assert.Equal("", f.tboxInertiaRatio.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StiffnessBoxFollowsTheSlider()
        Using f = ShownForm()
            f.tbarStiffness.Value = 30
            Raise(f.tbarStiffness, "OnScroll")
            Assert.Equal("3", f.tboxSliderValue.Text)
            f.tboxSliderValue.Text = "9"
            ' Assigning text directly does not stick; the box keeps the value taken from the
            ' slider.
            Assert.Equal("3", f.tboxSliderValue.Text)
            f.chboxVeloInteg.Checked = True
            Assert.Equal({5, 35}, {f.tbarStiffness.Minimum, f.tbarStiffness.Maximum})
            f.chboxVeloInteg.Checked = False
            ' Unchecking restores the 5 to 60 range and resets the value to 45 rather than keeping
            ' the old position.
            Assert.Equal({5, 60, 45}, {f.tbarStiffness.Minimum, f.tbarStiffness.Maximum, f.tbarStiffness.Value})
            Assert.Equal("4.5", f.tboxSliderValue.Text)
        End Using
    End Sub

    <Fact>
    Public Sub VelocityGainOverItsLimitBlinks()
        Using f = ShownForm()
            f.CBoxServoType.Text = "FENMETRA SV160E2"
            f.tboxInertiaRatio.Text = "20"
            f.cboxLPFilter.Text = "0"
            Calculate(f)
            ' A ratio of 20 with filter 0 pushes the velocity proportional gain to 116779, past
            ' its limit.
            Assert.Equal("116779", f.tboxVelProp.Text)
            Assert.Equal(Color.Red, f.tboxVelProp.ForeColor)
            Assert.StartsWith("Velocity Proportional Gain exceeded its limit", f.tboxErrorMessageVel.Text)
            Assert.True(f.tmrError.Enabled)
            ' Toggle_Error starts at 0: the first tick shows the values, the next blanks them.
            Raise(f.tmrError, "OnTick")
            Raise(f.tmrError, "OnTick")
            Assert.Equal("", f.tboxVelProp.Text)
            ' A third tick shows the values again, so the blink alternates on every tick.
            Raise(f.tmrError, "OnTick")
            Assert.Equal("116779", f.tboxVelProp.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PositionGainsOverTheirLimitAreFlaggedUntilBackInRange()
        Using f = ShownForm()
            f.CBoxServoType.Text = "FENMETRA SV160E2"
            f.cboxLPFilter.Text = "0"
            f.chboxPosDerivative.Checked = True
            ' The top stiffness of 60, with the derivative on and filter 0, drives both position
            ' proportional and integral gains past their limits.
            f.tbarStiffness.Value = 60
            Raise(f.tbarStiffness, "OnScroll")
            Calculate(f)
            Assert.Equal({Color.Red, Color.Red}, {f.tboxPosProp.ForeColor, f.tboxPosInt.ForeColor})
            Assert.StartsWith("Position Proportional and Integral Gains exceeded their limits", f.tboxErrorMessagePos.Text)
            Assert.True(f.tmrError.Enabled)
            Raise(f.tmrError, "OnTick")
            Raise(f.tmrError, "OnTick")
            Assert.Equal({"", ""}, {f.tboxPosProp.Text, f.tboxPosInt.Text})
            f.tboxInertiaRatio.Text = "20"
            Calculate(f)
            ' The velocity error can be flagged while the position error is still showing.
            Assert.NotEqual("", f.tboxErrorMessageVel.Text)
            f.tboxInertiaRatio.Text = "0"
            f.cboxLPFilter.Text = "2"
            f.tbarStiffness.Value = 45
            Raise(f.tbarStiffness, "OnScroll")
            ' Only when every gain is back in range are both messages cleared and the blink timer
            ' stopped.
            Calculate(f)
            Assert.Equal("", f.tboxErrorMessageVel.Text)
            Assert.Equal("", f.tboxErrorMessagePos.Text)
            Assert.False(f.tmrError.Enabled)
        End Using
    End Sub

    ' Under dotnet test the process started is the test host, so Application.StartupPath is the
    ' host's folder; the program's own folder is the one that holds PelvaNia.exe.
    <Fact>
    Public Sub HelpFileStandsBesideTheProgram()
        Using f = ShownForm()
            Assert.Equal(Application.StartupPath, IO.Path.GetDirectoryName(f.HelpProvider1.HelpNamespace))
            ' Only the file name is kept and joined with this assembly's base folder, where the
            ' help file is expected to be copied.
            Dim path = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, IO.Path.GetFileName(f.HelpProvider1.HelpNamespace))
            Assert.True(IO.File.Exists(path), path)
            ' The file must have at least four bytes, or GetString throws before the comparison is
            ' made.
            Assert.Equal("ITSF", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(path), 0, 4))
        End Using
    End Sub
End Class
