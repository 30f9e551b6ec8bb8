Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'international
        '
        Me.international.TabIndex = 0
        Me.international.TabStop = True
        Me.international.Text = "International"
        Me.international.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.label27)
        Me.TabPage4.Controls.Add(Me.lblfrontfoot)
        Me.TabPage4.Controls.Add(Me.lblresilience)
        Me.TabPage4.Controls.Add(Me.label30)
        Me.TabPage4.Controls.Add(Me.label26)
        Me.TabPage4.Controls.Add(Me.lblskill)
        Me.TabPage4.Controls.Add(Me.label29)
        Me.TabPage4.Controls.Add(Me.label28)
        Me.TabPage4.Controls.Add(Me.lblbackfoot)
        Me.TabPage4.Controls.Add(Me.tkbresilience)
        Me.TabPage4.Controls.Add(Me.tkbbackfoot)
        Me.TabPage4.Controls.Add(Me.tkbskill)
        Me.TabPage4.Controls.Add(Me.lblstraight)
        Me.TabPage4.Controls.Add(Me.tkbfrontfoot)
        Me.TabPage4.Controls.Add(Me.lbllegside)
        Me.TabPage4.Controls.Add(Me.lblOffside)
        Me.TabPage4.Controls.Add(Me.lblDefence)
        Me.TabPage4.Controls.Add(Me.lblattack)
        Me.TabPage4.Controls.Add(Me.lblconc)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.tkbLegside)
        Me.TabPage4.Controls.Add(Me.tkbAttack)
        Me.TabPage4.Controls.Add(Me.tkbDefence)
        Me.TabPage4.Controls.Add(Me.tkbOffside)
        Me.TabPage4.Controls.Add(Me.tkbConcentration)
        Me.TabPage4.Controls.Add(Me.tkbStraight)
        Me.TabPage4.Location = New System.Drawing.Point(4, 58)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(349, 316)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Batting Abilities"
        '
        'label27
        '
        Me.label27.AutoSize = True
        Me.label27.Location = New System.Drawing.Point(155, 15)
        Me.label27.Name = "label27"
        Me.label27.Size = New System.Drawing.Size(56, 13)
        Me.label27.TabIndex = 93
        Me.label27.Text = "Resilience"
        '
        'lblfrontfoot
        '
        Me.lblfrontfoot.AutoSize = True
        Me.lblfrontfoot.Location = New System.Drawing.Point(228, 164)
        Me.lblfrontfoot.Name = "lblfrontfoot"
        Me.lblfrontfoot.Size = New System.Drawing.Size(0, 13)
        Me.lblfrontfoot.TabIndex = 100
        '
        'lblresilience
        '
        Me.lblresilience.AutoSize = True
        Me.lblresilience.Location = New System.Drawing.Point(163, 134)
        Me.lblresilience.Name = "lblresilience"
        Me.lblresilience.Size = New System.Drawing.Size(0, 13)
        Me.lblresilience.TabIndex = 98
        '
        'label30
        '
        Me.label30.AutoSize = True
        Me.label30.Location = New System.Drawing.Point(283, 279)
        Me.label30.Name = "label30"
        Me.label30.Size = New System.Drawing.Size(56, 13)
        Me.label30.TabIndex = 92
        Me.label30.Text = "Back Foot"
        '
        'label26
        '
        Me.label26.AutoSize = True
        Me.label26.Location = New System.Drawing.Point(26, 15)
        Me.label26.Name = "label26"
        Me.label26.Size = New System.Drawing.Size(26, 13)
        Me.label26.TabIndex = 91
        Me.label26.Text = "Skill"
        '
        'lblskill
        '
        Me.lblskill.AutoSize = True
        Me.lblskill.Location = New System.Drawing.Point(20, 124)
        Me.lblskill.Name = "lblskill"
        Me.lblskill.Size = New System.Drawing.Size(0, 13)
        Me.lblskill.TabIndex = 96
        '
        'label29
        '
        Me.label29.AutoSize = True
        Me.label29.Location = New System.Drawing.Point(208, 279)
        Me.label29.Name = "label29"
        Me.label29.Size = New System.Drawing.Size(55, 13)
        Me.label29.TabIndex = 90
        Me.label29.Text = "Front Foot"
        '
        'label28
        '
        Me.label28.AutoSize = True
        Me.label28.Location = New System.Drawing.Point(145, 279)
        Me.label28.Name = "label28"
        Me.label28.Size = New System.Drawing.Size(43, 13)
        Me.label28.TabIndex = 89
        Me.label28.Text = "Straight"
        '
        'lblbackfoot
        '
        Me.lblbackfoot.AutoSize = True
        Me.lblbackfoot.Location = New System.Drawing.Point(293, 164)
        Me.lblbackfoot.Name = "lblbackfoot"
        Me.lblbackfoot.Size = New System.Drawing.Size(0, 13)
        Me.lblbackfoot.TabIndex = 95
        '
        'tkbresilience
        '
        Me.tkbresilience.Location = New System.Drawing.Point(151, 31)
        Me.tkbresilience.Maximum = 100
        Me.tkbresilience.Name = "tkbresilience"
        Me.tkbresilience.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbresilience.Size = New System.Drawing.Size(45, 104)
        Me.tkbresilience.TabIndex = 88
        Me.tkbresilience.TickFrequency = 5
        '
        'tkbbackfoot
        '
        Me.tkbbackfoot.Location = New System.Drawing.Point(281, 172)
        Me.tkbbackfoot.Maximum = 100
        Me.tkbbackfoot.Name = "tkbbackfoot"
        Me.tkbbackfoot.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbbackfoot.Size = New System.Drawing.Size(45, 104)
        Me.tkbbackfoot.TabIndex = 86
        Me.tkbbackfoot.TickFrequency = 5
        '
        'tkbskill
        '
        Me.tkbskill.Location = New System.Drawing.Point(21, 31)
        Me.tkbskill.Maximum = 100
        Me.tkbskill.Name = "tkbskill"
        Me.tkbskill.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbskill.Size = New System.Drawing.Size(45, 104)
        Me.tkbskill.TabIndex = 85
        Me.tkbskill.TickFrequency = 5
        '
        'lblstraight
        '
        Me.lblstraight.AutoSize = True
        Me.lblstraight.Location = New System.Drawing.Point(163, 164)
        Me.lblstraight.Name = "lblstraight"
        Me.lblstraight.Size = New System.Drawing.Size(0, 13)
        Me.lblstraight.TabIndex = 97
        '
        'tkbfrontfoot
        '
        Me.tkbfrontfoot.Location = New System.Drawing.Point(216, 172)
        Me.tkbfrontfoot.Maximum = 100
        Me.tkbfrontfoot.Name = "tkbfrontfoot"
        Me.tkbfrontfoot.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbfrontfoot.Size = New System.Drawing.Size(45, 104)
        Me.tkbfrontfoot.TabIndex = 84
        Me.tkbfrontfoot.TickFrequency = 5
        '
        'lbllegside
        '
        Me.lbllegside.AutoSize = True
        Me.lbllegside.Location = New System.Drawing.Point(98, 164)
        Me.lbllegside.Name = "lbllegside"
        Me.lbllegside.Size = New System.Drawing.Size(0, 13)
        Me.lbllegside.TabIndex = 83
        '
        'lblOffside
        '
        Me.lblOffside.AutoSize = True
        Me.lblOffside.Location = New System.Drawing.Point(20, 154)
        Me.lblOffside.Name = "lblOffside"
        Me.lblOffside.Size = New System.Drawing.Size(0, 13)
        Me.lblOffside.TabIndex = 82
        '
        'lblDefence
        '
        Me.lblDefence.AutoSize = True
        Me.lblDefence.Location = New System.Drawing.Point(293, 134)
        Me.lblDefence.Name = "lblDefence"
        Me.lblDefence.Size = New System.Drawing.Size(0, 13)
        Me.lblDefence.TabIndex = 81
        '
        'lblattack
        '
        Me.lblattack.AutoSize = True
        Me.lblattack.Location = New System.Drawing.Point(228, 134)
        Me.lblattack.Name = "lblattack"
        Me.lblattack.Size = New System.Drawing.Size(0, 13)
        Me.lblattack.TabIndex = 80
        '
        'lblconc
        '
        Me.lblconc.AutoSize = True
        Me.lblconc.Location = New System.Drawing.Point(98, 134)
        Me.lblconc.Name = "lblconc"
        Me.lblconc.Size = New System.Drawing.Size(0, 13)
        Me.lblconc.TabIndex = 79
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(81, 279)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(44, 13)
        Me.Label25.TabIndex = 78
        Me.Label25.Text = "Legside"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(21, 279)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(40, 13)
        Me.Label24.TabIndex = 77
        Me.Label24.Text = "Offside"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(279, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(48, 13)
        Me.Label23.TabIndex = 76
        Me.Label23.Text = "Defence"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(226, 15)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(38, 13)
        Me.Label22.TabIndex = 75
        Me.Label22.Text = "Attack"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(67, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "Concentration"
        '
        'tkbLegside
        '
        Me.tkbLegside.Location = New System.Drawing.Point(86, 172)
        Me.tkbLegside.Maximum = 100
        Me.tkbLegside.Name = "tkbLegside"
        Me.tkbLegside.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbLegside.Size = New System.Drawing.Size(45, 104)
        Me.tkbLegside.TabIndex = 73
        Me.tkbLegside.TickFrequency = 5
        '
        'tkbAttack
        '
        Me.tkbAttack.BackColor = System.Drawing.SystemColors.Control
        Me.tkbAttack.Location = New System.Drawing.Point(216, 31)
        Me.tkbAttack.Maximum = 100
        Me.tkbAttack.Name = "tkbAttack"
        Me.tkbAttack.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbAttack.Size = New System.Drawing.Size(45, 104)
        Me.tkbAttack.TabIndex = 72
        Me.tkbAttack.TickFrequency = 5
        '
        'tkbDefence
        '
        Me.tkbDefence.Location = New System.Drawing.Point(281, 31)
        Me.tkbDefence.Maximum = 100
        Me.tkbDefence.Name = "tkbDefence"
        Me.tkbDefence.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbDefence.Size = New System.Drawing.Size(45, 104)
        Me.tkbDefence.TabIndex = 71
        Me.tkbDefence.TickFrequency = 5
        '
        'tkbOffside
        '
        Me.tkbOffside.Location = New System.Drawing.Point(21, 172)
        Me.tkbOffside.Maximum = 100
        Me.tkbOffside.Name = "tkbOffside"
        Me.tkbOffside.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbOffside.Size = New System.Drawing.Size(45, 104)
        Me.tkbOffside.TabIndex = 70
        Me.tkbOffside.TickFrequency = 5
        '
        'tkbConcentration
        '
        Me.tkbConcentration.BackColor = System.Drawing.SystemColors.Control
        Me.tkbConcentration.Location = New System.Drawing.Point(86, 31)
        Me.tkbConcentration.Maximum = 100
        Me.tkbConcentration.Name = "tkbConcentration"
        Me.tkbConcentration.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbConcentration.Size = New System.Drawing.Size(45, 104)
        Me.tkbConcentration.TabIndex = 69
        Me.tkbConcentration.TickFrequency = 5
        '
        'tkbStraight
        '
        Me.tkbStraight.Location = New System.Drawing.Point(151, 172)
        Me.tkbStraight.Maximum = 100
        Me.tkbStraight.Name = "tkbStraight"
        Me.tkbStraight.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbStraight.Size = New System.Drawing.Size(45, 104)
        Me.tkbStraight.TabIndex = 87
        Me.tkbStraight.TickFrequency = 5
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.lblarmball)
        Me.TabPage5.Controls.Add(Me.lblbouncer)
        Me.TabPage5.Controls.Add(Me.lblgoogly)
        Me.TabPage5.Controls.Add(Me.lblslowerball)
        Me.TabPage5.Controls.Add(Me.lblflipper)
        Me.TabPage5.Controls.Add(Me.lbloutswing)
        Me.TabPage5.Controls.Add(Me.Label42)
        Me.TabPage5.Controls.Add(Me.lblinswing)
        Me.TabPage5.Controls.Add(Me.lblspin)
        Me.TabPage5.Controls.Add(Me.Label41)
        Me.TabPage5.Controls.Add(Me.lblseam)
        Me.TabPage5.Controls.Add(Me.Label40)
        Me.TabPage5.Controls.Add(Me.lblstamina)
        Me.TabPage5.Controls.Add(Me.tkbflipper)
        Me.TabPage5.Controls.Add(Me.lbldiscipline)
        Me.TabPage5.Controls.Add(Me.Label39)
        Me.TabPage5.Controls.Add(Me.lblaccuracy)
        Me.TabPage5.Controls.Add(Me.Label38)
        Me.TabPage5.Controls.Add(Me.Label37)
        Me.TabPage5.Controls.Add(Me.Label36)
        Me.TabPage5.Controls.Add(Me.tkbinswing)
        Me.TabPage5.Controls.Add(Me.tkboutswing)
        Me.TabPage5.Controls.Add(Me.Label35)
        Me.TabPage5.Controls.Add(Me.Label34)
        Me.TabPage5.Controls.Add(Me.Label33)
        Me.TabPage5.Controls.Add(Me.Label32)
        Me.TabPage5.Controls.Add(Me.Label31)
        Me.TabPage5.Controls.Add(Me.tkbaccuracy)
        Me.TabPage5.Controls.Add(Me.tkbstamina)
        Me.TabPage5.Controls.Add(Me.tkbdiscipline)
        Me.TabPage5.Controls.Add(Me.GroupBox10)
        Me.TabPage5.Controls.Add(Me.tkbarmball)
        Me.TabPage5.Controls.Add(Me.tkbspin)
        Me.TabPage5.Controls.Add(Me.tkbbouncer)
        Me.TabPage5.Controls.Add(Me.tkbseam)
        Me.TabPage5.Controls.Add(Me.tkbgoogly)
        Me.TabPage5.Controls.Add(Me.tkbslowerball)
        Me.TabPage5.Location = New System.Drawing.Point(4, 58)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(349, 316)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Bowling Abilities"
        '
        'lblarmball
        '
        Me.lblarmball.AutoSize = True
        Me.lblarmball.Location = New System.Drawing.Point(85, 154)
        Me.lblarmball.Name = "lblarmball"
        Me.lblarmball.Size = New System.Drawing.Size(0, 13)
        Me.lblarmball.TabIndex = 85
        Me.lblarmball.Visible = False
        '
        'lblbouncer
        '
        Me.lblbouncer.AutoSize = True
        Me.lblbouncer.Location = New System.Drawing.Point(85, 154)
        Me.lblbouncer.Name = "lblbouncer"
        Me.lblbouncer.Size = New System.Drawing.Size(0, 13)
        Me.lblbouncer.TabIndex = 88
        Me.lblbouncer.Visible = False
        '
        'lblgoogly
        '
        Me.lblgoogly.AutoSize = True
        Me.lblgoogly.Location = New System.Drawing.Point(150, 154)
        Me.lblgoogly.Name = "lblgoogly"
        Me.lblgoogly.Size = New System.Drawing.Size(0, 13)
        Me.lblgoogly.TabIndex = 86
        Me.lblgoogly.Visible = False
        '
        'lblslowerball
        '
        Me.lblslowerball.AutoSize = True
        Me.lblslowerball.Location = New System.Drawing.Point(150, 154)
        Me.lblslowerball.Name = "lblslowerball"
        Me.lblslowerball.Size = New System.Drawing.Size(0, 13)
        Me.lblslowerball.TabIndex = 89
        Me.lblslowerball.Visible = False
        '
        'lblflipper
        '
        Me.lblflipper.AutoSize = True
        Me.lblflipper.Location = New System.Drawing.Point(215, 154)
        Me.lblflipper.Name = "lblflipper"
        Me.lblflipper.Size = New System.Drawing.Size(0, 13)
        Me.lblflipper.TabIndex = 87
        Me.lblflipper.Visible = False
        '
        'lbloutswing
        '
        Me.lbloutswing.AutoSize = True
        Me.lbloutswing.Location = New System.Drawing.Point(280, 154)
        Me.lbloutswing.Name = "lbloutswing"
        Me.lbloutswing.Size = New System.Drawing.Size(0, 13)
        Me.lbloutswing.TabIndex = 91
        Me.lbloutswing.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(206, 276)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(38, 13)
        Me.Label42.TabIndex = 87
        Me.Label42.Text = "Flipper"
        Me.Label42.Visible = False
        '
        'lblinswing
        '
        Me.lblinswing.AutoSize = True
        Me.lblinswing.Location = New System.Drawing.Point(215, 154)
        Me.lblinswing.Name = "lblinswing"
        Me.lblinswing.Size = New System.Drawing.Size(0, 13)
        Me.lblinswing.TabIndex = 90
        Me.lblinswing.Visible = False
        '
        'lblspin
        '
        Me.lblspin.AutoSize = True
        Me.lblspin.Location = New System.Drawing.Point(20, 154)
        Me.lblspin.Name = "lblspin"
        Me.lblspin.Size = New System.Drawing.Size(0, 13)
        Me.lblspin.TabIndex = 84
        Me.lblspin.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(148, 276)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(40, 13)
        Me.Label41.TabIndex = 86
        Me.Label41.Text = "Googly"
        Me.Label41.Visible = False
        '
        'lblseam
        '
        Me.lblseam.AutoSize = True
        Me.lblseam.Location = New System.Drawing.Point(20, 154)
        Me.lblseam.Name = "lblseam"
        Me.lblseam.Size = New System.Drawing.Size(0, 13)
        Me.lblseam.TabIndex = 87
        Me.lblseam.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(74, 276)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(45, 13)
        Me.Label40.TabIndex = 85
        Me.Label40.Text = "Arm Ball"
        Me.Label40.Visible = False
        '
        'lblstamina
        '
        Me.lblstamina.AutoSize = True
        Me.lblstamina.Location = New System.Drawing.Point(150, 124)
        Me.lblstamina.Name = "lblstamina"
        Me.lblstamina.Size = New System.Drawing.Size(0, 13)
        Me.lblstamina.TabIndex = 86
        '
        'tkbflipper
        '
        Me.tkbflipper.Location = New System.Drawing.Point(209, 169)
        Me.tkbflipper.Maximum = 100
        Me.tkbflipper.Name = "tkbflipper"
        Me.tkbflipper.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbflipper.Size = New System.Drawing.Size(45, 104)
        Me.tkbflipper.TabIndex = 86
        Me.tkbflipper.TickFrequency = 5
        Me.tkbflipper.Visible = False
        '
        'lbldiscipline
        '
        Me.lbldiscipline.AutoSize = True
        Me.lbldiscipline.Location = New System.Drawing.Point(85, 124)
        Me.lbldiscipline.Name = "lbldiscipline"
        Me.lbldiscipline.Size = New System.Drawing.Size(0, 13)
        Me.lbldiscipline.TabIndex = 85
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(19, 276)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(28, 13)
        Me.Label39.TabIndex = 84
        Me.Label39.Text = "Spin"
        Me.Label39.Visible = False
        '
        'lblaccuracy
        '
        Me.lblaccuracy.AutoSize = True
        Me.lblaccuracy.Location = New System.Drawing.Point(20, 124)
        Me.lblaccuracy.Name = "lblaccuracy"
        Me.lblaccuracy.Size = New System.Drawing.Size(0, 13)
        Me.lblaccuracy.TabIndex = 84
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(272, 276)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(51, 13)
        Me.Label38.TabIndex = 84
        Me.Label38.Text = "Outswing"
        Me.Label38.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(210, 276)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(43, 13)
        Me.Label37.TabIndex = 15
        Me.Label37.Text = "Inswing"
        Me.Label37.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(138, 276)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(59, 13)
        Me.Label36.TabIndex = 14
        Me.Label36.Text = "Slower Ball"
        Me.Label36.Visible = False
        '
        'tkbinswing
        '
        Me.tkbinswing.Location = New System.Drawing.Point(209, 169)
        Me.tkbinswing.Maximum = 100
        Me.tkbinswing.Name = "tkbinswing"
        Me.tkbinswing.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbinswing.Size = New System.Drawing.Size(45, 104)
        Me.tkbinswing.TabIndex = 12
        Me.tkbinswing.TickFrequency = 5
        Me.tkbinswing.Visible = False
        '
        'tkboutswing
        '
        Me.tkboutswing.Location = New System.Drawing.Point(274, 169)
        Me.tkboutswing.Maximum = 100
        Me.tkboutswing.Name = "tkboutswing"
        Me.tkboutswing.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkboutswing.Size = New System.Drawing.Size(45, 104)
        Me.tkboutswing.TabIndex = 11
        Me.tkboutswing.TickFrequency = 5
        Me.tkboutswing.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(74, 276)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(47, 13)
        Me.Label35.TabIndex = 10
        Me.Label35.Text = "Bouncer"
        Me.Label35.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(19, 276)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(34, 13)
        Me.Label34.TabIndex = 9
        Me.Label34.Text = "Seam"
        Me.Label34.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(142, 12)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(45, 13)
        Me.Label33.TabIndex = 8
        Me.Label33.Text = "Stamina"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(83, 12)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(52, 13)
        Me.Label32.TabIndex = 7
        Me.Label32.Text = "Discipline"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(19, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(52, 13)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "Accuracy"
        '
        'tkbaccuracy
        '
        Me.tkbaccuracy.Location = New System.Drawing.Point(14, 28)
        Me.tkbaccuracy.Maximum = 100
        Me.tkbaccuracy.Name = "tkbaccuracy"
        Me.tkbaccuracy.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbaccuracy.Size = New System.Drawing.Size(45, 104)
        Me.tkbaccuracy.TabIndex = 4
        Me.tkbaccuracy.TickFrequency = 5
        '
        'tkbstamina
        '
        Me.tkbstamina.Location = New System.Drawing.Point(144, 28)
        Me.tkbstamina.Maximum = 100
        Me.tkbstamina.Name = "tkbstamina"
        Me.tkbstamina.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbstamina.Size = New System.Drawing.Size(45, 104)
        Me.tkbstamina.TabIndex = 3
        Me.tkbstamina.TickFrequency = 5
        '
        'tkbdiscipline
        '
        Me.tkbdiscipline.Location = New System.Drawing.Point(79, 28)
        Me.tkbdiscipline.Maximum = 100
        Me.tkbdiscipline.Name = "tkbdiscipline"
        Me.tkbdiscipline.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbdiscipline.Size = New System.Drawing.Size(45, 104)
        Me.tkbdiscipline.TabIndex = 0
        Me.tkbdiscipline.TickFrequency = 5
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.lblbowldelivery8)
        Me.GroupBox10.Controls.Add(Me.lblbowldelivery6)
        Me.GroupBox10.Controls.Add(Me.lblbowldelivery7)
        Me.GroupBox10.Controls.Add(Me.lblbowldelivery1)
        Me.GroupBox10.Controls.Add(Me.lblbowldelivery2)
        Me.GroupBox10.Controls.Add(Me.lblbowldelivery3)
        Me.GroupBox10.Controls.Add(Me.lblbowldelivery5)
        Me.GroupBox10.Controls.Add(Me.lblbowldelivery4)
        Me.GroupBox10.Controls.Add(Me.chkbowldelivery8)
        Me.GroupBox10.Controls.Add(Me.chkbowldelivery7)
        Me.GroupBox10.Controls.Add(Me.chkbowldelivery5)
        Me.GroupBox10.Controls.Add(Me.chkbowldelivery4)
        Me.GroupBox10.Controls.Add(Me.chkbowldelivery6)
        Me.GroupBox10.Controls.Add(Me.chkbowldelivery3)
        Me.GroupBox10.Controls.Add(Me.chkbowldelivery2)
        Me.GroupBox10.Controls.Add(Me.chkbowldelivery1)
        Me.GroupBox10.Location = New System.Drawing.Point(210, 3)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(126, 144)
        Me.GroupBox10.TabIndex = 100
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Available Deliveries"
        '
        'lblbowldelivery8
        '
        Me.lblbowldelivery8.AutoSize = True
        Me.lblbowldelivery8.Location = New System.Drawing.Point(9, 121)
        Me.lblbowldelivery8.Name = "lblbowldelivery8"
        Me.lblbowldelivery8.Size = New System.Drawing.Size(0, 13)
        Me.lblbowldelivery8.TabIndex = 97
        '
        'lblbowldelivery6
        '
        Me.lblbowldelivery6.AutoSize = True
        Me.lblbowldelivery6.Location = New System.Drawing.Point(8, 91)
        Me.lblbowldelivery6.Name = "lblbowldelivery6"
        Me.lblbowldelivery6.Size = New System.Drawing.Size(0, 13)
        Me.lblbowldelivery6.TabIndex = 98
        '
        'lblbowldelivery7
        '
        Me.lblbowldelivery7.AutoSize = True
        Me.lblbowldelivery7.Location = New System.Drawing.Point(8, 106)
        Me.lblbowldelivery7.Name = "lblbowldelivery7"
        Me.lblbowldelivery7.Size = New System.Drawing.Size(0, 13)
        Me.lblbowldelivery7.TabIndex = 99
        '
        'lblbowldelivery1
        '
        Me.lblbowldelivery1.AutoSize = True
        Me.lblbowldelivery1.Location = New System.Drawing.Point(8, 16)
        Me.lblbowldelivery1.Name = "lblbowldelivery1"
        Me.lblbowldelivery1.Size = New System.Drawing.Size(0, 13)
        Me.lblbowldelivery1.TabIndex = 92
        '
        'lblbowldelivery2
        '
        Me.lblbowldelivery2.AutoSize = True
        Me.lblbowldelivery2.Location = New System.Drawing.Point(8, 31)
        Me.lblbowldelivery2.Name = "lblbowldelivery2"
        Me.lblbowldelivery2.Size = New System.Drawing.Size(0, 13)
        Me.lblbowldelivery2.TabIndex = 93
        '
        'lblbowldelivery3
        '
        Me.lblbowldelivery3.AutoSize = True
        Me.lblbowldelivery3.Location = New System.Drawing.Point(8, 46)
        Me.lblbowldelivery3.Name = "lblbowldelivery3"
        Me.lblbowldelivery3.Size = New System.Drawing.Size(0, 13)
        Me.lblbowldelivery3.TabIndex = 96
        '
        'lblbowldelivery5
        '
        Me.lblbowldelivery5.AutoSize = True
        Me.lblbowldelivery5.Location = New System.Drawing.Point(8, 76)
        Me.lblbowldelivery5.Name = "lblbowldelivery5"
        Me.lblbowldelivery5.Size = New System.Drawing.Size(0, 13)
        Me.lblbowldelivery5.TabIndex = 95
        '
        'lblbowldelivery4
        '
        Me.lblbowldelivery4.AutoSize = True
        Me.lblbowldelivery4.Location = New System.Drawing.Point(8, 61)
        Me.lblbowldelivery4.Name = "lblbowldelivery4"
        Me.lblbowldelivery4.Size = New System.Drawing.Size(0, 13)
        Me.lblbowldelivery4.TabIndex = 94
        '
        'chkbowldelivery8
        '
        Me.chkbowldelivery8.AutoSize = True
        Me.chkbowldelivery8.Location = New System.Drawing.Point(96, 121)
        Me.chkbowldelivery8.Name = "chkbowldelivery8"
        Me.chkbowldelivery8.Size = New System.Drawing.Size(15, 14)
        Me.chkbowldelivery8.TabIndex = 101
        Me.chkbowldelivery8.UseVisualStyleBackColor = True
        '
        'chkbowldelivery7
        '
        Me.chkbowldelivery7.AutoSize = True
        Me.chkbowldelivery7.Location = New System.Drawing.Point(96, 106)
        Me.chkbowldelivery7.Name = "chkbowldelivery7"
        Me.chkbowldelivery7.Size = New System.Drawing.Size(15, 14)
        Me.chkbowldelivery7.TabIndex = 106
        Me.chkbowldelivery7.UseVisualStyleBackColor = True
        '
        'chkbowldelivery5
        '
        Me.chkbowldelivery5.AutoSize = True
        Me.chkbowldelivery5.Location = New System.Drawing.Point(96, 76)
        Me.chkbowldelivery5.Name = "chkbowldelivery5"
        Me.chkbowldelivery5.Size = New System.Drawing.Size(15, 14)
        Me.chkbowldelivery5.TabIndex = 105
        Me.chkbowldelivery5.UseVisualStyleBackColor = True
        '
        'chkbowldelivery4
        '
        Me.chkbowldelivery4.AutoSize = True
        Me.chkbowldelivery4.Location = New System.Drawing.Point(96, 61)
        Me.chkbowldelivery4.Name = "chkbowldelivery4"
        Me.chkbowldelivery4.Size = New System.Drawing.Size(15, 14)
        Me.chkbowldelivery4.TabIndex = 104
        Me.chkbowldelivery4.UseVisualStyleBackColor = True
        '
        'chkbowldelivery6
        '
        Me.chkbowldelivery6.AutoSize = True
        Me.chkbowldelivery6.Location = New System.Drawing.Point(96, 91)
        Me.chkbowldelivery6.Name = "chkbowldelivery6"
        Me.chkbowldelivery6.Size = New System.Drawing.Size(15, 14)
        Me.chkbowldelivery6.TabIndex = 103
        Me.chkbowldelivery6.UseVisualStyleBackColor = True
        '
        'chkbowldelivery3
        '
        Me.chkbowldelivery3.AutoSize = True
        Me.chkbowldelivery3.Location = New System.Drawing.Point(96, 46)
        Me.chkbowldelivery3.Name = "chkbowldelivery3"
        Me.chkbowldelivery3.Size = New System.Drawing.Size(15, 14)
        Me.chkbowldelivery3.TabIndex = 102
        Me.chkbowldelivery3.UseVisualStyleBackColor = True
        '
        'chkbowldelivery2
        '
        Me.chkbowldelivery2.AutoSize = True
        Me.chkbowldelivery2.Location = New System.Drawing.Point(96, 31)
        Me.chkbowldelivery2.Name = "chkbowldelivery2"
        Me.chkbowldelivery2.Size = New System.Drawing.Size(15, 14)
        Me.chkbowldelivery2.TabIndex = 101
        Me.chkbowldelivery2.UseVisualStyleBackColor = True
        '
        'chkbowldelivery1
        '
        Me.chkbowldelivery1.AutoSize = True
        Me.chkbowldelivery1.Location = New System.Drawing.Point(96, 16)
        Me.chkbowldelivery1.Name = "chkbowldelivery1"
        Me.chkbowldelivery1.Size = New System.Drawing.Size(15, 14)
        Me.chkbowldelivery1.TabIndex = 100
        Me.chkbowldelivery1.UseVisualStyleBackColor = True
        '
        'tkbarmball
        '
        Me.tkbarmball.Location = New System.Drawing.Point(79, 169)
        Me.tkbarmball.Maximum = 100
        Me.tkbarmball.Name = "tkbarmball"
        Me.tkbarmball.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbarmball.Size = New System.Drawing.Size(45, 104)
        Me.tkbarmball.TabIndex = 88
        Me.tkbarmball.TickFrequency = 5
        Me.tkbarmball.Visible = False
        '
        'tkbspin
        '
        Me.tkbspin.Location = New System.Drawing.Point(14, 169)
        Me.tkbspin.Maximum = 100
        Me.tkbspin.Name = "tkbspin"
        Me.tkbspin.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbspin.Size = New System.Drawing.Size(45, 104)
        Me.tkbspin.TabIndex = 85
        Me.tkbspin.TickFrequency = 5
        Me.tkbspin.Visible = False
        '
        'tkbbouncer
        '
        Me.tkbbouncer.Location = New System.Drawing.Point(79, 169)
        Me.tkbbouncer.Maximum = 100
        Me.tkbbouncer.Name = "tkbbouncer"
        Me.tkbbouncer.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbbouncer.Size = New System.Drawing.Size(45, 104)
        Me.tkbbouncer.TabIndex = 2
        Me.tkbbouncer.TickFrequency = 5
        Me.tkbbouncer.Visible = False
        '
        'tkbseam
        '
        Me.tkbseam.Location = New System.Drawing.Point(14, 169)
        Me.tkbseam.Maximum = 100
        Me.tkbseam.Name = "tkbseam"
        Me.tkbseam.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbseam.Size = New System.Drawing.Size(45, 104)
        Me.tkbseam.TabIndex = 1
        Me.tkbseam.TickFrequency = 5
        Me.tkbseam.Visible = False
        '
        'tkbgoogly
        '
        Me.tkbgoogly.Location = New System.Drawing.Point(144, 169)
        Me.tkbgoogly.Maximum = 100
        Me.tkbgoogly.Name = "tkbgoogly"
        Me.tkbgoogly.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbgoogly.Size = New System.Drawing.Size(45, 104)
        Me.tkbgoogly.TabIndex = 87
        Me.tkbgoogly.TickFrequency = 5
        Me.tkbgoogly.Visible = False
        '
        'tkbslowerball
        '
        Me.tkbslowerball.Location = New System.Drawing.Point(144, 169)
        Me.tkbslowerball.Maximum = 100
        Me.tkbslowerball.Name = "tkbslowerball"
        Me.tkbslowerball.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbslowerball.Size = New System.Drawing.Size(45, 104)
        Me.tkbslowerball.TabIndex = 5
        Me.tkbslowerball.TickFrequency = 5
        Me.tkbslowerball.Visible = False
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.groupBox19)
        Me.TabPage6.Controls.Add(Me.GroupBox11)
        Me.TabPage6.Location = New System.Drawing.Point(4, 58)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(349, 316)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Fielding Abilities"
        '
        'groupBox19
        '
        Me.groupBox19.Controls.Add(Me.Label47)
        Me.groupBox19.Controls.Add(Me.lblcatching)
        Me.groupBox19.Controls.Add(Me.lblspeed)
        Me.groupBox19.Controls.Add(Me.Label46)
        Me.groupBox19.Controls.Add(Me.Label45)
        Me.groupBox19.Controls.Add(Me.lblagility)
        Me.groupBox19.Controls.Add(Me.lblaccuracy1)
        Me.groupBox19.Controls.Add(Me.tkbcatching)
        Me.groupBox19.Controls.Add(Me.lblarmstrength)
        Me.groupBox19.Controls.Add(Me.tkbaccuracy1)
        Me.groupBox19.Controls.Add(Me.tkbspeed)
        Me.groupBox19.Controls.Add(Me.tkbagility)
        Me.groupBox19.Controls.Add(Me.tkbarmstrength)
        Me.groupBox19.Controls.Add(Me.Label44)
        Me.groupBox19.Controls.Add(Me.Label43)
        Me.groupBox19.Location = New System.Drawing.Point(6, 21)
        Me.groupBox19.Name = "groupBox19"
        Me.groupBox19.Size = New System.Drawing.Size(338, 165)
        Me.groupBox19.TabIndex = 22
        Me.groupBox19.TabStop = False
        Me.groupBox19.Text = "Basic Attributes"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(279, 21)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(49, 13)
        Me.Label47.TabIndex = 21
        Me.Label47.Text = "Catching"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(219, 21)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(38, 13)
        Me.Label46.TabIndex = 20
        Me.Label46.Text = "Speed"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(90, 21)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(52, 13)
        Me.Label45.TabIndex = 19
        Me.Label45.Text = "Accuracy"
        '
        'tkbcatching
        '
        Me.tkbcatching.Location = New System.Drawing.Point(282, 37)
        Me.tkbcatching.Maximum = 100
        Me.tkbcatching.Name = "tkbcatching"
        Me.tkbcatching.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbcatching.Size = New System.Drawing.Size(45, 104)
        Me.tkbcatching.TabIndex = 18
        Me.tkbcatching.TickFrequency = 5
        '
        'lblarmstrength
        '
        Me.lblarmstrength.AutoSize = True
        Me.lblarmstrength.Location = New System.Drawing.Point(35, 144)
        Me.lblarmstrength.Name = "lblarmstrength"
        Me.lblarmstrength.Size = New System.Drawing.Size(13, 13)
        Me.lblarmstrength.TabIndex = 3
        Me.lblarmstrength.Text = "1"
        '
        'tkbaccuracy1
        '
        Me.tkbaccuracy1.Location = New System.Drawing.Point(95, 37)
        Me.tkbaccuracy1.Maximum = 100
        Me.tkbaccuracy1.Name = "tkbaccuracy1"
        Me.tkbaccuracy1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbaccuracy1.Size = New System.Drawing.Size(45, 104)
        Me.tkbaccuracy1.TabIndex = 17
        Me.tkbaccuracy1.TickFrequency = 5
        '
        'tkbspeed
        '
        Me.tkbspeed.Location = New System.Drawing.Point(220, 37)
        Me.tkbspeed.Maximum = 100
        Me.tkbspeed.Name = "tkbspeed"
        Me.tkbspeed.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbspeed.Size = New System.Drawing.Size(45, 104)
        Me.tkbspeed.TabIndex = 16
        Me.tkbspeed.TickFrequency = 5
        '
        'tkbagility
        '
        Me.tkbagility.Location = New System.Drawing.Point(158, 37)
        Me.tkbagility.Maximum = 100
        Me.tkbagility.Name = "tkbagility"
        Me.tkbagility.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbagility.Size = New System.Drawing.Size(45, 104)
        Me.tkbagility.TabIndex = 15
        Me.tkbagility.TickFrequency = 5
        '
        'tkbarmstrength
        '
        Me.tkbarmstrength.Location = New System.Drawing.Point(31, 37)
        Me.tkbarmstrength.Maximum = 100
        Me.tkbarmstrength.Name = "tkbarmstrength"
        Me.tkbarmstrength.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.tkbarmstrength.Size = New System.Drawing.Size(45, 104)
        Me.tkbarmstrength.TabIndex = 14
        Me.tkbarmstrength.TickFrequency = 5
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(17, 21)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(68, 13)
        Me.Label44.TabIndex = 13
        Me.Label44.Text = "Arm Strength"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(159, 21)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(34, 13)
        Me.Label43.TabIndex = 12
        Me.Label43.Text = "Agility"
        '
        'lblspeed
        '
        Me.lblspeed.AutoSize = True
        Me.lblspeed.Location = New System.Drawing.Point(229, 144)
        Me.lblspeed.Name = "lblspeed"
        Me.lblspeed.Size = New System.Drawing.Size(13, 13)
        Me.lblspeed.TabIndex = 14
        Me.lblspeed.Text = "1"
        '
        'lblcatching
        '
        Me.lblcatching.AutoSize = True
        Me.lblcatching.Location = New System.Drawing.Point(291, 144)
        Me.lblcatching.Name = "lblcatching"
        Me.lblcatching.Size = New System.Drawing.Size(13, 13)
        Me.lblcatching.TabIndex = 13
        Me.lblcatching.Text = "1"
        '
        'lblaccuracy1
        '
        Me.lblaccuracy1.AutoSize = True
        Me.lblaccuracy1.Location = New System.Drawing.Point(101, 144)
        Me.lblaccuracy1.Name = "lblaccuracy1"
        Me.lblaccuracy1.Size = New System.Drawing.Size(13, 13)
        Me.lblaccuracy1.TabIndex = 12
        Me.lblaccuracy1.Text = "1"
        '
        'lblagility
        '
        Me.lblagility.AutoSize = True
        Me.lblagility.Location = New System.Drawing.Point(165, 144)
        Me.lblagility.Name = "lblagility"
        Me.lblagility.Size = New System.Drawing.Size(13, 13)
        Me.lblagility.TabIndex = 2
        Me.lblagility.Text = "1"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.chkbullet)
        Me.GroupBox11.Controls.Add(Me.chkvelcro)
        Me.GroupBox11.Controls.Add(Me.chkacrobat)
        Me.GroupBox11.Location = New System.Drawing.Point(15, 192)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(135, 96)
        Me.GroupBox11.TabIndex = 21
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Fielding Skills"
        '
        'chkbullet
        '
        Me.chkbullet.Location = New System.Drawing.Point(6, 27)
        Me.chkbullet.Name = "chkbullet"
        Me.chkbullet.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkbullet.Size = New System.Drawing.Size(116, 17)
        Me.chkbullet.TabIndex = 15
        Me.chkbullet.Text = "Bullet Arm"
        Me.chkbullet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbullet.UseVisualStyleBackColor = True
        '
        'chkvelcro
        '
        Me.chkvelcro.Location = New System.Drawing.Point(6, 47)
        Me.chkvelcro.Name = "chkvelcro"
        Me.chkvelcro.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkvelcro.Size = New System.Drawing.Size(116, 17)
        Me.chkvelcro.TabIndex = 17
        Me.chkvelcro.Text = "Velcro Hands"
        Me.chkvelcro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkvelcro.UseVisualStyleBackColor = True
        '
        'chkacrobat
        '
        Me.chkacrobat.Location = New System.Drawing.Point(6, 67)
        Me.chkacrobat.Name = "chkacrobat"
        Me.chkacrobat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkacrobat.Size = New System.Drawing.Size(116, 17)
        Me.chkacrobat.TabIndex = 16
        Me.chkacrobat.Text = "Acrobat"
        Me.chkacrobat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkacrobat.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.GroupBox13)
        Me.TabPage8.Controls.Add(Me.GroupBox12)
        Me.TabPage8.Location = New System.Drawing.Point(4, 58)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(349, 316)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Batting Skills"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.chkwkoutsideoff)
        Me.GroupBox13.Controls.Add(Me.chkwkshortball)
        Me.GroupBox13.Controls.Add(Me.chkwkyorker)
        Me.GroupBox13.Controls.Add(Me.chkwkgoogly)
        Me.GroupBox13.Controls.Add(Me.chkwkhookshot)
        Me.GroupBox13.Controls.Add(Me.chkwkconc)
        Me.GroupBox13.Controls.Add(Me.chkwkslowerball)
        Me.GroupBox13.Controls.Add(Me.chkwksweep)
        Me.GroupBox13.Location = New System.Drawing.Point(22, 191)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(306, 114)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Batting Weaknesses"
        '
        'chkwkoutsideoff
        '
        Me.chkwkoutsideoff.Location = New System.Drawing.Point(166, 80)
        Me.chkwkoutsideoff.Name = "chkwkoutsideoff"
        Me.chkwkoutsideoff.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkwkoutsideoff.Size = New System.Drawing.Size(116, 17)
        Me.chkwkoutsideoff.TabIndex = 7
        Me.chkwkoutsideoff.Text = "Outside Off Stump"
        Me.chkwkoutsideoff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkwkoutsideoff.UseVisualStyleBackColor = True
        '
        'chkwkshortball
        '
        Me.chkwkshortball.Location = New System.Drawing.Point(6, 60)
        Me.chkwkshortball.Name = "chkwkshortball"
        Me.chkwkshortball.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkwkshortball.Size = New System.Drawing.Size(116, 17)
        Me.chkwkshortball.TabIndex = 6
        Me.chkwkshortball.Text = "Short Ball"
        Me.chkwkshortball.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkwkshortball.UseVisualStyleBackColor = True
        '
        'chkwkyorker
        '
        Me.chkwkyorker.Location = New System.Drawing.Point(166, 40)
        Me.chkwkyorker.Name = "chkwkyorker"
        Me.chkwkyorker.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkwkyorker.Size = New System.Drawing.Size(116, 17)
        Me.chkwkyorker.TabIndex = 5
        Me.chkwkyorker.Text = "Yorker"
        Me.chkwkyorker.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkwkyorker.UseVisualStyleBackColor = True
        '
        'chkwkgoogly
        '
        Me.chkwkgoogly.Location = New System.Drawing.Point(6, 20)
        Me.chkwkgoogly.Name = "chkwkgoogly"
        Me.chkwkgoogly.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkwkgoogly.Size = New System.Drawing.Size(116, 17)
        Me.chkwkgoogly.TabIndex = 4
        Me.chkwkgoogly.Text = "Googly"
        Me.chkwkgoogly.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkwkgoogly.UseVisualStyleBackColor = True
        '
        'chkwkhookshot
        '
        Me.chkwkhookshot.Location = New System.Drawing.Point(6, 80)
        Me.chkwkhookshot.Name = "chkwkhookshot"
        Me.chkwkhookshot.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkwkhookshot.Size = New System.Drawing.Size(116, 17)
        Me.chkwkhookshot.TabIndex = 3
        Me.chkwkhookshot.Text = "Hook Shot"
        Me.chkwkhookshot.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkwkhookshot.UseVisualStyleBackColor = True
        '
        'chkwkconc
        '
        Me.chkwkconc.Location = New System.Drawing.Point(166, 20)
        Me.chkwkconc.Name = "chkwkconc"
        Me.chkwkconc.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkwkconc.Size = New System.Drawing.Size(116, 17)
        Me.chkwkconc.TabIndex = 2
        Me.chkwkconc.Text = "Concentration"
        Me.chkwkconc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkwkconc.UseVisualStyleBackColor = True
        '
        'chkwkslowerball
        '
        Me.chkwkslowerball.Location = New System.Drawing.Point(166, 60)
        Me.chkwkslowerball.Name = "chkwkslowerball"
        Me.chkwkslowerball.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkwkslowerball.Size = New System.Drawing.Size(116, 17)
        Me.chkwkslowerball.TabIndex = 1
        Me.chkwkslowerball.Text = "Slower Ball"
        Me.chkwkslowerball.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkwkslowerball.UseVisualStyleBackColor = True
        '
        'chkwksweep
        '
        Me.chkwksweep.Location = New System.Drawing.Point(6, 40)
        Me.chkwksweep.Name = "chkwksweep"
        Me.chkwksweep.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkwksweep.Size = New System.Drawing.Size(116, 17)
        Me.chkwksweep.TabIndex = 0
        Me.chkwksweep.Text = "Sweep"
        Me.chkwksweep.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkwksweep.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.chkhook)
        Me.GroupBox12.Controls.Add(Me.chkcoverdrive)
        Me.GroupBox12.Controls.Add(Me.chksweep)
        Me.GroupBox12.Controls.Add(Me.chksquarecut)
        Me.GroupBox12.Controls.Add(Me.chkbfondrive)
        Me.GroupBox12.Controls.Add(Me.chksquaredrive)
        Me.GroupBox12.Controls.Add(Me.chkglanceoffhips)
        Me.GroupBox12.Controls.Add(Me.chkstraightdrive)
        Me.GroupBox12.Controls.Add(Me.chkpull)
        Me.GroupBox12.Controls.Add(Me.chkbfcoverdrive)
        Me.GroupBox12.Controls.Add(Me.chklegglance)
        Me.GroupBox12.Controls.Add(Me.chkbfstraightdrive)
        Me.GroupBox12.Controls.Add(Me.chkondrive)
        Me.GroupBox12.Location = New System.Drawing.Point(22, 18)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(306, 169)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Batting Strengths"
        '
        'chkhook
        '
        Me.chkhook.Location = New System.Drawing.Point(166, 120)
        Me.chkhook.Name = "chkhook"
        Me.chkhook.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkhook.Size = New System.Drawing.Size(116, 17)
        Me.chkhook.TabIndex = 12
        Me.chkhook.Text = "Hook"
        Me.chkhook.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkhook.UseVisualStyleBackColor = True
        '
        'chkcoverdrive
        '
        Me.chkcoverdrive.Location = New System.Drawing.Point(6, 40)
        Me.chkcoverdrive.Name = "chkcoverdrive"
        Me.chkcoverdrive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkcoverdrive.Size = New System.Drawing.Size(116, 17)
        Me.chkcoverdrive.TabIndex = 11
        Me.chkcoverdrive.Text = "Cover Drive"
        Me.chkcoverdrive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkcoverdrive.UseVisualStyleBackColor = True
    End Sub

End Class
