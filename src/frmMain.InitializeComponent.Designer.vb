Imports System.IO
Imports System.ComponentModel

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	#Region " Windows Form Designer generated code "

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer. 
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.txtBatFifties = New System.Windows.Forms.TextBox
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.txtBatCatches = New System.Windows.Forms.TextBox
		Me.txtBowl5wi = New System.Windows.Forms.TextBox
		Me.txtBowlMaidens = New System.Windows.Forms.TextBox
		Me.label16 = New System.Windows.Forms.Label
		Me.lbloversballs = New System.Windows.Forms.Label
		Me.label19 = New System.Windows.Forms.Label
		Me.txtBowlBBIRuns = New System.Windows.Forms.TextBox
		Me.label21 = New System.Windows.Forms.Label
		Me.label12 = New System.Windows.Forms.Label
		Me.label14 = New System.Windows.Forms.Label
		Me.label20 = New System.Windows.Forms.Label
		Me.txtBatMatches = New System.Windows.Forms.TextBox
		Me.label18 = New System.Windows.Forms.Label
		Me.label15 = New System.Windows.Forms.Label
		Me.label17 = New System.Windows.Forms.Label
		Me.tabPage1 = New System.Windows.Forms.TabPage
		Me.showface = New System.Windows.Forms.ListBox
		Me.lstnsfacelist = New System.Windows.Forms.ListBox
		Me.lstscfacelist = New System.Windows.Forms.ListBox
		Me.lstFaceBigfile = New System.Windows.Forms.ListBox
		Me.Label62 = New System.Windows.Forms.Label
		Me.PicFace = New System.Windows.Forms.PictureBox
		Me.GroupBox18 = New System.Windows.Forms.GroupBox
		Me.rbncpno = New System.Windows.Forms.RadioButton
		Me.rbncpyes = New System.Windows.Forms.RadioButton
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.lstfaceid = New System.Windows.Forms.ListBox
		Me.updFace = New System.Windows.Forms.NumericUpDown
		Me.txtPlayerID = New System.Windows.Forms.TextBox
		Me.label2 = New System.Windows.Forms.Label
		Me.GroupBox5 = New System.Windows.Forms.GroupBox
		Me.sunscreamc = New System.Windows.Forms.CheckBox
		Me.rbnNeither = New System.Windows.Forms.RadioButton
		Me.rbnGenericFace = New System.Windows.Forms.RadioButton
		Me.rbnUniqueFace = New System.Windows.Forms.RadioButton
		Me.cbocpskin = New System.Windows.Forms.ComboBox
		Me.lstBat = New System.Windows.Forms.ListBox
		Me.updBat = New System.Windows.Forms.NumericUpDown
		Me.label11 = New System.Windows.Forms.Label
		Me.label10 = New System.Windows.Forms.Label
		Me.label13 = New System.Windows.Forms.Label
		Me.tabControl1 = New System.Windows.Forms.TabControl
		Me.TabPage7 = New System.Windows.Forms.TabPage
		Me.GroupBox8 = New System.Windows.Forms.GroupBox
		Me.Label56 = New System.Windows.Forms.Label
		Me.cbobowlstyle = New System.Windows.Forms.ComboBox
		Me.cbobowltype = New System.Windows.Forms.ComboBox
		Me.Label55 = New System.Windows.Forms.Label
		Me.GroupBox9 = New System.Windows.Forms.GroupBox
		Me.cbobathand = New System.Windows.Forms.ComboBox
		Me.cbofieldhand = New System.Windows.Forms.ComboBox
		Me.Label60 = New System.Windows.Forms.Label
		Me.Label59 = New System.Windows.Forms.Label
		Me.cbofieldsecondary = New System.Windows.Forms.ComboBox
		Me.cbofieldprimary = New System.Windows.Forms.ComboBox
		Me.Label58 = New System.Windows.Forms.Label
		Me.Label57 = New System.Windows.Forms.Label
		Me.GroupBox6 = New System.Windows.Forms.GroupBox
		Me.txtplayernametoedit = New System.Windows.Forms.TextBox
		Me.txtdobmonth = New System.Windows.Forms.TextBox
		Me.cboplayertype = New System.Windows.Forms.ComboBox
		Me.txtdobyear = New System.Windows.Forms.TextBox
		Me.cbonationality = New System.Windows.Forms.ComboBox
		Me.txtdobday = New System.Windows.Forms.TextBox
		Me.Label51 = New System.Windows.Forms.Label
		Me.cbocommentary = New System.Windows.Forms.ComboBox
		Me.Label49 = New System.Windows.Forms.Label
		Me.Label50 = New System.Windows.Forms.Label
		Me.Label48 = New System.Windows.Forms.Label
		Me.Label52 = New System.Windows.Forms.Label
		Me.GroupBox7 = New System.Windows.Forms.GroupBox
		Me.Label53 = New System.Windows.Forms.Label
		Me.Label54 = New System.Windows.Forms.Label
		Me.cbobatstyle = New System.Windows.Forms.ComboBox
		Me.cbobatpos = New System.Windows.Forms.ComboBox
		Me.TabPage11 = New System.Windows.Forms.TabPage
		Me.lstbatfsh = New System.Windows.Forms.ListBox
		Me.Label63 = New System.Windows.Forms.Label
		Me.picbat = New System.Windows.Forms.PictureBox
		Me.tabPage12 = New System.Windows.Forms.TabPage
		Me.groupBox4 = New System.Windows.Forms.GroupBox
		Me.radioButton4 = New System.Windows.Forms.RadioButton
		Me.radioButton3 = New System.Windows.Forms.RadioButton
		Me.radioButton2 = New System.Windows.Forms.RadioButton
		Me.radioButton1 = New System.Windows.Forms.RadioButton
		Me.GroupBox17 = New System.Windows.Forms.GroupBox
		Me.chktowel = New System.Windows.Forms.CheckBox
		Me.chksuncream = New System.Windows.Forms.CheckBox
		Me.chkwristband = New System.Windows.Forms.CheckBox
		Me.chkshades = New System.Windows.Forms.CheckBox
		Me.cboheadwear = New System.Windows.Forms.ComboBox
		Me.TabPage10 = New System.Windows.Forms.TabPage
		Me.btnteamimport = New System.Windows.Forms.Button
		Me.btnteamexport = New System.Windows.Forms.Button
		Me.textBox9 = New System.Windows.Forms.TextBox
		Me.textBox8 = New System.Windows.Forms.TextBox
		Me.textBox7 = New System.Windows.Forms.TextBox
		Me.cbocaptain = New System.Windows.Forms.ComboBox
		Me.updplayernumber = New System.Windows.Forms.NumericUpDown
		Me.lstplayernumbers = New System.Windows.Forms.ListBox
		Me.Label65 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.lstteamplayerids = New System.Windows.Forms.ListBox
		Me.lblsquadnumber = New System.Windows.Forms.Label
		Me.cboplayerid = New System.Windows.Forms.ComboBox
		Me.btndown = New System.Windows.Forms.Button
		Me.btnup = New System.Windows.Forms.Button
		Me.btnout = New System.Windows.Forms.Button
		Me.btnin = New System.Windows.Forms.Button
		Me.lstteamplayers = New System.Windows.Forms.ListBox
		Me.cboteams = New System.Windows.Forms.ComboBox
		Me.groupBox20 = New System.Windows.Forms.GroupBox
		Me.Other = New System.Windows.Forms.RadioButton
		Me.engcounty = New System.Windows.Forms.RadioButton
		Me.ausstate = New System.Windows.Forms.RadioButton
		Me.international = New System.Windows.Forms.RadioButton
		Me.TabPage4 = New System.Windows.Forms.TabPage
		Me.label27 = New System.Windows.Forms.Label
		Me.lblfrontfoot = New System.Windows.Forms.Label
		Me.lblresilience = New System.Windows.Forms.Label
		Me.label30 = New System.Windows.Forms.Label
		Me.label26 = New System.Windows.Forms.Label
		Me.lblskill = New System.Windows.Forms.Label
		Me.label29 = New System.Windows.Forms.Label
		Me.label28 = New System.Windows.Forms.Label
		Me.lblbackfoot = New System.Windows.Forms.Label
		Me.tkbresilience = New System.Windows.Forms.TrackBar
		Me.tkbbackfoot = New System.Windows.Forms.TrackBar
		Me.tkbskill = New System.Windows.Forms.TrackBar
		Me.lblstraight = New System.Windows.Forms.Label
		Me.tkbfrontfoot = New System.Windows.Forms.TrackBar
		Me.lbllegside = New System.Windows.Forms.Label
		Me.lblOffside = New System.Windows.Forms.Label
		Me.lblDefence = New System.Windows.Forms.Label
		Me.lblattack = New System.Windows.Forms.Label
		Me.lblconc = New System.Windows.Forms.Label
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label24 = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.tkbLegside = New System.Windows.Forms.TrackBar
		Me.tkbAttack = New System.Windows.Forms.TrackBar
		Me.tkbDefence = New System.Windows.Forms.TrackBar
		Me.tkbOffside = New System.Windows.Forms.TrackBar
		Me.tkbConcentration = New System.Windows.Forms.TrackBar
		Me.tkbStraight = New System.Windows.Forms.TrackBar
		Me.TabPage5 = New System.Windows.Forms.TabPage
		Me.lblarmball = New System.Windows.Forms.Label
		Me.lblbouncer = New System.Windows.Forms.Label
		Me.lblgoogly = New System.Windows.Forms.Label
		Me.lblslowerball = New System.Windows.Forms.Label
		Me.lblflipper = New System.Windows.Forms.Label
		Me.lbloutswing = New System.Windows.Forms.Label
		Me.Label42 = New System.Windows.Forms.Label
		Me.lblinswing = New System.Windows.Forms.Label
		Me.lblspin = New System.Windows.Forms.Label
		Me.Label41 = New System.Windows.Forms.Label
		Me.lblseam = New System.Windows.Forms.Label
		Me.Label40 = New System.Windows.Forms.Label
		Me.lblstamina = New System.Windows.Forms.Label
		Me.tkbflipper = New System.Windows.Forms.TrackBar
		Me.lbldiscipline = New System.Windows.Forms.Label
		Me.Label39 = New System.Windows.Forms.Label
		Me.lblaccuracy = New System.Windows.Forms.Label
		Me.Label38 = New System.Windows.Forms.Label
		Me.Label37 = New System.Windows.Forms.Label
		Me.Label36 = New System.Windows.Forms.Label
		Me.tkbinswing = New System.Windows.Forms.TrackBar
		Me.tkboutswing = New System.Windows.Forms.TrackBar
		Me.Label35 = New System.Windows.Forms.Label
		Me.Label34 = New System.Windows.Forms.Label
		Me.Label33 = New System.Windows.Forms.Label
		Me.Label32 = New System.Windows.Forms.Label
		Me.Label31 = New System.Windows.Forms.Label
		Me.tkbaccuracy = New System.Windows.Forms.TrackBar
		Me.tkbstamina = New System.Windows.Forms.TrackBar
		Me.tkbdiscipline = New System.Windows.Forms.TrackBar
		Me.GroupBox10 = New System.Windows.Forms.GroupBox
		Me.lblbowldelivery8 = New System.Windows.Forms.Label
		Me.lblbowldelivery6 = New System.Windows.Forms.Label
		Me.lblbowldelivery7 = New System.Windows.Forms.Label
		Me.lblbowldelivery1 = New System.Windows.Forms.Label
		Me.lblbowldelivery2 = New System.Windows.Forms.Label
		Me.lblbowldelivery3 = New System.Windows.Forms.Label
		Me.lblbowldelivery5 = New System.Windows.Forms.Label
		Me.lblbowldelivery4 = New System.Windows.Forms.Label
		Me.chkbowldelivery8 = New System.Windows.Forms.CheckBox
		Me.chkbowldelivery7 = New System.Windows.Forms.CheckBox
		Me.chkbowldelivery5 = New System.Windows.Forms.CheckBox
		Me.chkbowldelivery4 = New System.Windows.Forms.CheckBox
		Me.chkbowldelivery6 = New System.Windows.Forms.CheckBox
		Me.chkbowldelivery3 = New System.Windows.Forms.CheckBox
		Me.chkbowldelivery2 = New System.Windows.Forms.CheckBox
		Me.chkbowldelivery1 = New System.Windows.Forms.CheckBox
		Me.tkbarmball = New System.Windows.Forms.TrackBar
		Me.tkbspin = New System.Windows.Forms.TrackBar
		Me.tkbbouncer = New System.Windows.Forms.TrackBar
		Me.tkbseam = New System.Windows.Forms.TrackBar
		Me.tkbgoogly = New System.Windows.Forms.TrackBar
		Me.tkbslowerball = New System.Windows.Forms.TrackBar
		Me.TabPage6 = New System.Windows.Forms.TabPage
		Me.groupBox19 = New System.Windows.Forms.GroupBox
		Me.Label47 = New System.Windows.Forms.Label
		Me.Label46 = New System.Windows.Forms.Label
		Me.Label45 = New System.Windows.Forms.Label
		Me.tkbcatching = New System.Windows.Forms.TrackBar
		Me.lblarmstrength = New System.Windows.Forms.Label
		Me.tkbaccuracy1 = New System.Windows.Forms.TrackBar
		Me.tkbspeed = New System.Windows.Forms.TrackBar
		Me.tkbagility = New System.Windows.Forms.TrackBar
		Me.tkbarmstrength = New System.Windows.Forms.TrackBar
		Me.Label44 = New System.Windows.Forms.Label
		Me.Label43 = New System.Windows.Forms.Label
		Me.lblspeed = New System.Windows.Forms.Label
		Me.lblcatching = New System.Windows.Forms.Label
		Me.lblaccuracy1 = New System.Windows.Forms.Label
		Me.lblagility = New System.Windows.Forms.Label
		Me.GroupBox11 = New System.Windows.Forms.GroupBox
		Me.chkbullet = New System.Windows.Forms.CheckBox
		Me.chkvelcro = New System.Windows.Forms.CheckBox
		Me.chkacrobat = New System.Windows.Forms.CheckBox
		Me.TabPage8 = New System.Windows.Forms.TabPage
		Me.GroupBox13 = New System.Windows.Forms.GroupBox
		Me.chkwkoutsideoff = New System.Windows.Forms.CheckBox
		Me.chkwkshortball = New System.Windows.Forms.CheckBox
		Me.chkwkyorker = New System.Windows.Forms.CheckBox
		Me.chkwkgoogly = New System.Windows.Forms.CheckBox
		Me.chkwkhookshot = New System.Windows.Forms.CheckBox
		Me.chkwkconc = New System.Windows.Forms.CheckBox
		Me.chkwkslowerball = New System.Windows.Forms.CheckBox
		Me.chkwksweep = New System.Windows.Forms.CheckBox
		Me.GroupBox12 = New System.Windows.Forms.GroupBox
		Me.chkhook = New System.Windows.Forms.CheckBox
		Me.chkcoverdrive = New System.Windows.Forms.CheckBox
		Me.chksweep = New System.Windows.Forms.CheckBox
		Me.chksquarecut = New System.Windows.Forms.CheckBox
		Me.chkbfondrive = New System.Windows.Forms.CheckBox
		Me.chksquaredrive = New System.Windows.Forms.CheckBox
		Me.chkglanceoffhips = New System.Windows.Forms.CheckBox
		Me.chkstraightdrive = New System.Windows.Forms.CheckBox
		Me.chkpull = New System.Windows.Forms.CheckBox
		Me.chkbfcoverdrive = New System.Windows.Forms.CheckBox
		Me.chklegglance = New System.Windows.Forms.CheckBox
		Me.chkbfstraightdrive = New System.Windows.Forms.CheckBox
		Me.chkondrive = New System.Windows.Forms.CheckBox
		Me.tabPage2 = New System.Windows.Forms.TabPage
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.txtBowlOvers = New System.Windows.Forms.TextBox
		Me.txtBowlWickets = New System.Windows.Forms.TextBox
		Me.txtBowlAverage = New System.Windows.Forms.TextBox
		Me.txtBowlRunsConceded = New System.Windows.Forms.TextBox
		Me.txtBowlEconomy = New System.Windows.Forms.TextBox
		Me.label6 = New System.Windows.Forms.Label
		Me.txtBowlSR = New System.Windows.Forms.TextBox
		Me.label7 = New System.Windows.Forms.Label
		Me.label8 = New System.Windows.Forms.Label
		Me.txtBowlBBIWickets = New System.Windows.Forms.TextBox
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.txtBatNotOuts = New System.Windows.Forms.TextBox
		Me.label3 = New System.Windows.Forms.Label
		Me.txtBatInnings = New System.Windows.Forms.TextBox
		Me.txtBatRunsScored = New System.Windows.Forms.TextBox
		Me.label4 = New System.Windows.Forms.Label
		Me.label9 = New System.Windows.Forms.Label
		Me.txtBatHighScore = New System.Windows.Forms.TextBox
		Me.txtBatAverage = New System.Windows.Forms.TextBox
		Me.txtBatHundreds = New System.Windows.Forms.TextBox
		Me.cboStatisticsMode = New System.Windows.Forms.ComboBox
		Me.TabPage9 = New System.Windows.Forms.TabPage
		Me.GroupBox16 = New System.Windows.Forms.GroupBox
		Me.chkonedayexpert = New System.Windows.Forms.CheckBox
		Me.chkinjuryfree = New System.Windows.Forms.CheckBox
		Me.chktalisman = New System.Windows.Forms.CheckBox
		Me.GroupBox15 = New System.Windows.Forms.GroupBox
		Me.chktrickster = New System.Windows.Forms.CheckBox
		Me.chkworkhorse = New System.Windows.Forms.CheckBox
		Me.chkpartnershipbreaker = New System.Windows.Forms.CheckBox
		Me.chkstrikebowler = New System.Windows.Forms.CheckBox
		Me.chkmiser = New System.Windows.Forms.CheckBox
		Me.GroupBox14 = New System.Windows.Forms.GroupBox
		Me.chkdefwall = New System.Windows.Forms.CheckBox
		Me.chkslogger = New System.Windows.Forms.CheckBox
		Me.chkdriver = New System.Windows.Forms.CheckBox
		Me.chkspinexpert = New System.Windows.Forms.CheckBox
		Me.chkdemonhooker = New System.Windows.Forms.CheckBox
		Me.TabPage3 = New System.Windows.Forms.TabPage
		Me.Label61 = New System.Windows.Forms.Label
		Me.txtPlayer = New System.Windows.Forms.TextBox
		Me.lstplayers = New System.Windows.Forms.ListBox
		Me.cmdexportplayer = New System.Windows.Forms.Button
		Me.cmdimportplayer = New System.Windows.Forms.Button
		Me.TabPage13 = New System.Windows.Forms.TabPage
		Me.lblscaleabilities = New System.Windows.Forms.Label
		Me.Label64 = New System.Windows.Forms.Label
		Me.cboattribute = New System.Windows.Forms.ComboBox
		Me.tkbscaleabilities = New System.Windows.Forms.TrackBar
		Me.txtpath = New System.Windows.Forms.TextBox
		Me.cbochoice = New System.Windows.Forms.ComboBox
		Me.updvalue = New System.Windows.Forms.NumericUpDown
		Me.lstmasterlist = New System.Windows.Forms.ListBox
		Me.cbofilterids = New System.Windows.Forms.ComboBox
		Me.txtremainder5 = New System.Windows.Forms.TextBox
		Me.txtremainder4 = New System.Windows.Forms.TextBox
		Me.txtremainder3 = New System.Windows.Forms.TextBox
		Me.txtremainder2 = New System.Windows.Forms.TextBox
		Me.txtremainder1 = New System.Windows.Forms.TextBox
		Me.txtunknown8 = New System.Windows.Forms.TextBox
		Me.txttestbox5 = New System.Windows.Forms.TextBox
		Me.txtunusedaccuracy = New System.Windows.Forms.TextBox
		Me.txtunknown7 = New System.Windows.Forms.TextBox
		Me.txtunknown6 = New System.Windows.Forms.TextBox
		Me.txtunknown5 = New System.Windows.Forms.TextBox
		Me.txtunknown4 = New System.Windows.Forms.TextBox
		Me.txtunknown2 = New System.Windows.Forms.TextBox
		Me.txtunknown1 = New System.Windows.Forms.TextBox
		Me.txtunknown3 = New System.Windows.Forms.TextBox
		Me.cboPlayer = New System.Windows.Forms.ComboBox
		Me.txtimportname = New System.Windows.Forms.TextBox
		Me.TextBox2 = New System.Windows.Forms.TextBox
		Me.TextBox3 = New System.Windows.Forms.TextBox
		Me.TextBox4 = New System.Windows.Forms.TextBox
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
		Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton
		Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
		Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
		Me.btnsettings = New System.Windows.Forms.ToolStripButton
		Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
		Me.CheckUpdateToolStripButton = New System.Windows.Forms.ToolStripButton
		Me.LaunchReadMe = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.AboutToolStripButton = New System.Windows.Forms.ToolStripButton
		Me.lstautocomplete = New System.Windows.Forms.ListBox
		Me.cboAutoComplete = New System.Windows.Forms.ComboBox
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
		Me.CmdSave = New System.Windows.Forms.Button
		Me.lblname = New System.Windows.Forms.Label
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
		Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
		Me.tssopenfile = New System.Windows.Forms.ToolStripStatusLabel
		Me.ttpabilityscaler = New System.Windows.Forms.ToolTip(Me.components)
		Me.tabPage1.SuspendLayout()
		CType(Me.PicFace, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox18.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		CType(Me.updFace, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox5.SuspendLayout()
		CType(Me.updBat, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tabControl1.SuspendLayout()
		Me.TabPage7.SuspendLayout()
		Me.GroupBox8.SuspendLayout()
		Me.GroupBox9.SuspendLayout()
		Me.GroupBox6.SuspendLayout()
		Me.GroupBox7.SuspendLayout()
		Me.TabPage11.SuspendLayout()
		CType(Me.picbat, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tabPage12.SuspendLayout()
		Me.groupBox4.SuspendLayout()
		Me.GroupBox17.SuspendLayout()
		Me.TabPage10.SuspendLayout()
		CType(Me.updplayernumber, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.groupBox20.SuspendLayout()
		Me.TabPage4.SuspendLayout()
		CType(Me.tkbresilience, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbbackfoot, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbskill, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbfrontfoot, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbLegside, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbAttack, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbDefence, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbOffside, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbConcentration, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbStraight, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage5.SuspendLayout()
		CType(Me.tkbflipper, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbinswing, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkboutswing, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbaccuracy, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbstamina, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbdiscipline, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox10.SuspendLayout()
		CType(Me.tkbarmball, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbspin, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbbouncer, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbseam, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbgoogly, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbslowerball, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage6.SuspendLayout()
		Me.groupBox19.SuspendLayout()
		CType(Me.tkbcatching, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbaccuracy1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbspeed, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbagility, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tkbarmstrength, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox11.SuspendLayout()
		Me.TabPage8.SuspendLayout()
		Me.GroupBox13.SuspendLayout()
		Me.GroupBox12.SuspendLayout()
		Me.tabPage2.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.TabPage9.SuspendLayout()
		Me.GroupBox16.SuspendLayout()
		Me.GroupBox15.SuspendLayout()
		Me.GroupBox14.SuspendLayout()
		Me.TabPage3.SuspendLayout()
		Me.TabPage13.SuspendLayout()
		CType(Me.tkbscaleabilities, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.updvalue, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ToolStrip1.SuspendLayout()
		Me.StatusStrip1.SuspendLayout()
		Me.SuspendLayout()
		' 
		' txtBatFifties
		' 
		Me.txtBatFifties.Location = New System.Drawing.Point(76, 163)
		Me.txtBatFifties.Name = "txtBatFifties"
		Me.txtBatFifties.Size = New System.Drawing.Size(48, 20)
		Me.txtBatFifties.TabIndex = 23
		' 
		' OpenFileDialog1
		' 
		Me.OpenFileDialog1.DefaultExt = "*.cdf"
		' 
		' txtBatCatches
		' 
		Me.txtBatCatches.Location = New System.Drawing.Point(76, 211)
		Me.txtBatCatches.Name = "txtBatCatches"
		Me.txtBatCatches.Size = New System.Drawing.Size(48, 20)
		Me.txtBatCatches.TabIndex = 25
		' 
		' txtBowl5wi
		' 
		Me.txtBowl5wi.Location = New System.Drawing.Point(65, 163)
		Me.txtBowl5wi.Name = "txtBowl5wi"
		Me.txtBowl5wi.Size = New System.Drawing.Size(48, 20)
		Me.txtBowl5wi.TabIndex = 33
		' 
		' txtBowlMaidens
		' 
		Me.txtBowlMaidens.Location = New System.Drawing.Point(65, 43)
		Me.txtBowlMaidens.Name = "txtBowlMaidens"
		Me.txtBowlMaidens.Size = New System.Drawing.Size(48, 20)
		Me.txtBowlMaidens.TabIndex = 27
		' 
		' label16
		' 
		Me.label16.Location = New System.Drawing.Point(83, 142)
		Me.label16.Name = "label16"
		Me.label16.Size = New System.Drawing.Size(8, 15)
		Me.label16.TabIndex = 45
		Me.label16.Text = "/"
		' 
		' lbloversballs
		' 
		Me.lbloversballs.Location = New System.Drawing.Point(9, 19)
		Me.lbloversballs.Name = "lbloversballs"
		Me.lbloversballs.Size = New System.Drawing.Size(40, 16)
		Me.lbloversballs.TabIndex = 26
		Me.lbloversballs.Text = "Overs"
		' 
		' label19
		' 
		Me.label19.Location = New System.Drawing.Point(9, 211)
		Me.label19.Name = "label19"
		Me.label19.Size = New System.Drawing.Size(100, 23)
		Me.label19.TabIndex = 50
		Me.label19.Text = "Economy"
		' 
		' txtBowlBBIRuns
		' 
		Me.txtBowlBBIRuns.Location = New System.Drawing.Point(97, 139)
		Me.txtBowlBBIRuns.Name = "txtBowlBBIRuns"
		Me.txtBowlBBIRuns.Size = New System.Drawing.Size(24, 20)
		Me.txtBowlBBIRuns.TabIndex = 32
		' 
		' label21
		' 
		Me.label21.Location = New System.Drawing.Point(9, 115)
		Me.label21.Name = "label21"
		Me.label21.Size = New System.Drawing.Size(48, 23)
		Me.label21.TabIndex = 53
		Me.label21.Text = "Average"
		' 
		' label12
		' 
		Me.label12.Location = New System.Drawing.Point(4, 139)
		Me.label12.Name = "label12"
		Me.label12.Size = New System.Drawing.Size(48, 23)
		Me.label12.TabIndex = 39
		Me.label12.Text = "Average"
		' 
		' label14
		' 
		Me.label14.Location = New System.Drawing.Point(4, 187)
		Me.label14.Name = "label14"
		Me.label14.Size = New System.Drawing.Size(32, 16)
		Me.label14.TabIndex = 41
		Me.label14.Text = "100's"
		' 
		' label20
		' 
		Me.label20.Location = New System.Drawing.Point(4, 211)
		Me.label20.Name = "label20"
		Me.label20.Size = New System.Drawing.Size(48, 23)
		Me.label20.TabIndex = 52
		Me.label20.Text = "Catches"
		' 
		' txtBatMatches
		' 
		Me.txtBatMatches.Location = New System.Drawing.Point(76, 19)
		Me.txtBatMatches.Name = "txtBatMatches"
		Me.txtBatMatches.Size = New System.Drawing.Size(48, 20)
		Me.txtBatMatches.TabIndex = 17
		' 
		' label18
		' 
		Me.label18.Location = New System.Drawing.Point(9, 187)
		Me.label18.Name = "label18"
		Me.label18.Size = New System.Drawing.Size(32, 23)
		Me.label18.TabIndex = 48
		Me.label18.Text = "S/R"
		' 
		' label15
		' 
		Me.label15.Location = New System.Drawing.Point(9, 139)
		Me.label15.Name = "label15"
		Me.label15.Size = New System.Drawing.Size(24, 23)
		Me.label15.TabIndex = 42
		Me.label15.Text = "BBI"
		' 
		' label17
		' 
		Me.label17.Location = New System.Drawing.Point(9, 163)
		Me.label17.Name = "label17"
		Me.label17.Size = New System.Drawing.Size(24, 23)
		Me.label17.TabIndex = 46
		Me.label17.Text = "5wi"
		' 
		' tabPage1
		' 
		Me.tabPage1.Controls.Add(Me.showface)
		Me.tabPage1.Controls.Add(Me.lstnsfacelist)
		Me.tabPage1.Controls.Add(Me.lstscfacelist)
		Me.tabPage1.Controls.Add(Me.lstFaceBigfile)
		Me.tabPage1.Controls.Add(Me.Label62)
		Me.tabPage1.Controls.Add(Me.PicFace)
		Me.tabPage1.Controls.Add(Me.GroupBox18)
		Me.tabPage1.Controls.Add(Me.GroupBox3)
		Me.tabPage1.Controls.Add(Me.label2)
		Me.tabPage1.Controls.Add(Me.GroupBox5)
		Me.tabPage1.Location = New System.Drawing.Point(4, 58)
		Me.tabPage1.Name = "tabPage1"
		Me.tabPage1.Size = New System.Drawing.Size(349, 316)
		Me.tabPage1.TabIndex = 0
		Me.tabPage1.Text = "Player Face"
		Me.tabPage1.UseVisualStyleBackColor = True
		' 
		' showface
		' 
		Me.showface.FormattingEnabled = True
		Me.showface.Location = New System.Drawing.Point(78, 291)
		Me.showface.Name = "showface"
		Me.showface.Size = New System.Drawing.Size(265, 17)
		Me.showface.TabIndex = 24
		' 
		' lstnsfacelist
		' 
		Me.lstnsfacelist.FormattingEnabled = True
		Me.lstnsfacelist.Location = New System.Drawing.Point(429, 152)
		Me.lstnsfacelist.Name = "lstnsfacelist"
		Me.lstnsfacelist.Size = New System.Drawing.Size(43, 17)
		Me.lstnsfacelist.TabIndex = 29
		Me.lstnsfacelist.Visible = False
		' 
		' lstscfacelist
		' 
		Me.lstscfacelist.FormattingEnabled = True
		Me.lstscfacelist.Location = New System.Drawing.Point(369, 152)
		Me.lstscfacelist.Name = "lstscfacelist"
		Me.lstscfacelist.Size = New System.Drawing.Size(43, 17)
		Me.lstscfacelist.TabIndex = 28
		Me.lstscfacelist.Visible = False
		' 
		' lstFaceBigfile
		' 
		Me.lstFaceBigfile.FormattingEnabled = True
		Me.lstFaceBigfile.Location = New System.Drawing.Point(76, 291)
		Me.lstFaceBigfile.Name = "lstFaceBigfile"
		Me.lstFaceBigfile.Size = New System.Drawing.Size(265, 17)
		Me.lstFaceBigfile.TabIndex = 26
		Me.lstFaceBigfile.Visible = False
		' 
		' Label62
		' 
		Me.Label62.AutoSize = True
		Me.Label62.Location = New System.Drawing.Point(5, 292)
		Me.Label62.Name = "Label62"
		Me.Label62.Size = New System.Drawing.Size(72, 13)
		Me.Label62.TabIndex = 25
		Me.Label62.Text = ".big file name:"
		' 
		' PicFace
		' 
		Me.PicFace.Location = New System.Drawing.Point(144, 15)
		Me.PicFace.Name = "PicFace"
		Me.PicFace.Size = New System.Drawing.Size(196, 175)
		Me.PicFace.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PicFace.TabIndex = 23
		Me.PicFace.TabStop = False
		' 
		' GroupBox18
		' 
		Me.GroupBox18.Controls.Add(Me.rbncpno)
		Me.GroupBox18.Controls.Add(Me.rbncpyes)
		Me.GroupBox18.Location = New System.Drawing.Point(9, 32)
		Me.GroupBox18.Name = "GroupBox18"
		Me.GroupBox18.Size = New System.Drawing.Size(120, 42)
		Me.GroupBox18.TabIndex = 22
		Me.GroupBox18.TabStop = False
		Me.GroupBox18.Text = "Created Player"
		' 
		' rbncpno
		' 
		Me.rbncpno.AutoSize = True
		Me.rbncpno.Location = New System.Drawing.Point(55, 19)
		Me.rbncpno.Name = "rbncpno"
		Me.rbncpno.Size = New System.Drawing.Size(39, 17)
		Me.rbncpno.TabIndex = 23
		Me.rbncpno.TabStop = True
		Me.rbncpno.Text = "No"
		Me.rbncpno.UseVisualStyleBackColor = True
		' 
		' rbncpyes
		' 
		Me.rbncpyes.AutoSize = True
		Me.rbncpyes.Location = New System.Drawing.Point(6, 19)
		Me.rbncpyes.Name = "rbncpyes"
		Me.rbncpyes.Size = New System.Drawing.Size(43, 17)
		Me.rbncpyes.TabIndex = 23
		Me.rbncpyes.TabStop = True
		Me.rbncpyes.Text = "Yes"
		Me.rbncpyes.UseVisualStyleBackColor = True
		' 
		' GroupBox3
		' 
		Me.GroupBox3.Controls.Add(Me.lstfaceid)
		Me.GroupBox3.Controls.Add(Me.updFace)
		Me.GroupBox3.Controls.Add(Me.txtPlayerID)
		Me.GroupBox3.Location = New System.Drawing.Point(9, 87)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(120, 96)
		Me.GroupBox3.TabIndex = 15
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "Player ID && Face ID"
		' 
		' lstfaceid
		' 
		Me.lstfaceid.FormattingEnabled = True
		Me.lstfaceid.Location = New System.Drawing.Point(76, 28)
		Me.lstfaceid.Name = "lstfaceid"
		Me.lstfaceid.Size = New System.Drawing.Size(43, 17)
		Me.lstfaceid.TabIndex = 27
		Me.lstfaceid.Visible = False
		' 
		' updFace
		' 
		Me.updFace.Location = New System.Drawing.Point(23, 61)
		Me.updFace.Maximum = New System.Decimal(New Integer() {65535, 0, 0, 0})
		Me.updFace.Name = "updFace"
		Me.updFace.Size = New System.Drawing.Size(76, 20)
		Me.updFace.TabIndex = 12
		' 
		' txtPlayerID
		' 
		Me.txtPlayerID.Location = New System.Drawing.Point(29, 28)
		Me.txtPlayerID.Name = "txtPlayerID"
		Me.txtPlayerID.ReadOnly = True
		Me.txtPlayerID.Size = New System.Drawing.Size(64, 20)
		Me.txtPlayerID.TabIndex = 11
		' 
		' label2
		' 
		Me.label2.Location = New System.Drawing.Point(152, -16)
		Me.label2.Name = "label2"
		Me.label2.Size = New System.Drawing.Size(192, 16)
		Me.label2.TabIndex = 14
		Me.label2.Text = "label2"
		' 
		' GroupBox5
		' 
		Me.GroupBox5.Controls.Add(Me.sunscreamc)
		Me.GroupBox5.Controls.Add(Me.rbnNeither)
		Me.GroupBox5.Controls.Add(Me.rbnGenericFace)
		Me.GroupBox5.Controls.Add(Me.rbnUniqueFace)
		Me.GroupBox5.Controls.Add(Me.cbocpskin)
		Me.GroupBox5.Location = New System.Drawing.Point(8, 197)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Size = New System.Drawing.Size(323, 86)
		Me.GroupBox5.TabIndex = 20
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "Set Unique or Generic Face"
		' 
		' sunscreamc
		' 
		Me.sunscreamc.Location = New System.Drawing.Point(190, 50)
		Me.sunscreamc.Name = "sunscreamc"
		Me.sunscreamc.Size = New System.Drawing.Size(99, 17)
		Me.sunscreamc.TabIndex = 23
		Me.sunscreamc.Text = "Suncream"
		Me.sunscreamc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.sunscreamc.UseVisualStyleBackColor = True
		Me.sunscreamc.Visible = False
		AddHandler Me.sunscreamc.CheckedChanged, AddressOf Me.SunscreamcCheckedChanged
		' 
		' rbnNeither
		' 
		Me.rbnNeither.AutoSize = True
		Me.rbnNeither.Location = New System.Drawing.Point(22, 61)
		Me.rbnNeither.Name = "rbnNeither"
		Me.rbnNeither.Size = New System.Drawing.Size(101, 17)
		Me.rbnNeither.TabIndex = 22
		Me.rbnNeither.TabStop = True
		Me.rbnNeither.Text = "Leave the same"
		Me.rbnNeither.UseVisualStyleBackColor = True
		' 
		' rbnGenericFace
		' 
		Me.rbnGenericFace.AutoSize = True
		Me.rbnGenericFace.Location = New System.Drawing.Point(22, 38)
		Me.rbnGenericFace.Name = "rbnGenericFace"
		Me.rbnGenericFace.Size = New System.Drawing.Size(108, 17)
		Me.rbnGenericFace.TabIndex = 21
		Me.rbnGenericFace.TabStop = True
		Me.rbnGenericFace.Text = "Set Generic Face"
		Me.rbnGenericFace.UseVisualStyleBackColor = True
		' 
		' rbnUniqueFace
		' 
		Me.rbnUniqueFace.AutoSize = True
		Me.rbnUniqueFace.Location = New System.Drawing.Point(22, 16)
		Me.rbnUniqueFace.Name = "rbnUniqueFace"
		Me.rbnUniqueFace.Size = New System.Drawing.Size(105, 17)
		Me.rbnUniqueFace.TabIndex = 21
		Me.rbnUniqueFace.TabStop = True
		Me.rbnUniqueFace.Text = "Set Unique Face"
		Me.rbnUniqueFace.UseVisualStyleBackColor = True
		' 
		' cbocpskin
		' 
		Me.cbocpskin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbocpskin.FormattingEnabled = True
		Me.cbocpskin.Items.AddRange(New Object() { "White Skin", "Asian Skin", "Dark Skin" })
		Me.cbocpskin.Location = New System.Drawing.Point(179, 23)
		Me.cbocpskin.Name = "cbocpskin"
		Me.cbocpskin.Size = New System.Drawing.Size(122, 21)
		Me.cbocpskin.TabIndex = 19
		Me.cbocpskin.Visible = False
		' 
		' lstBat
		' 
		Me.lstBat.Location = New System.Drawing.Point(186, 8)
		Me.lstBat.Name = "lstBat"
		Me.lstBat.Size = New System.Drawing.Size(155, 264)
		Me.lstBat.TabIndex = 7
		' 
		' updBat
		' 
		Me.updBat.Location = New System.Drawing.Point(303, 283)
		Me.updBat.Maximum = New System.Decimal(New Integer() {255, 0, 0, 0})
		Me.updBat.Name = "updBat"
		Me.updBat.Size = New System.Drawing.Size(42, 20)
		Me.updBat.TabIndex = 6
		AddHandler Me.updBat.ValueChanged, AddressOf Me.updBat_ValueChanged
		' 
		' label11
		' 
		Me.label11.Location = New System.Drawing.Point(4, 115)
		Me.label11.Name = "label11"
		Me.label11.Size = New System.Drawing.Size(64, 23)
		Me.label11.TabIndex = 38
		Me.label11.Text = "High Score"
		' 
		' label10
		' 
		Me.label10.Location = New System.Drawing.Point(4, 91)
		Me.label10.Name = "label10"
		Me.label10.Size = New System.Drawing.Size(40, 23)
		Me.label10.TabIndex = 33
		Me.label10.Text = "Runs"
		' 
		' label13
		' 
		Me.label13.Location = New System.Drawing.Point(4, 163)
		Me.label13.Name = "label13"
		Me.label13.Size = New System.Drawing.Size(32, 16)
		Me.label13.TabIndex = 40
		Me.label13.Text = "50's"
		' 
		' tabControl1
		' 
		Me.tabControl1.Controls.Add(Me.TabPage7)
		Me.tabControl1.Controls.Add(Me.tabPage1)
		Me.tabControl1.Controls.Add(Me.TabPage11)
		Me.tabControl1.Controls.Add(Me.tabPage12)
		Me.tabControl1.Controls.Add(Me.TabPage10)
		Me.tabControl1.Controls.Add(Me.TabPage4)
		Me.tabControl1.Controls.Add(Me.TabPage5)
		Me.tabControl1.Controls.Add(Me.TabPage6)
		Me.tabControl1.Controls.Add(Me.TabPage8)
		Me.tabControl1.Controls.Add(Me.tabPage2)
		Me.tabControl1.Controls.Add(Me.TabPage9)
		Me.tabControl1.Controls.Add(Me.TabPage3)
		Me.tabControl1.Controls.Add(Me.TabPage13)
		Me.tabControl1.Location = New System.Drawing.Point(0, 57)
		Me.tabControl1.Multiline = True
		Me.tabControl1.Name = "tabControl1"
		Me.tabControl1.Padding = New System.Drawing.Point(9, 3)
		Me.tabControl1.SelectedIndex = 0
		Me.tabControl1.Size = New System.Drawing.Size(357, 378)
		Me.tabControl1.TabIndex = 19
		' 
		' TabPage7
		' 
		Me.TabPage7.Controls.Add(Me.GroupBox8)
		Me.TabPage7.Controls.Add(Me.GroupBox9)
		Me.TabPage7.Controls.Add(Me.GroupBox6)
		Me.TabPage7.Controls.Add(Me.GroupBox7)
		Me.TabPage7.Location = New System.Drawing.Point(4, 58)
		Me.TabPage7.Name = "TabPage7"
		Me.TabPage7.Size = New System.Drawing.Size(349, 316)
		Me.TabPage7.TabIndex = 6
		Me.TabPage7.Text = "Personal"
		Me.TabPage7.UseVisualStyleBackColor = True
		AddHandler Me.TabPage7.Click, AddressOf Me.TabPage7Click
		' 
		' GroupBox8
		' 
		Me.GroupBox8.Controls.Add(Me.Label56)
		Me.GroupBox8.Controls.Add(Me.cbobowlstyle)
		Me.GroupBox8.Controls.Add(Me.cbobowltype)
		Me.GroupBox8.Controls.Add(Me.Label55)
		Me.GroupBox8.Location = New System.Drawing.Point(172, 126)
		Me.GroupBox8.Name = "GroupBox8"
		Me.GroupBox8.Size = New System.Drawing.Size(166, 78)
		Me.GroupBox8.TabIndex = 18
		Me.GroupBox8.TabStop = False
		Me.GroupBox8.Text = "Bowling"
		' 
		' Label56
		' 
		Me.Label56.AutoSize = True
		Me.Label56.Location = New System.Drawing.Point(0, 49)
		Me.Label56.Name = "Label56"
		Me.Label56.Size = New System.Drawing.Size(30, 13)
		Me.Label56.TabIndex = 17
		Me.Label56.Text = "Style"
		' 
		' cbobowlstyle
		' 
		Me.cbobowlstyle.FormattingEnabled = True
		Me.cbobowlstyle.Items.AddRange(New Object() { "Aggressive", "Moderate", "Defensive" })
		Me.cbobowlstyle.Location = New System.Drawing.Point(34, 46)
		Me.cbobowlstyle.Name = "cbobowlstyle"
		Me.cbobowlstyle.Size = New System.Drawing.Size(118, 21)
		Me.cbobowlstyle.TabIndex = 18
		' 
		' cbobowltype
		' 
		Me.cbobowltype.FormattingEnabled = True
		Me.cbobowltype.Items.AddRange(New Object() { "Right Fast", "Left Fast", "Right Fast Medium", "Left Fast Medium", "Right Medium", "Left Medium", "Slow Left Arm", "Off Spin", "Left Arm Chinaman", "Leg Spin" })
		Me.cbobowltype.Location = New System.Drawing.Point(34, 18)
		Me.cbobowltype.Name = "cbobowltype"
		Me.cbobowltype.Size = New System.Drawing.Size(118, 21)
		Me.cbobowltype.TabIndex = 1
		' 
		' Label55
		' 
		Me.Label55.AutoSize = True
		Me.Label55.Location = New System.Drawing.Point(0, 21)
		Me.Label55.Name = "Label55"
		Me.Label55.Size = New System.Drawing.Size(31, 13)
		Me.Label55.TabIndex = 0
		Me.Label55.Text = "Type"
		' 
		' GroupBox9
		' 
		Me.GroupBox9.Controls.Add(Me.cbobathand)
		Me.GroupBox9.Controls.Add(Me.cbofieldhand)
		Me.GroupBox9.Controls.Add(Me.Label60)
		Me.GroupBox9.Controls.Add(Me.Label59)
		Me.GroupBox9.Controls.Add(Me.cbofieldsecondary)
		Me.GroupBox9.Controls.Add(Me.cbofieldprimary)
		Me.GroupBox9.Controls.Add(Me.Label58)
		Me.GroupBox9.Controls.Add(Me.Label57)
		Me.GroupBox9.Location = New System.Drawing.Point(10, 210)
		Me.GroupBox9.Name = "GroupBox9"
		Me.GroupBox9.Size = New System.Drawing.Size(328, 97)
		Me.GroupBox9.TabIndex = 17
		Me.GroupBox9.TabStop = False
		Me.GroupBox9.Text = "Fielding"
		' 
		' cbobathand
		' 
		Me.cbobathand.FormattingEnabled = True
		Me.cbobathand.Items.AddRange(New Object() { "Right", "Left" })
		Me.cbobathand.Location = New System.Drawing.Point(81, 68)
		Me.cbobathand.Name = "cbobathand"
		Me.cbobathand.Size = New System.Drawing.Size(66, 21)
		Me.cbobathand.TabIndex = 7
		' 
		' cbofieldhand
		' 
		Me.cbofieldhand.FormattingEnabled = True
		Me.cbofieldhand.Items.AddRange(New Object() { "Right", "Left" })
		Me.cbofieldhand.Location = New System.Drawing.Point(248, 67)
		Me.cbofieldhand.Name = "cbofieldhand"
		Me.cbofieldhand.Size = New System.Drawing.Size(66, 21)
		Me.cbofieldhand.TabIndex = 6
		' 
		' Label60
		' 
		Me.Label60.AutoSize = True
		Me.Label60.Location = New System.Drawing.Point(6, 71)
		Me.Label60.Name = "Label60"
		Me.Label60.Size = New System.Drawing.Size(69, 13)
		Me.Label60.TabIndex = 5
		Me.Label60.Text = "Batting Hand"
		' 
		' Label59
		' 
		Me.Label59.AutoSize = True
		Me.Label59.Location = New System.Drawing.Point(170, 71)
		Me.Label59.Name = "Label59"
		Me.Label59.Size = New System.Drawing.Size(72, 13)
		Me.Label59.TabIndex = 4
		Me.Label59.Text = "Fielding Hand"
		' 
		' cbofieldsecondary
		' 
		Me.cbofieldsecondary.FormattingEnabled = True
		Me.cbofieldsecondary.Items.AddRange(New Object() { "General", "Slip", "Outfielder", "Close in", "Wicketkeeper", "Cover", "Gully", "Square Leg" })
		Me.cbofieldsecondary.Location = New System.Drawing.Point(173, 32)
		Me.cbofieldsecondary.Name = "cbofieldsecondary"
		Me.cbofieldsecondary.Size = New System.Drawing.Size(140, 21)
		Me.cbofieldsecondary.TabIndex = 3
		' 
		' cbofieldprimary
		' 
		Me.cbofieldprimary.FormattingEnabled = True
		Me.cbofieldprimary.Items.AddRange(New Object() { "General", "Slip", "Outfielder", "Close in", "Wicketkeeper", "Cover", "Gully", "Square Leg" })
		Me.cbofieldprimary.Location = New System.Drawing.Point(8, 32)
		Me.cbofieldprimary.Name = "cbofieldprimary"
		Me.cbofieldprimary.Size = New System.Drawing.Size(139, 21)
		Me.cbofieldprimary.TabIndex = 2
		' 
		' Label58
		' 
		Me.Label58.AutoSize = True
		Me.Label58.Location = New System.Drawing.Point(170, 16)
		Me.Label58.Name = "Label58"
		Me.Label58.Size = New System.Drawing.Size(98, 13)
		Me.Label58.TabIndex = 1
		Me.Label58.Text = "Secondary Position"
		' 
		' Label57
		' 
		Me.Label57.AutoSize = True
		Me.Label57.Location = New System.Drawing.Point(5, 16)
		Me.Label57.Name = "Label57"
		Me.Label57.Size = New System.Drawing.Size(81, 13)
		Me.Label57.TabIndex = 0
		Me.Label57.Text = "Primary Position"
		' 
		' GroupBox6
		' 
		Me.GroupBox6.Controls.Add(Me.txtplayernametoedit)
		Me.GroupBox6.Controls.Add(Me.txtdobmonth)
		Me.GroupBox6.Controls.Add(Me.cboplayertype)
		Me.GroupBox6.Controls.Add(Me.txtdobyear)
		Me.GroupBox6.Controls.Add(Me.cbonationality)
		Me.GroupBox6.Controls.Add(Me.txtdobday)
		Me.GroupBox6.Controls.Add(Me.Label51)
		Me.GroupBox6.Controls.Add(Me.cbocommentary)
		Me.GroupBox6.Controls.Add(Me.Label49)
		Me.GroupBox6.Controls.Add(Me.Label50)
		Me.GroupBox6.Controls.Add(Me.Label48)
		Me.GroupBox6.Controls.Add(Me.Label52)
		Me.GroupBox6.Location = New System.Drawing.Point(14, 16)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.Size = New System.Drawing.Size(327, 104)
		Me.GroupBox6.TabIndex = 13
		Me.GroupBox6.TabStop = False
		Me.GroupBox6.Text = "Basic"
		' 
		' txtplayernametoedit
		' 
		Me.txtplayernametoedit.Location = New System.Drawing.Point(62, 15)
		Me.txtplayernametoedit.MaxLength = 16
		Me.txtplayernametoedit.Name = "txtplayernametoedit"
		Me.txtplayernametoedit.Size = New System.Drawing.Size(124, 20)
		Me.txtplayernametoedit.TabIndex = 16
		' 
		' txtdobmonth
		' 
		Me.txtdobmonth.Location = New System.Drawing.Point(247, 14)
		Me.txtdobmonth.Name = "txtdobmonth"
		Me.txtdobmonth.Size = New System.Drawing.Size(25, 20)
		Me.txtdobmonth.TabIndex = 15
		' 
		' cboplayertype
		' 
		Me.cboplayertype.FormattingEnabled = True
		Me.cboplayertype.Items.AddRange(New Object() { "Batsman", "Opening Batsman", "Bowler", "Slow Bowler", "All Round Spin Bowler", "Wicketkeeper", "Wicketkeeper Batsman", "Opening Wicketkeeper Batsman", "All Rounder", "Opening Bowler" })
		Me.cboplayertype.Location = New System.Drawing.Point(71, 41)
		Me.cboplayertype.Name = "cboplayertype"
		Me.cboplayertype.Size = New System.Drawing.Size(185, 21)
		Me.cboplayertype.TabIndex = 8
		' 
		' txtdobyear
		' 
		Me.txtdobyear.Location = New System.Drawing.Point(272, 14)
		Me.txtdobyear.Name = "txtdobyear"
		Me.txtdobyear.Size = New System.Drawing.Size(38, 20)
		Me.txtdobyear.TabIndex = 14
		' 
		' cbonationality
		' 
		Me.cbonationality.FormattingEnabled = True
		Me.cbonationality.Items.AddRange(New Object() { "American", "Australian", "Bangladeshi", "Canadian", "English", "Indian", "Kenyan", "Namibian", "Dutch", "New Zealand", "Pakistani", "Scottish", "South African", "Sri Lankan", "West Indian", "Zimbabwean", "Ireland", "Bermuda", "None" })
		Me.cbonationality.Location = New System.Drawing.Point(224, 72)
		Me.cbonationality.Name = "cbonationality"
		Me.cbonationality.Size = New System.Drawing.Size(89, 21)
		Me.cbonationality.TabIndex = 13
		' 
		' txtdobday
		' 
		Me.txtdobday.Location = New System.Drawing.Point(222, 14)
		Me.txtdobday.Name = "txtdobday"
		Me.txtdobday.Size = New System.Drawing.Size(25, 20)
		Me.txtdobday.TabIndex = 12
		' 
		' Label51
		' 
		Me.Label51.AutoSize = True
		Me.Label51.Location = New System.Drawing.Point(169, 75)
		Me.Label51.Name = "Label51"
		Me.Label51.Size = New System.Drawing.Size(56, 13)
		Me.Label51.TabIndex = 10
		Me.Label51.Text = "Nationality"
		' 
		' cbocommentary
		' 
		Me.cbocommentary.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
		Me.cbocommentary.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cbocommentary.FormattingEnabled = True
		InitializeComponentPart2()
		InitializeComponentPart3()
		InitializeComponentPart4()
	End Sub

	#End Region

End Class
