<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PelvaNia
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PelvaNia))
        Me.lblInertiaRatio = New System.Windows.Forms.Label()
        Me.tboxInertiaRatio = New System.Windows.Forms.TextBox()
        Me.lblLPFilter = New System.Windows.Forms.Label()
        Me.tbarStiffness = New System.Windows.Forms.TrackBar()
        Me.lblStiffness = New System.Windows.Forms.Label()
        Me.cboxLPFilter = New System.Windows.Forms.ComboBox()
        Me.tboxSliderValue = New System.Windows.Forms.TextBox()
        Me.chboxVeloInteg = New System.Windows.Forms.CheckBox()
        Me.lblVeloInteg = New System.Windows.Forms.Label()
        Me.chboxPosDerivative = New System.Windows.Forms.CheckBox()
        Me.lblPosDeriv = New System.Windows.Forms.Label()
        Me.lblVelocityTitle = New System.Windows.Forms.Label()
        Me.lblVelProp = New System.Windows.Forms.Label()
        Me.lblVelInt = New System.Windows.Forms.Label()
        Me.tboxVelProp = New System.Windows.Forms.TextBox()
        Me.tboxVelInter = New System.Windows.Forms.TextBox()
        Me.lblPosGainTitle = New System.Windows.Forms.Label()
        Me.lblPosProp = New System.Windows.Forms.Label()
        Me.lblPosInt = New System.Windows.Forms.Label()
        Me.lblPosDer = New System.Windows.Forms.Label()
        Me.tboxPosProp = New System.Windows.Forms.TextBox()
        Me.tboxPosInt = New System.Windows.Forms.TextBox()
        Me.tboxPosDer = New System.Windows.Forms.TextBox()
        Me.btnCalculate = New System.Windows.Forms.Button()
        Me.tboxErrorMessageVel = New System.Windows.Forms.TextBox()
        Me.tmrError = New System.Windows.Forms.Timer(Me.components)
        Me.lblMinus = New System.Windows.Forms.Label()
        Me.lblPlus = New System.Windows.Forms.Label()
        Me.tboxErrorMessagePos = New System.Windows.Forms.TextBox()
        Me.tboxTitle = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserManualF1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.CBoxServoType = New System.Windows.Forms.ComboBox()
        Me.lblSelectServo = New System.Windows.Forms.Label()
        CType(Me.tbarStiffness, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInertiaRatio
        '
        Me.lblInertiaRatio.AutoSize = True
        Me.lblInertiaRatio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInertiaRatio.Location = New System.Drawing.Point(32, 124)
        Me.lblInertiaRatio.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInertiaRatio.Name = "lblInertiaRatio"
        Me.lblInertiaRatio.Size = New System.Drawing.Size(227, 16)
        Me.lblInertiaRatio.TabIndex = 0
        Me.lblInertiaRatio.Text = "Enter Inertia Ratio Value (0 - 20)"
        '
        'tboxInertiaRatio
        '
        Me.tboxInertiaRatio.BackColor = System.Drawing.SystemColors.HighlightText
        Me.tboxInertiaRatio.Location = New System.Drawing.Point(275, 118)
        Me.tboxInertiaRatio.Margin = New System.Windows.Forms.Padding(4)
        Me.tboxInertiaRatio.Name = "tboxInertiaRatio"
        Me.tboxInertiaRatio.Size = New System.Drawing.Size(69, 22)
        Me.tboxInertiaRatio.TabIndex = 1
        Me.tboxInertiaRatio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLPFilter
        '
        Me.lblLPFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLPFilter.Location = New System.Drawing.Point(32, 164)
        Me.lblLPFilter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLPFilter.Name = "lblLPFilter"
        Me.lblLPFilter.Size = New System.Drawing.Size(460, 20)
        Me.lblLPFilter.TabIndex = 2
        Me.lblLPFilter.Text = "Select Velocity Feedback Low Pass Filter Delay Time"
        '
        'tbarStiffness
        '
        Me.tbarStiffness.Location = New System.Drawing.Point(199, 249)
        Me.tbarStiffness.Margin = New System.Windows.Forms.Padding(4)
        Me.tbarStiffness.Maximum = 60
        Me.tbarStiffness.Minimum = 5
        Me.tbarStiffness.Name = "tbarStiffness"
        Me.tbarStiffness.Size = New System.Drawing.Size(320, 45)
        Me.tbarStiffness.TabIndex = 5
        Me.tbarStiffness.Value = 5
        '
        'lblStiffness
        '
        Me.lblStiffness.AutoSize = True
        Me.lblStiffness.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStiffness.Location = New System.Drawing.Point(32, 255)
        Me.lblStiffness.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStiffness.Name = "lblStiffness"
        Me.lblStiffness.Size = New System.Drawing.Size(159, 16)
        Me.lblStiffness.TabIndex = 6
        Me.lblStiffness.Text = "Select Stiffness Value"
        '
        'cboxLPFilter
        '
        Me.cboxLPFilter.BackColor = System.Drawing.SystemColors.HighlightText
        Me.cboxLPFilter.DisplayMember = "(none)"
        Me.cboxLPFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboxLPFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboxLPFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboxLPFilter.FormattingEnabled = True
        Me.cboxLPFilter.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.cboxLPFilter.Location = New System.Drawing.Point(419, 156)
        Me.cboxLPFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.cboxLPFilter.Name = "cboxLPFilter"
        Me.cboxLPFilter.Size = New System.Drawing.Size(50, 24)
        Me.cboxLPFilter.TabIndex = 7
        '
        'tboxSliderValue
        '
        Me.tboxSliderValue.Location = New System.Drawing.Point(527, 249)
        Me.tboxSliderValue.Margin = New System.Windows.Forms.Padding(4)
        Me.tboxSliderValue.Name = "tboxSliderValue"
        Me.tboxSliderValue.Size = New System.Drawing.Size(39, 22)
        Me.tboxSliderValue.TabIndex = 8
        Me.tboxSliderValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chboxVeloInteg
        '
        Me.chboxVeloInteg.AutoSize = True
        Me.chboxVeloInteg.BackColor = System.Drawing.SystemColors.Control
        Me.chboxVeloInteg.Location = New System.Drawing.Point(312, 202)
        Me.chboxVeloInteg.Name = "chboxVeloInteg"
        Me.chboxVeloInteg.Size = New System.Drawing.Size(15, 14)
        Me.chboxVeloInteg.TabIndex = 9
        Me.chboxVeloInteg.UseVisualStyleBackColor = False
        '
        'lblVeloInteg
        '
        Me.lblVeloInteg.AutoSize = True
        Me.lblVeloInteg.Location = New System.Drawing.Point(32, 200)
        Me.lblVeloInteg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVeloInteg.Name = "lblVeloInteg"
        Me.lblVeloInteg.Size = New System.Drawing.Size(272, 16)
        Me.lblVeloInteg.TabIndex = 10
        Me.lblVeloInteg.Text = "Check if Velocity Integral Gain is Used"
        '
        'chboxPosDerivative
        '
        Me.chboxPosDerivative.AutoSize = True
        Me.chboxPosDerivative.Location = New System.Drawing.Point(329, 303)
        Me.chboxPosDerivative.Name = "chboxPosDerivative"
        Me.chboxPosDerivative.Size = New System.Drawing.Size(15, 14)
        Me.chboxPosDerivative.TabIndex = 11
        Me.chboxPosDerivative.UseVisualStyleBackColor = True
        '
        'lblPosDeriv
        '
        Me.lblPosDeriv.AutoSize = True
        Me.lblPosDeriv.Location = New System.Drawing.Point(32, 301)
        Me.lblPosDeriv.Name = "lblPosDeriv"
        Me.lblPosDeriv.Size = New System.Drawing.Size(291, 16)
        Me.lblPosDeriv.TabIndex = 12
        Me.lblPosDeriv.Text = "Check if Position Derivative Gain is Used"
        '
        'lblVelocityTitle
        '
        Me.lblVelocityTitle.AutoSize = True
        Me.lblVelocityTitle.Location = New System.Drawing.Point(103, 414)
        Me.lblVelocityTitle.Name = "lblVelocityTitle"
        Me.lblVelocityTitle.Size = New System.Drawing.Size(175, 16)
        Me.lblVelocityTitle.TabIndex = 13
        Me.lblVelocityTitle.Text = "VELOCITY LOOP GAINS"
        '
        'lblVelProp
        '
        Me.lblVelProp.AutoSize = True
        Me.lblVelProp.BackColor = System.Drawing.SystemColors.Control
        Me.lblVelProp.Location = New System.Drawing.Point(32, 458)
        Me.lblVelProp.Name = "lblVelProp"
        Me.lblVelProp.Size = New System.Drawing.Size(189, 16)
        Me.lblVelProp.TabIndex = 14
        Me.lblVelProp.Text = "Velocity Proportional Gain"
        '
        'lblVelInt
        '
        Me.lblVelInt.AutoSize = True
        Me.lblVelInt.Location = New System.Drawing.Point(32, 496)
        Me.lblVelInt.Name = "lblVelInt"
        Me.lblVelInt.Size = New System.Drawing.Size(156, 16)
        Me.lblVelInt.TabIndex = 15
        Me.lblVelInt.Text = "Velocity Integral Gain"
        '
        'tboxVelProp
        '
        Me.tboxVelProp.BackColor = System.Drawing.SystemColors.HighlightText
        Me.tboxVelProp.Location = New System.Drawing.Point(244, 455)
        Me.tboxVelProp.Name = "tboxVelProp"
        Me.tboxVelProp.ReadOnly = True
        Me.tboxVelProp.Size = New System.Drawing.Size(100, 22)
        Me.tboxVelProp.TabIndex = 16
        Me.tboxVelProp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tboxVelInter
        '
        Me.tboxVelInter.BackColor = System.Drawing.SystemColors.HighlightText
        Me.tboxVelInter.Location = New System.Drawing.Point(244, 493)
        Me.tboxVelInter.Name = "tboxVelInter"
        Me.tboxVelInter.ReadOnly = True
        Me.tboxVelInter.Size = New System.Drawing.Size(100, 22)
        Me.tboxVelInter.TabIndex = 17
        Me.tboxVelInter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPosGainTitle
        '
        Me.lblPosGainTitle.AutoSize = True
        Me.lblPosGainTitle.Location = New System.Drawing.Point(103, 537)
        Me.lblPosGainTitle.Name = "lblPosGainTitle"
        Me.lblPosGainTitle.Size = New System.Drawing.Size(173, 16)
        Me.lblPosGainTitle.TabIndex = 18
        Me.lblPosGainTitle.Text = "POSITION LOOP GAINS"
        '
        'lblPosProp
        '
        Me.lblPosProp.AutoSize = True
        Me.lblPosProp.Location = New System.Drawing.Point(32, 568)
        Me.lblPosProp.Name = "lblPosProp"
        Me.lblPosProp.Size = New System.Drawing.Size(189, 16)
        Me.lblPosProp.TabIndex = 19
        Me.lblPosProp.Text = "Position Proportional Gain"
        '
        'lblPosInt
        '
        Me.lblPosInt.AutoSize = True
        Me.lblPosInt.Location = New System.Drawing.Point(32, 608)
        Me.lblPosInt.Name = "lblPosInt"
        Me.lblPosInt.Size = New System.Drawing.Size(156, 16)
        Me.lblPosInt.TabIndex = 20
        Me.lblPosInt.Text = "Position Integral Gain"
        '
        'lblPosDer
        '
        Me.lblPosDer.AutoSize = True
        Me.lblPosDer.Location = New System.Drawing.Point(32, 646)
        Me.lblPosDer.Name = "lblPosDer"
        Me.lblPosDer.Size = New System.Drawing.Size(175, 16)
        Me.lblPosDer.TabIndex = 21
        Me.lblPosDer.Text = "Position Derivative Gain"
        '
        'tboxPosProp
        '
        Me.tboxPosProp.BackColor = System.Drawing.SystemColors.HighlightText
        Me.tboxPosProp.Location = New System.Drawing.Point(244, 565)
        Me.tboxPosProp.Name = "tboxPosProp"
        Me.tboxPosProp.ReadOnly = True
        Me.tboxPosProp.Size = New System.Drawing.Size(100, 22)
        Me.tboxPosProp.TabIndex = 22
        Me.tboxPosProp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tboxPosInt
        '
        Me.tboxPosInt.BackColor = System.Drawing.SystemColors.HighlightText
        Me.tboxPosInt.Location = New System.Drawing.Point(244, 605)
        Me.tboxPosInt.Name = "tboxPosInt"
        Me.tboxPosInt.ReadOnly = True
        Me.tboxPosInt.Size = New System.Drawing.Size(100, 22)
        Me.tboxPosInt.TabIndex = 23
        Me.tboxPosInt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tboxPosDer
        '
        Me.tboxPosDer.BackColor = System.Drawing.SystemColors.HighlightText
        Me.tboxPosDer.Location = New System.Drawing.Point(244, 640)
        Me.tboxPosDer.Name = "tboxPosDer"
        Me.tboxPosDer.ReadOnly = True
        Me.tboxPosDer.Size = New System.Drawing.Size(100, 22)
        Me.tboxPosDer.TabIndex = 24
        Me.tboxPosDer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnCalculate
        '
        Me.btnCalculate.Location = New System.Drawing.Point(147, 347)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(129, 40)
        Me.btnCalculate.TabIndex = 25
        Me.btnCalculate.Text = "Calculate Gains"
        Me.btnCalculate.UseVisualStyleBackColor = True
        '
        'tboxErrorMessageVel
        '
        Me.tboxErrorMessageVel.BackColor = System.Drawing.SystemColors.Control
        Me.tboxErrorMessageVel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tboxErrorMessageVel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tboxErrorMessageVel.ForeColor = System.Drawing.Color.Maroon
        Me.tboxErrorMessageVel.Location = New System.Drawing.Point(419, 430)
        Me.tboxErrorMessageVel.Multiline = True
        Me.tboxErrorMessageVel.Name = "tboxErrorMessageVel"
        Me.tboxErrorMessageVel.ReadOnly = True
        Me.tboxErrorMessageVel.Size = New System.Drawing.Size(280, 102)
        Me.tboxErrorMessageVel.TabIndex = 26
        '
        'tmrError
        '
        Me.tmrError.Interval = 500
        '
        'lblMinus
        '
        Me.lblMinus.AutoSize = True
        Me.lblMinus.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinus.Location = New System.Drawing.Point(206, 226)
        Me.lblMinus.Name = "lblMinus"
        Me.lblMinus.Size = New System.Drawing.Size(14, 19)
        Me.lblMinus.TabIndex = 28
        Me.lblMinus.Text = "-"
        '
        'lblPlus
        '
        Me.lblPlus.AutoSize = True
        Me.lblPlus.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlus.Location = New System.Drawing.Point(500, 226)
        Me.lblPlus.Name = "lblPlus"
        Me.lblPlus.Size = New System.Drawing.Size(17, 19)
        Me.lblPlus.TabIndex = 29
        Me.lblPlus.Text = "+"
        '
        'tboxErrorMessagePos
        '
        Me.tboxErrorMessagePos.BackColor = System.Drawing.SystemColors.Control
        Me.tboxErrorMessagePos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tboxErrorMessagePos.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tboxErrorMessagePos.ForeColor = System.Drawing.Color.Maroon
        Me.tboxErrorMessagePos.Location = New System.Drawing.Point(419, 565)
        Me.tboxErrorMessagePos.Multiline = True
        Me.tboxErrorMessagePos.Name = "tboxErrorMessagePos"
        Me.tboxErrorMessagePos.ReadOnly = True
        Me.tboxErrorMessagePos.Size = New System.Drawing.Size(280, 93)
        Me.tboxErrorMessagePos.TabIndex = 30
        '
        'tboxTitle
        '
        Me.tboxTitle.BackColor = System.Drawing.SystemColors.Control
        Me.tboxTitle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tboxTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tboxTitle.Location = New System.Drawing.Point(385, 320)
        Me.tboxTitle.Multiline = True
        Me.tboxTitle.Name = "tboxTitle"
        Me.tboxTitle.ReadOnly = True
        Me.tboxTitle.Size = New System.Drawing.Size(197, 47)
        Me.tboxTitle.TabIndex = 32
        Me.tboxTitle.Text = "FENMETRA SERVO GAIN CALCULATOR"
        Me.tboxTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(774, 24)
        Me.MenuStrip1.TabIndex = 34
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserManualF1ToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'UserManualF1ToolStripMenuItem
        '
        Me.UserManualF1ToolStripMenuItem.Name = "UserManualF1ToolStripMenuItem"
        Me.UserManualF1ToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.UserManualF1ToolStripMenuItem.Text = "Gain Calculator Help"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "C:\Users\devuser\Documents\Visual Studio 2019\Projects\FENMETRA Servo Gain Calculator\" &
    "FENMETRA Servo Gain Calculator\Help_for_FENMETRA_Servo.chm"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.FENMETRA_logo_3
        Me.PictureBox2.Location = New System.Drawing.Point(35, 38)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(213, 64)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 31
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.SVD160_1
        Me.PictureBox1.Location = New System.Drawing.Point(590, 280)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(173, 131)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'CBoxServoType
        '
        Me.CBoxServoType.FormattingEnabled = True
        Me.CBoxServoType.Items.AddRange(New Object() {"Select...", "FENMETRA SV160E2", "FENMETRA SV400E2"})
        Me.CBoxServoType.Location = New System.Drawing.Point(475, 57)
        Me.CBoxServoType.Name = "CBoxServoType"
        Me.CBoxServoType.Size = New System.Drawing.Size(146, 24)
        Me.CBoxServoType.TabIndex = 36
        '
        'lblSelectServo
        '
        Me.lblSelectServo.AutoSize = True
        Me.lblSelectServo.Location = New System.Drawing.Point(327, 60)
        Me.lblSelectServo.Name = "lblSelectServo"
        Me.lblSelectServo.Size = New System.Drawing.Size(142, 16)
        Me.lblSelectServo.TabIndex = 37
        Me.lblSelectServo.Text = "Select Servo Drive:"
        '
        'PelvaNia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(774, 692)
        Me.Controls.Add(Me.lblSelectServo)
        Me.Controls.Add(Me.CBoxServoType)
        Me.Controls.Add(Me.tboxTitle)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.tboxErrorMessagePos)
        Me.Controls.Add(Me.lblPlus)
        Me.Controls.Add(Me.lblMinus)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.tboxErrorMessageVel)
        Me.Controls.Add(Me.btnCalculate)
        Me.Controls.Add(Me.tboxPosDer)
        Me.Controls.Add(Me.tboxPosInt)
        Me.Controls.Add(Me.tboxPosProp)
        Me.Controls.Add(Me.lblPosDer)
        Me.Controls.Add(Me.lblPosInt)
        Me.Controls.Add(Me.lblPosProp)
        Me.Controls.Add(Me.lblPosGainTitle)
        Me.Controls.Add(Me.tboxVelInter)
        Me.Controls.Add(Me.tboxVelProp)
        Me.Controls.Add(Me.lblVelInt)
        Me.Controls.Add(Me.lblVelProp)
        Me.Controls.Add(Me.lblVelocityTitle)
        Me.Controls.Add(Me.lblPosDeriv)
        Me.Controls.Add(Me.chboxPosDerivative)
        Me.Controls.Add(Me.lblVeloInteg)
        Me.Controls.Add(Me.chboxVeloInteg)
        Me.Controls.Add(Me.tboxSliderValue)
        Me.Controls.Add(Me.cboxLPFilter)
        Me.Controls.Add(Me.lblStiffness)
        Me.Controls.Add(Me.tbarStiffness)
        Me.Controls.Add(Me.lblLPFilter)
        Me.Controls.Add(Me.tboxInertiaRatio)
        Me.Controls.Add(Me.lblInertiaRatio)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "PelvaNia"
        Me.Text = "FENMETRA Servo Gain Calculator"
        CType(Me.tbarStiffness, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblInertiaRatio As Label
    Friend WithEvents tboxInertiaRatio As TextBox
    Friend WithEvents lblLPFilter As Label
    Friend WithEvents tbarStiffness As TrackBar
    Friend WithEvents lblStiffness As Label
    Friend WithEvents cboxLPFilter As ComboBox
    Friend WithEvents tboxSliderValue As TextBox
    Friend WithEvents chboxVeloInteg As CheckBox
    Friend WithEvents lblVeloInteg As Label
    Friend WithEvents chboxPosDerivative As CheckBox
    Friend WithEvents lblPosDeriv As Label
    Friend WithEvents lblVelocityTitle As Label
    Friend WithEvents lblVelProp As Label
    Friend WithEvents lblVelInt As Label
    Friend WithEvents tboxVelProp As TextBox
    Friend WithEvents tboxVelInter As TextBox
    Friend WithEvents lblPosGainTitle As Label
    Friend WithEvents lblPosProp As Label
    Friend WithEvents lblPosInt As Label
    Friend WithEvents lblPosDer As Label
    Friend WithEvents tboxPosProp As TextBox
    Friend WithEvents tboxPosInt As TextBox
    Friend WithEvents tboxPosDer As TextBox
    Friend WithEvents btnCalculate As Button
    Friend WithEvents tboxErrorMessageVel As TextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents tmrError As Timer
    Friend WithEvents lblMinus As Label
    Friend WithEvents lblPlus As Label
    Friend WithEvents tboxErrorMessagePos As TextBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents tboxTitle As TextBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UserManualF1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents CBoxServoType As ComboBox
    Friend WithEvents lblSelectServo As Label
End Class
