Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.chksweep.Location = New System.Drawing.Point(6, 120)
        Me.chksweep.Name = "chksweep"
        Me.chksweep.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chksweep.Size = New System.Drawing.Size(116, 17)
        Me.chksweep.TabIndex = 10
        Me.chksweep.Text = "Sweep"
        Me.chksweep.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chksweep.UseVisualStyleBackColor = True
        '
        'chksquarecut
        '
        Me.chksquarecut.Location = New System.Drawing.Point(166, 20)
        Me.chksquarecut.Name = "chksquarecut"
        Me.chksquarecut.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chksquarecut.Size = New System.Drawing.Size(116, 17)
        Me.chksquarecut.TabIndex = 9
        Me.chksquarecut.Text = "Square Cut"
        Me.chksquarecut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chksquarecut.UseVisualStyleBackColor = True
        '
        'chkbfondrive
        '
        Me.chkbfondrive.Location = New System.Drawing.Point(166, 80)
        Me.chkbfondrive.Name = "chkbfondrive"
        Me.chkbfondrive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkbfondrive.Size = New System.Drawing.Size(116, 17)
        Me.chkbfondrive.TabIndex = 8
        Me.chkbfondrive.Text = "BF On Drive"
        Me.chkbfondrive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbfondrive.UseVisualStyleBackColor = True
        '
        'chksquaredrive
        '
        Me.chksquaredrive.Location = New System.Drawing.Point(6, 20)
        Me.chksquaredrive.Name = "chksquaredrive"
        Me.chksquaredrive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chksquaredrive.Size = New System.Drawing.Size(116, 17)
        Me.chksquaredrive.TabIndex = 7
        Me.chksquaredrive.Text = "Square Drive"
        Me.chksquaredrive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chksquaredrive.UseVisualStyleBackColor = True
        '
        'chkglanceoffhips
        '
        Me.chkglanceoffhips.Location = New System.Drawing.Point(166, 100)
        Me.chkglanceoffhips.Name = "chkglanceoffhips"
        Me.chkglanceoffhips.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkglanceoffhips.Size = New System.Drawing.Size(116, 17)
        Me.chkglanceoffhips.TabIndex = 6
        Me.chkglanceoffhips.Text = "Glance Off Hips"
        Me.chkglanceoffhips.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkglanceoffhips.UseVisualStyleBackColor = True
        '
        'chkstraightdrive
        '
        Me.chkstraightdrive.Location = New System.Drawing.Point(6, 60)
        Me.chkstraightdrive.Name = "chkstraightdrive"
        Me.chkstraightdrive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkstraightdrive.Size = New System.Drawing.Size(116, 17)
        Me.chkstraightdrive.TabIndex = 5
        Me.chkstraightdrive.Text = "Straight Drive"
        Me.chkstraightdrive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkstraightdrive.UseVisualStyleBackColor = True
        '
        'chkpull
        '
        Me.chkpull.Location = New System.Drawing.Point(166, 140)
        Me.chkpull.Name = "chkpull"
        Me.chkpull.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkpull.Size = New System.Drawing.Size(116, 17)
        Me.chkpull.TabIndex = 0
        Me.chkpull.Text = "Pull"
        Me.chkpull.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkpull.UseVisualStyleBackColor = True
        '
        'chkbfcoverdrive
        '
        Me.chkbfcoverdrive.Location = New System.Drawing.Point(166, 40)
        Me.chkbfcoverdrive.Name = "chkbfcoverdrive"
        Me.chkbfcoverdrive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkbfcoverdrive.Size = New System.Drawing.Size(116, 17)
        Me.chkbfcoverdrive.TabIndex = 4
        Me.chkbfcoverdrive.Text = "BF Cover Drive"
        Me.chkbfcoverdrive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbfcoverdrive.UseVisualStyleBackColor = True
        '
        'chklegglance
        '
        Me.chklegglance.Location = New System.Drawing.Point(6, 100)
        Me.chklegglance.Name = "chklegglance"
        Me.chklegglance.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chklegglance.Size = New System.Drawing.Size(116, 17)
        Me.chklegglance.TabIndex = 3
        Me.chklegglance.Text = "Leg Glance"
        Me.chklegglance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chklegglance.UseVisualStyleBackColor = True
        '
        'chkbfstraightdrive
        '
        Me.chkbfstraightdrive.Location = New System.Drawing.Point(166, 60)
        Me.chkbfstraightdrive.Name = "chkbfstraightdrive"
        Me.chkbfstraightdrive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkbfstraightdrive.Size = New System.Drawing.Size(116, 17)
        Me.chkbfstraightdrive.TabIndex = 2
        Me.chkbfstraightdrive.Text = "BF Square Drive"
        Me.chkbfstraightdrive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkbfstraightdrive.UseVisualStyleBackColor = True
        '
        'chkondrive
        '
        Me.chkondrive.Location = New System.Drawing.Point(6, 80)
        Me.chkondrive.Name = "chkondrive"
        Me.chkondrive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkondrive.Size = New System.Drawing.Size(116, 17)
        Me.chkondrive.TabIndex = 1
        Me.chkondrive.Text = "On Drive"
        Me.chkondrive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkondrive.UseVisualStyleBackColor = True
        '
        'tabPage2
        '
        Me.tabPage2.Controls.Add(Me.GroupBox2)
        Me.tabPage2.Controls.Add(Me.GroupBox1)
        Me.tabPage2.Controls.Add(Me.cboStatisticsMode)
        Me.tabPage2.Location = New System.Drawing.Point(4, 58)
        Me.tabPage2.Name = "tabPage2"
        Me.tabPage2.Size = New System.Drawing.Size(349, 316)
        Me.tabPage2.TabIndex = 1
        Me.tabPage2.Text = "Statistics"
        Me.tabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtBowlOvers)
        Me.GroupBox2.Controls.Add(Me.txtBowlWickets)
        Me.GroupBox2.Controls.Add(Me.txtBowlAverage)
        Me.GroupBox2.Controls.Add(Me.txtBowlRunsConceded)
        Me.GroupBox2.Controls.Add(Me.label21)
        Me.GroupBox2.Controls.Add(Me.lbloversballs)
        Me.GroupBox2.Controls.Add(Me.txtBowlEconomy)
        Me.GroupBox2.Controls.Add(Me.label6)
        Me.GroupBox2.Controls.Add(Me.label19)
        Me.GroupBox2.Controls.Add(Me.txtBowlMaidens)
        Me.GroupBox2.Controls.Add(Me.txtBowlSR)
        Me.GroupBox2.Controls.Add(Me.label7)
        Me.GroupBox2.Controls.Add(Me.label18)
        Me.GroupBox2.Controls.Add(Me.label8)
        Me.GroupBox2.Controls.Add(Me.txtBowl5wi)
        Me.GroupBox2.Controls.Add(Me.label15)
        Me.GroupBox2.Controls.Add(Me.label17)
        Me.GroupBox2.Controls.Add(Me.txtBowlBBIRuns)
        Me.GroupBox2.Controls.Add(Me.label16)
        Me.GroupBox2.Controls.Add(Me.txtBowlBBIWickets)
        Me.GroupBox2.Location = New System.Drawing.Point(188, 53)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(134, 239)
        Me.GroupBox2.TabIndex = 55
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bowling Details"
        '
        'txtBowlOvers
        '
        Me.txtBowlOvers.Location = New System.Drawing.Point(65, 19)
        Me.txtBowlOvers.Name = "txtBowlOvers"
        Me.txtBowlOvers.Size = New System.Drawing.Size(48, 20)
        Me.txtBowlOvers.TabIndex = 26
        '
        'txtBowlWickets
        '
        Me.txtBowlWickets.Location = New System.Drawing.Point(65, 91)
        Me.txtBowlWickets.Name = "txtBowlWickets"
        Me.txtBowlWickets.Size = New System.Drawing.Size(48, 20)
        Me.txtBowlWickets.TabIndex = 29
        '
        'txtBowlAverage
        '
        Me.txtBowlAverage.Location = New System.Drawing.Point(65, 115)
        Me.txtBowlAverage.Name = "txtBowlAverage"
        Me.txtBowlAverage.ReadOnly = True
        Me.txtBowlAverage.Size = New System.Drawing.Size(48, 20)
        Me.txtBowlAverage.TabIndex = 30
        Me.txtBowlAverage.TabStop = False
        '
        'txtBowlRunsConceded
        '
        Me.txtBowlRunsConceded.Location = New System.Drawing.Point(65, 67)
        Me.txtBowlRunsConceded.Name = "txtBowlRunsConceded"
        Me.txtBowlRunsConceded.Size = New System.Drawing.Size(48, 20)
        Me.txtBowlRunsConceded.TabIndex = 28
        '
        'txtBowlEconomy
        '
        Me.txtBowlEconomy.Location = New System.Drawing.Point(65, 211)
        Me.txtBowlEconomy.Name = "txtBowlEconomy"
        Me.txtBowlEconomy.ReadOnly = True
        Me.txtBowlEconomy.Size = New System.Drawing.Size(48, 20)
        Me.txtBowlEconomy.TabIndex = 34
        Me.txtBowlEconomy.TabStop = False
        '
        'label6
        '
        Me.label6.Location = New System.Drawing.Point(9, 91)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(48, 23)
        Me.label6.TabIndex = 27
        Me.label6.Text = "Wickets"
        '
        'txtBowlSR
        '
        Me.txtBowlSR.Location = New System.Drawing.Point(65, 187)
        Me.txtBowlSR.Name = "txtBowlSR"
        Me.txtBowlSR.ReadOnly = True
        Me.txtBowlSR.Size = New System.Drawing.Size(48, 20)
        Me.txtBowlSR.TabIndex = 33
        Me.txtBowlSR.TabStop = False
        '
        'label7
        '
        Me.label7.Location = New System.Drawing.Point(9, 43)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(48, 23)
        Me.label7.TabIndex = 29
        Me.label7.Text = "Maidens"
        '
        'label8
        '
        Me.label8.Location = New System.Drawing.Point(9, 67)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(32, 23)
        Me.label8.TabIndex = 30
        Me.label8.Text = "Runs"
        '
        'txtBowlBBIWickets
        '
        Me.txtBowlBBIWickets.Location = New System.Drawing.Point(65, 139)
        Me.txtBowlBBIWickets.Name = "txtBowlBBIWickets"
        Me.txtBowlBBIWickets.Size = New System.Drawing.Size(18, 20)
        Me.txtBowlBBIWickets.TabIndex = 31
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtBatNotOuts)
        Me.GroupBox1.Controls.Add(Me.label3)
        Me.GroupBox1.Controls.Add(Me.txtBatInnings)
        Me.GroupBox1.Controls.Add(Me.txtBatCatches)
        Me.GroupBox1.Controls.Add(Me.txtBatRunsScored)
        Me.GroupBox1.Controls.Add(Me.label20)
        Me.GroupBox1.Controls.Add(Me.label4)
        Me.GroupBox1.Controls.Add(Me.label9)
        Me.GroupBox1.Controls.Add(Me.txtBatMatches)
        Me.GroupBox1.Controls.Add(Me.label10)
        Me.GroupBox1.Controls.Add(Me.txtBatHighScore)
        Me.GroupBox1.Controls.Add(Me.txtBatAverage)
        Me.GroupBox1.Controls.Add(Me.txtBatFifties)
        Me.GroupBox1.Controls.Add(Me.txtBatHundreds)
        Me.GroupBox1.Controls.Add(Me.label11)
        Me.GroupBox1.Controls.Add(Me.label12)
        Me.GroupBox1.Controls.Add(Me.label13)
        Me.GroupBox1.Controls.Add(Me.label14)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 53)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(136, 239)
        Me.GroupBox1.TabIndex = 54
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Batting Details"
        '
        'txtBatNotOuts
        '
        Me.txtBatNotOuts.Location = New System.Drawing.Point(76, 67)
        Me.txtBatNotOuts.Name = "txtBatNotOuts"
        Me.txtBatNotOuts.Size = New System.Drawing.Size(48, 20)
        Me.txtBatNotOuts.TabIndex = 19
        '
        'label3
        '
        Me.label3.Location = New System.Drawing.Point(4, 43)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(56, 16)
        Me.label3.TabIndex = 16
        Me.label3.Text = "Innings"
        '
        'txtBatInnings
        '
        Me.txtBatInnings.Location = New System.Drawing.Point(76, 43)
        Me.txtBatInnings.Name = "txtBatInnings"
        Me.txtBatInnings.Size = New System.Drawing.Size(48, 20)
        Me.txtBatInnings.TabIndex = 18
        '
        'txtBatRunsScored
        '
        Me.txtBatRunsScored.Location = New System.Drawing.Point(76, 91)
        Me.txtBatRunsScored.Name = "txtBatRunsScored"
        Me.txtBatRunsScored.Size = New System.Drawing.Size(48, 20)
        Me.txtBatRunsScored.TabIndex = 20
        '
        'label4
        '
        Me.label4.Location = New System.Drawing.Point(4, 67)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(56, 16)
        Me.label4.TabIndex = 25
        Me.label4.Text = "Not Outs"
        '
        'label9
        '
        Me.label9.Location = New System.Drawing.Point(4, 19)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(48, 23)
        Me.label9.TabIndex = 31
        Me.label9.Text = "Matches"
        '
        'txtBatHighScore
        '
        Me.txtBatHighScore.Location = New System.Drawing.Point(76, 115)
        Me.txtBatHighScore.Name = "txtBatHighScore"
        Me.txtBatHighScore.Size = New System.Drawing.Size(48, 20)
        Me.txtBatHighScore.TabIndex = 21
        '
        'txtBatAverage
        '
        Me.txtBatAverage.Location = New System.Drawing.Point(76, 139)
        Me.txtBatAverage.Name = "txtBatAverage"
        Me.txtBatAverage.ReadOnly = True
        Me.txtBatAverage.Size = New System.Drawing.Size(48, 20)
        Me.txtBatAverage.TabIndex = 22
        Me.txtBatAverage.TabStop = False
        '
        'txtBatHundreds
        '
        Me.txtBatHundreds.Location = New System.Drawing.Point(76, 187)
        Me.txtBatHundreds.Name = "txtBatHundreds"
        Me.txtBatHundreds.Size = New System.Drawing.Size(48, 20)
        Me.txtBatHundreds.TabIndex = 24
        '
        'cboStatisticsMode
        '
        Me.cboStatisticsMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatisticsMode.Items.AddRange(New Object() {"Test", "ODI", "FC", "OD"})
        Me.cboStatisticsMode.Location = New System.Drawing.Point(109, 21)
        Me.cboStatisticsMode.Name = "cboStatisticsMode"
        Me.cboStatisticsMode.Size = New System.Drawing.Size(136, 21)
        Me.cboStatisticsMode.TabIndex = 16
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.GroupBox16)
        Me.TabPage9.Controls.Add(Me.GroupBox15)
        Me.TabPage9.Controls.Add(Me.GroupBox14)
        Me.TabPage9.Location = New System.Drawing.Point(4, 58)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(349, 316)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Special Skills"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.chkonedayexpert)
        Me.GroupBox16.Controls.Add(Me.chkinjuryfree)
        Me.GroupBox16.Controls.Add(Me.chktalisman)
        Me.GroupBox16.Location = New System.Drawing.Point(19, 224)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(312, 66)
        Me.GroupBox16.TabIndex = 2
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "General"
        '
        'chkonedayexpert
        '
        Me.chkonedayexpert.Location = New System.Drawing.Point(6, 19)
        Me.chkonedayexpert.Name = "chkonedayexpert"
        Me.chkonedayexpert.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkonedayexpert.Size = New System.Drawing.Size(116, 17)
        Me.chkonedayexpert.TabIndex = 2
        Me.chkonedayexpert.Text = "One Day Expert"
        Me.chkonedayexpert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkonedayexpert.UseVisualStyleBackColor = True
        '
        'chkinjuryfree
        '
        Me.chkinjuryfree.Location = New System.Drawing.Point(166, 19)
        Me.chkinjuryfree.Name = "chkinjuryfree"
        Me.chkinjuryfree.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkinjuryfree.Size = New System.Drawing.Size(116, 17)
        Me.chkinjuryfree.TabIndex = 1
        Me.chkinjuryfree.Text = "Injury Free"
        Me.chkinjuryfree.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkinjuryfree.UseVisualStyleBackColor = True
        '
        'chktalisman
        '
        Me.chktalisman.Location = New System.Drawing.Point(6, 39)
        Me.chktalisman.Name = "chktalisman"
        Me.chktalisman.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chktalisman.Size = New System.Drawing.Size(116, 17)
        Me.chktalisman.TabIndex = 0
        Me.chktalisman.Text = "Talisman"
        Me.chktalisman.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chktalisman.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.chktrickster)
        Me.GroupBox15.Controls.Add(Me.chkworkhorse)
        Me.GroupBox15.Controls.Add(Me.chkpartnershipbreaker)
        Me.GroupBox15.Controls.Add(Me.chkstrikebowler)
        Me.GroupBox15.Controls.Add(Me.chkmiser)
        Me.GroupBox15.Location = New System.Drawing.Point(19, 120)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(312, 85)
        Me.GroupBox15.TabIndex = 1
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Bowling"
        '
        'chktrickster
        '
        Me.chktrickster.Location = New System.Drawing.Point(166, 20)
        Me.chktrickster.Name = "chktrickster"
        Me.chktrickster.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chktrickster.Size = New System.Drawing.Size(116, 17)
        Me.chktrickster.TabIndex = 4
        Me.chktrickster.Text = "Trickster"
        Me.chktrickster.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chktrickster.UseVisualStyleBackColor = True
        '
        'chkworkhorse
        '
        Me.chkworkhorse.Location = New System.Drawing.Point(166, 40)
        Me.chkworkhorse.Name = "chkworkhorse"
        Me.chkworkhorse.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkworkhorse.Size = New System.Drawing.Size(116, 17)
        Me.chkworkhorse.TabIndex = 3
        Me.chkworkhorse.Text = "Workhorse"
        Me.chkworkhorse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkworkhorse.UseVisualStyleBackColor = True
        '
        'chkpartnershipbreaker
        '
        Me.chkpartnershipbreaker.Location = New System.Drawing.Point(6, 20)
        Me.chkpartnershipbreaker.Name = "chkpartnershipbreaker"
        Me.chkpartnershipbreaker.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkpartnershipbreaker.Size = New System.Drawing.Size(116, 17)
        Me.chkpartnershipbreaker.TabIndex = 2
        Me.chkpartnershipbreaker.Text = "Partnership Breaker"
        Me.chkpartnershipbreaker.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkpartnershipbreaker.UseVisualStyleBackColor = True
        '
        'chkstrikebowler
        '
        Me.chkstrikebowler.Location = New System.Drawing.Point(6, 40)
        Me.chkstrikebowler.Name = "chkstrikebowler"
        Me.chkstrikebowler.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkstrikebowler.Size = New System.Drawing.Size(116, 17)
        Me.chkstrikebowler.TabIndex = 1
        Me.chkstrikebowler.Text = "Strike Bowler"
        Me.chkstrikebowler.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkstrikebowler.UseVisualStyleBackColor = True
        '
        'chkmiser
        '
        Me.chkmiser.Location = New System.Drawing.Point(6, 60)
        Me.chkmiser.Name = "chkmiser"
        Me.chkmiser.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkmiser.Size = New System.Drawing.Size(116, 17)
        Me.chkmiser.TabIndex = 0
        Me.chkmiser.Text = "Miser"
        Me.chkmiser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkmiser.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.chkdefwall)
        Me.GroupBox14.Controls.Add(Me.chkslogger)
        Me.GroupBox14.Controls.Add(Me.chkdriver)
        Me.GroupBox14.Controls.Add(Me.chkspinexpert)
        Me.GroupBox14.Controls.Add(Me.chkdemonhooker)
        Me.GroupBox14.Location = New System.Drawing.Point(19, 12)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(312, 85)
        Me.GroupBox14.TabIndex = 0
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Batting"
        '
        'chkdefwall
        '
        Me.chkdefwall.Location = New System.Drawing.Point(6, 20)
        Me.chkdefwall.Name = "chkdefwall"
        Me.chkdefwall.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkdefwall.Size = New System.Drawing.Size(116, 17)
        Me.chkdefwall.TabIndex = 4
        Me.chkdefwall.Text = "Defensive Wall"
        Me.chkdefwall.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkdefwall.UseVisualStyleBackColor = True
        '
        'chkslogger
        '
        Me.chkslogger.Location = New System.Drawing.Point(6, 60)
        Me.chkslogger.Name = "chkslogger"
        Me.chkslogger.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkslogger.Size = New System.Drawing.Size(116, 17)
        Me.chkslogger.TabIndex = 3
        Me.chkslogger.Text = "Slogger"
        Me.chkslogger.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkslogger.UseVisualStyleBackColor = True
        '
        'chkdriver
        '
        Me.chkdriver.Location = New System.Drawing.Point(6, 40)
        Me.chkdriver.Name = "chkdriver"
        Me.chkdriver.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkdriver.Size = New System.Drawing.Size(116, 17)
        Me.chkdriver.TabIndex = 2
        Me.chkdriver.Text = "Driver"
        Me.chkdriver.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkdriver.UseVisualStyleBackColor = True
        '
        'chkspinexpert
        '
        Me.chkspinexpert.Location = New System.Drawing.Point(166, 40)
        Me.chkspinexpert.Name = "chkspinexpert"
        Me.chkspinexpert.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkspinexpert.Size = New System.Drawing.Size(116, 17)
        Me.chkspinexpert.TabIndex = 1
        Me.chkspinexpert.Text = "Spin Expert"
        Me.chkspinexpert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkspinexpert.UseVisualStyleBackColor = True
        '
        'chkdemonhooker
        '
        Me.chkdemonhooker.Location = New System.Drawing.Point(166, 20)
        Me.chkdemonhooker.Name = "chkdemonhooker"
        Me.chkdemonhooker.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkdemonhooker.Size = New System.Drawing.Size(116, 17)
        Me.chkdemonhooker.TabIndex = 0
        Me.chkdemonhooker.Text = "Demon Hooker"
        Me.chkdemonhooker.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkdemonhooker.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label61)
        Me.TabPage3.Controls.Add(Me.txtPlayer)
        Me.TabPage3.Controls.Add(Me.lstplayers)
        Me.TabPage3.Controls.Add(Me.cmdexportplayer)
        Me.TabPage3.Controls.Add(Me.cmdimportplayer)
        Me.TabPage3.Location = New System.Drawing.Point(4, 58)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(349, 316)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Import/Export"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(48, 9)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(72, 13)
        Me.Label61.TabIndex = 75
        Me.Label61.Text = "Quick Search"
        '
        'txtPlayer
        '
        Me.txtPlayer.Location = New System.Drawing.Point(122, 6)
        Me.txtPlayer.Name = "txtPlayer"
        Me.txtPlayer.Size = New System.Drawing.Size(100, 20)
        Me.txtPlayer.TabIndex = 74
        '
        'lstplayers
        '
        Me.lstplayers.FormattingEnabled = True
        Me.lstplayers.Location = New System.Drawing.Point(51, 38)
        Me.lstplayers.Name = "lstplayers"
        Me.lstplayers.Size = New System.Drawing.Size(171, 173)
        Me.lstplayers.TabIndex = 73
        '
        'cmdexportplayer
        '
        Me.cmdexportplayer.Location = New System.Drawing.Point(229, 110)
        Me.cmdexportplayer.Name = "cmdexportplayer"
        Me.cmdexportplayer.Size = New System.Drawing.Size(75, 23)
        Me.cmdexportplayer.TabIndex = 72
        Me.cmdexportplayer.Text = "Export"
        Me.cmdexportplayer.UseVisualStyleBackColor = True
        '
        'cmdimportplayer
        '
        Me.cmdimportplayer.Location = New System.Drawing.Point(229, 56)
        Me.cmdimportplayer.Name = "cmdimportplayer"
        Me.cmdimportplayer.Size = New System.Drawing.Size(75, 23)
        Me.cmdimportplayer.TabIndex = 71
        Me.cmdimportplayer.Text = "Import"
        Me.cmdimportplayer.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.lblscaleabilities)
        Me.TabPage13.Controls.Add(Me.Label64)
        Me.TabPage13.Controls.Add(Me.cboattribute)
        Me.TabPage13.Controls.Add(Me.tkbscaleabilities)
        Me.TabPage13.Controls.Add(Me.txtpath)
        Me.TabPage13.Controls.Add(Me.cbochoice)
        Me.TabPage13.Controls.Add(Me.updvalue)
        Me.TabPage13.Controls.Add(Me.lstmasterlist)
        Me.TabPage13.Controls.Add(Me.cbofilterids)
        Me.TabPage13.Location = New System.Drawing.Point(4, 58)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(349, 316)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.Text = "Multiple Ability Changer"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'lblscaleabilities
        '
        Me.lblscaleabilities.AutoSize = True
        Me.lblscaleabilities.Location = New System.Drawing.Point(218, 114)
        Me.lblscaleabilities.Name = "lblscaleabilities"
        Me.lblscaleabilities.Size = New System.Drawing.Size(13, 13)
        Me.lblscaleabilities.TabIndex = 8
        Me.lblscaleabilities.Text = "1"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(42, 46)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(46, 13)
        Me.Label64.TabIndex = 2
        Me.Label64.Text = "Attribute"
        '
        'cboattribute
        '
        Me.cboattribute.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboattribute.FormattingEnabled = True
        Me.cboattribute.Items.AddRange(New Object() {"None", "Concentration", "Attack", "Defence", "Offside", "Legside", "Straight", "Front Foot", "Back Foot", "Skill", "Resilience", "Discipline", "Accuracy", "Seam", "Bouncer", "Slower Ball", "Spin", "Arm Ball", "Googly", "Flipper", "Inswing", "Outswing", "Arm Strength", "Fielding Accuracy", "Agility", "Stamina", "Catching", "Speed"})
        Me.cboattribute.Location = New System.Drawing.Point(144, 43)
        Me.cboattribute.Name = "cboattribute"
        Me.cboattribute.Size = New System.Drawing.Size(121, 21)
        Me.cboattribute.TabIndex = 1
        '
        'tkbscaleabilities
        '
        Me.tkbscaleabilities.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.tkbscaleabilities.LargeChange = 2
        Me.tkbscaleabilities.Location = New System.Drawing.Point(210, 90)
        Me.tkbscaleabilities.Maximum = 300
        Me.tkbscaleabilities.Minimum = 25
        Me.tkbscaleabilities.Name = "tkbscaleabilities"
        Me.tkbscaleabilities.Size = New System.Drawing.Size(63, 45)
        Me.tkbscaleabilities.TabIndex = 7
        Me.tkbscaleabilities.TickFrequency = 0
        Me.tkbscaleabilities.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tkbscaleabilities.Value = 100
        '
        'txtpath
        '
        Me.txtpath.Location = New System.Drawing.Point(117, 168)
        Me.txtpath.Name = "txtpath"
        Me.txtpath.Size = New System.Drawing.Size(130, 20)
        Me.txtpath.TabIndex = 6
        Me.txtpath.Visible = False
        '
        'cbochoice
        '
        Me.cbochoice.FormattingEnabled = True
        Me.cbochoice.Items.AddRange(New Object() {"Set all to", "Reduce all by", "Increase all by", "Scale up by"})
        Me.cbochoice.Location = New System.Drawing.Point(45, 90)
        Me.cbochoice.Name = "cbochoice"
        Me.cbochoice.Size = New System.Drawing.Size(140, 21)
        Me.cbochoice.TabIndex = 0
        '
        'updvalue
        '
        Me.updvalue.Location = New System.Drawing.Point(214, 91)
        Me.updvalue.Name = "updvalue"
        Me.updvalue.Size = New System.Drawing.Size(51, 20)
        Me.updvalue.TabIndex = 3
        '
        'lstmasterlist
        '
        Me.lstmasterlist.FormattingEnabled = True
        Me.lstmasterlist.Location = New System.Drawing.Point(22, 194)
        Me.lstmasterlist.Name = "lstmasterlist"
        Me.lstmasterlist.Size = New System.Drawing.Size(120, 30)
        Me.lstmasterlist.TabIndex = 5
        Me.lstmasterlist.Visible = False
        '
        'cbofilterids
        '
        Me.cbofilterids.FormattingEnabled = True
        Me.cbofilterids.Location = New System.Drawing.Point(22, 167)
        Me.cbofilterids.Name = "cbofilterids"
        Me.cbofilterids.Size = New System.Drawing.Size(79, 21)
        Me.cbofilterids.TabIndex = 4
        Me.cbofilterids.Visible = False
        '
        'txtremainder5
        '
        Me.txtremainder5.Location = New System.Drawing.Point(436, 133)
        Me.txtremainder5.Name = "txtremainder5"
        Me.txtremainder5.Size = New System.Drawing.Size(21, 20)
        Me.txtremainder5.TabIndex = 63
        Me.txtremainder5.Visible = False
        '
        'txtremainder4
        '
        Me.txtremainder4.Location = New System.Drawing.Point(436, 107)
        Me.txtremainder4.Name = "txtremainder4"
        Me.txtremainder4.Size = New System.Drawing.Size(20, 20)
        Me.txtremainder4.TabIndex = 62
        Me.txtremainder4.Visible = False
        '
        'txtremainder3
        '
        Me.txtremainder3.Location = New System.Drawing.Point(436, 81)
        Me.txtremainder3.Name = "txtremainder3"
        Me.txtremainder3.Size = New System.Drawing.Size(20, 20)
        Me.txtremainder3.TabIndex = 61
        Me.txtremainder3.Visible = False
        '
        'txtremainder2
        '
        Me.txtremainder2.Location = New System.Drawing.Point(436, 159)
        Me.txtremainder2.Name = "txtremainder2"
        Me.txtremainder2.Size = New System.Drawing.Size(20, 20)
        Me.txtremainder2.TabIndex = 60
        Me.txtremainder2.Visible = False
        '
        'txtremainder1
        '
        Me.txtremainder1.Location = New System.Drawing.Point(436, 55)
        Me.txtremainder1.Name = "txtremainder1"
        Me.txtremainder1.Size = New System.Drawing.Size(20, 20)
        Me.txtremainder1.TabIndex = 59
        Me.txtremainder1.Visible = False
        '
        'txtunknown8
        '
        Me.txtunknown8.Location = New System.Drawing.Point(371, 231)
        Me.txtunknown8.Name = "txtunknown8"
        Me.txtunknown8.Size = New System.Drawing.Size(32, 20)
        Me.txtunknown8.TabIndex = 66
        '
        'txttestbox5
        '
        Me.txttestbox5.Location = New System.Drawing.Point(371, 283)
        Me.txttestbox5.Name = "txttestbox5"
        Me.txttestbox5.Size = New System.Drawing.Size(32, 20)
        Me.txttestbox5.TabIndex = 68
        '
        'txtunusedaccuracy
        '
        Me.txtunusedaccuracy.Location = New System.Drawing.Point(371, 257)
        Me.txtunusedaccuracy.Name = "txtunusedaccuracy"
        Me.txtunusedaccuracy.Size = New System.Drawing.Size(32, 20)
        Me.txtunusedaccuracy.TabIndex = 67
        '
        'txtunknown7
        '
        Me.txtunknown7.Location = New System.Drawing.Point(370, 206)
        Me.txtunknown7.Name = "txtunknown7"
        Me.txtunknown7.Size = New System.Drawing.Size(32, 20)
        Me.txtunknown7.TabIndex = 83
        '
        'txtunknown6
        '
        Me.txtunknown6.Location = New System.Drawing.Point(370, 180)
        Me.txtunknown6.Name = "txtunknown6"
        Me.txtunknown6.Size = New System.Drawing.Size(32, 20)
        Me.txtunknown6.TabIndex = 82
        '
        'txtunknown5
        '
        Me.txtunknown5.Location = New System.Drawing.Point(370, 154)
        Me.txtunknown5.Name = "txtunknown5"
        Me.txtunknown5.Size = New System.Drawing.Size(32, 20)
        Me.txtunknown5.TabIndex = 81
        '
        'txtunknown4
        '
        Me.txtunknown4.Location = New System.Drawing.Point(370, 128)
        Me.txtunknown4.Name = "txtunknown4"
        Me.txtunknown4.Size = New System.Drawing.Size(32, 20)
        Me.txtunknown4.TabIndex = 80
        '
        'txtunknown2
        '
        Me.txtunknown2.Location = New System.Drawing.Point(370, 81)
        Me.txtunknown2.Name = "txtunknown2"
        Me.txtunknown2.Size = New System.Drawing.Size(32, 20)
        Me.txtunknown2.TabIndex = 79
        '
        'txtunknown1
        '
        Me.txtunknown1.Location = New System.Drawing.Point(370, 55)
        Me.txtunknown1.Name = "txtunknown1"
        Me.txtunknown1.Size = New System.Drawing.Size(32, 20)
        Me.txtunknown1.TabIndex = 64
        '
        'txtunknown3
        '
        Me.txtunknown3.Location = New System.Drawing.Point(370, 102)
        Me.txtunknown3.Name = "txtunknown3"
        Me.txtunknown3.Size = New System.Drawing.Size(32, 20)
        Me.txtunknown3.TabIndex = 65
        '
        'cboPlayer
        '
        Me.cboPlayer.Location = New System.Drawing.Point(4, 29)
        Me.cboPlayer.Name = "cboPlayer"
        Me.cboPlayer.Size = New System.Drawing.Size(137, 21)
        Me.cboPlayer.TabIndex = 16
        '
        'txtimportname
        '
        Me.txtimportname.Location = New System.Drawing.Point(409, 197)
        Me.txtimportname.Name = "txtimportname"
        Me.txtimportname.Size = New System.Drawing.Size(61, 20)
        Me.txtimportname.TabIndex = 84
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(409, 223)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(61, 20)
        Me.TextBox2.TabIndex = 85
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(409, 249)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(61, 20)
        Me.TextBox3.TabIndex = 86
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(409, 275)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(61, 20)
        Me.TextBox4.TabIndex = 87
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripButton, Me.SaveToolStripButton, Me.toolStripSeparator, Me.btnsettings, Me.HelpToolStripButton, Me.CheckUpdateToolStripButton, Me.LaunchReadMe, Me.ToolStripSeparator1, Me.AboutToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(357, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "&Open"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "&Save"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'btnsettings
        '
        Me.btnsettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnsettings.Image = CType(resources.GetObject("btnsettings.Image"), System.Drawing.Image)
        Me.btnsettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnsettings.Name = "btnsettings"
        Me.btnsettings.Size = New System.Drawing.Size(23, 22)
        Me.btnsettings.Text = "Settings"
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "He&lp"
        '
        'CheckUpdateToolStripButton
        '
        Me.CheckUpdateToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CheckUpdateToolStripButton.Image = CType(resources.GetObject("CheckUpdateToolStripButton.Image"), System.Drawing.Image)
        Me.CheckUpdateToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CheckUpdateToolStripButton.Name = "CheckUpdateToolStripButton"
        Me.CheckUpdateToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CheckUpdateToolStripButton.Text = "ToolStripButton2"
        Me.CheckUpdateToolStripButton.ToolTipText = "Check for update"
        '
        'LaunchReadMe
        '
        Me.LaunchReadMe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.LaunchReadMe.Image = CType(resources.GetObject("LaunchReadMe.Image"), System.Drawing.Image)
        Me.LaunchReadMe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LaunchReadMe.Name = "LaunchReadMe"
        Me.LaunchReadMe.Size = New System.Drawing.Size(23, 22)
        Me.LaunchReadMe.Text = "ToolStripButton1"
        Me.LaunchReadMe.ToolTipText = "Launch Readme"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'AboutToolStripButton
        '
        Me.AboutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AboutToolStripButton.Image = CType(resources.GetObject("AboutToolStripButton.Image"), System.Drawing.Image)
        Me.AboutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AboutToolStripButton.Name = "AboutToolStripButton"
        Me.AboutToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AboutToolStripButton.Text = "ToolStripButton1"
        Me.AboutToolStripButton.ToolTipText = "About"
        '
        'lstautocomplete
        '
        Me.lstautocomplete.FormattingEnabled = True
        Me.lstautocomplete.Location = New System.Drawing.Point(4, 50)
        Me.lstautocomplete.Name = "lstautocomplete"
        Me.lstautocomplete.Size = New System.Drawing.Size(120, 95)
        Me.lstautocomplete.TabIndex = 14
        Me.lstautocomplete.Visible = False
        '
        'cboAutoComplete
        '
        Me.cboAutoComplete.Location = New System.Drawing.Point(227, 28)
        Me.cboAutoComplete.Name = "cboAutoComplete"
        Me.cboAutoComplete.Size = New System.Drawing.Size(121, 21)
        Me.cboAutoComplete.TabIndex = 89
        Me.cboAutoComplete.Visible = False
        '
        'CmdSave
        '
        Me.CmdSave.Location = New System.Drawing.Point(148, 28)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(65, 23)
        Me.CmdSave.TabIndex = 90
        Me.CmdSave.Text = "&Save"
        Me.CmdSave.UseVisualStyleBackColor = True
        '
        'lblname
        '
        Me.lblname.AutoSize = True
        Me.lblname.Location = New System.Drawing.Point(376, 320)
        Me.lblname.Name = "lblname"
        Me.lblname.Size = New System.Drawing.Size(0, 13)
        Me.lblname.TabIndex = 91
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "aus.bmp")
        Me.ImageList1.Images.SetKeyName(1, "ban.bmp")
        Me.ImageList1.Images.SetKeyName(2, "can.bmp")
        Me.ImageList1.Images.SetKeyName(3, "eng.bmp")
        Me.ImageList1.Images.SetKeyName(4, "ind.bmp")
        Me.ImageList1.Images.SetKeyName(5, "ken.bmp")
        Me.ImageList1.Images.SetKeyName(6, "nam.bmp")
        Me.ImageList1.Images.SetKeyName(7, "ned.bmp")
        Me.ImageList1.Images.SetKeyName(8, "nzl.bmp")
        Me.ImageList1.Images.SetKeyName(9, "pak.bmp")
        Me.ImageList1.Images.SetKeyName(10, "saf.bmp")
        Me.ImageList1.Images.SetKeyName(11, "sco.bmp")
        Me.ImageList1.Images.SetKeyName(12, "srl.bmp")
        Me.ImageList1.Images.SetKeyName(13, "usa.bmp")
        Me.ImageList1.Images.SetKeyName(14, "win.bmp")
        Me.ImageList1.Images.SetKeyName(15, "zim.bmp")
        Me.ImageList1.Images.SetKeyName(16, "ireland.bmp")
        Me.ImageList1.Images.SetKeyName(17, "berm.bmp")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssopenfile})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 438)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(357, 22)
        Me.StatusStrip1.TabIndex = 92
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssopenfile
        '
        Me.tssopenfile.Name = "tssopenfile"
        Me.tssopenfile.Size = New System.Drawing.Size(0, 17)
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(357, 460)
        Me.Controls.Add(Me.lstautocomplete)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblname)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.cboAutoComplete)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.txtremainder5)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.txtremainder2)
        Me.Controls.Add(Me.txtremainder4)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.txtimportname)
        Me.Controls.Add(Me.txtremainder3)
        Me.Controls.Add(Me.txtunknown7)
        Me.Controls.Add(Me.txtunknown1)
        Me.Controls.Add(Me.txtunknown3)
        Me.Controls.Add(Me.txtremainder1)
        Me.Controls.Add(Me.txtunknown8)
        Me.Controls.Add(Me.cboPlayer)
        Me.Controls.Add(Me.txtunknown6)
        Me.Controls.Add(Me.txtunknown5)
        Me.Controls.Add(Me.txtunknown4)
        Me.Controls.Add(Me.txtunknown2)
        Me.Controls.Add(Me.txtunusedaccuracy)
        Me.Controls.Add(Me.txttestbox5)
        Me.Controls.Add(Me.tabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Player Editor07"
        Me.tabPage1.ResumeLayout(False)
        Me.tabPage1.PerformLayout()
        CType(Me.PicFace, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.updFace, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.updBat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabControl1.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        CType(Me.picbat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPage12.ResumeLayout(False)
        Me.groupBox4.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        CType(Me.updplayernumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox20.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.tkbresilience, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbbackfoot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbskill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbfrontfoot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbLegside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbAttack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbDefence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbOffside, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbConcentration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbStraight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.tkbflipper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbinswing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkboutswing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbaccuracy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbstamina, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbdiscipline, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.tkbarmball, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbspin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbbouncer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbseam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbgoogly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbslowerball, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.groupBox19.ResumeLayout(False)
        Me.groupBox19.PerformLayout()
        CType(Me.tkbcatching, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbaccuracy1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbspeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbagility, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbarmstrength, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.tabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        CType(Me.tkbscaleabilities, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.updvalue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
