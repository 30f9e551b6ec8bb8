' Declares the controls and form-wide state of the main window: text boxes for batting and bowling
' figures, list and combo boxes for players, teams and images, dialogs, a status strip, and
' stream, index and name fields. The fields hold no logic of their own. Each starts at the Visual
' Basic default: Nothing for objects and strings, 0 for numbers and False for the Boolean. Every
' member of the form can read and change them.
#Region "Additional Namespaces"
Imports System.IO
Imports System.Convert
Imports System.Resources
#End Region


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Private control fields without WithEvents can only be reached from inside frmMain, and no
    ''' method can name them in a Handles clause, so any event on them would need AddHandler.
    ''' </summary>
    Private txtBatAverage As System.Windows.Forms.TextBox
    Private tabPage2 As System.Windows.Forms.TabPage
    Private label4 As System.Windows.Forms.Label
    Private txtBatRunsScored As System.Windows.Forms.TextBox
    Private label8 As System.Windows.Forms.Label
    Private txtBatHundreds As System.Windows.Forms.TextBox
    Private txtBowlWickets As System.Windows.Forms.TextBox
    Private txtBatNotOuts As System.Windows.Forms.TextBox
    Private txtBowlOvers As System.Windows.Forms.TextBox
    Private txtBowlRunsConceded As System.Windows.Forms.TextBox
    Private txtBowlSR As System.Windows.Forms.TextBox
    Private txtBowlBBIWickets As System.Windows.Forms.TextBox
    Private label3 As System.Windows.Forms.Label
    Private label2 As System.Windows.Forms.Label
    Private label7 As System.Windows.Forms.Label
    Private label6 As System.Windows.Forms.Label
    Private label9 As System.Windows.Forms.Label
    Private txtBowlAverage As System.Windows.Forms.TextBox
    Private txtBatHighScore As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Friend makes this box reachable from any code in the same assembly, unlike the Private
    ''' statistics boxes around it.
    ''' </summary>
    Friend txtBatInnings As System.Windows.Forms.TextBox
    Private txtBowlEconomy As System.Windows.Forms.TextBox
    Private tabControl1 As System.Windows.Forms.TabControl
    Private label13 As System.Windows.Forms.Label
    Private label10 As System.Windows.Forms.Label
    Private label11 As System.Windows.Forms.Label
    Private tabPage1 As System.Windows.Forms.TabPage
    Private label17 As System.Windows.Forms.Label
    Private label15 As System.Windows.Forms.Label
    Private label18 As System.Windows.Forms.Label
    Private txtBatMatches As System.Windows.Forms.TextBox
    Private label20 As System.Windows.Forms.Label
    Private label14 As System.Windows.Forms.Label
    Private label12 As System.Windows.Forms.Label
    Private label21 As System.Windows.Forms.Label
    Private txtBowlBBIRuns As System.Windows.Forms.TextBox
    Private label19 As System.Windows.Forms.Label
    Private lbloversballs As System.Windows.Forms.Label
    Private label16 As System.Windows.Forms.Label
    Private txtBowlMaidens As System.Windows.Forms.TextBox
    Private txtBowl5wi As System.Windows.Forms.TextBox
    Private txtBatCatches As System.Windows.Forms.TextBox
    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses, and
    ''' assigning a new object to such a field moves those bindings onto the new object.
    ''' </summary>
    Friend WithEvents cmdexportplayer As System.Windows.Forms.Button
    Friend WithEvents cmdimportplayer As System.Windows.Forms.Button
    Friend WithEvents lstplayers As System.Windows.Forms.ListBox
    Friend WithEvents lstautocomplete As System.Windows.Forms.ListBox
    Friend WithEvents cboAutoComplete As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents lblname As System.Windows.Forms.Label
    Friend WithEvents txtPlayer As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents chktowel As System.Windows.Forms.CheckBox
    Friend WithEvents chksuncream As System.Windows.Forms.CheckBox
    Friend WithEvents chkwristband As System.Windows.Forms.CheckBox
    Friend WithEvents chkshades As System.Windows.Forms.CheckBox
    Friend WithEvents cboheadwear As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents rbncpno As System.Windows.Forms.RadioButton
    Friend WithEvents rbncpyes As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents PicFace As System.Windows.Forms.PictureBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents picbat As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal kept between Minimum and Maximum, and setting it outside
    ''' that range throws ArgumentOutOfRangeException. Under the default range of 0 to 100, a value
    ''' of 150 is rejected, not clipped.
    ''' </summary>
    Friend WithEvents updvalue As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents cboattribute As System.Windows.Forms.ComboBox
    Friend WithEvents cbochoice As System.Windows.Forms.ComboBox
    Friend WithEvents btndown As System.Windows.Forms.Button
    Friend WithEvents btnup As System.Windows.Forms.Button
    Friend WithEvents btnout As System.Windows.Forms.Button
    Friend WithEvents btnin As System.Windows.Forms.Button
    Friend WithEvents lstteamplayers As System.Windows.Forms.ListBox
    Friend WithEvents cbocaptain As System.Windows.Forms.ComboBox
    Friend WithEvents cboteams As System.Windows.Forms.ComboBox
    Friend WithEvents cboplayerid As System.Windows.Forms.ComboBox
    Friend WithEvents btnteamimport As System.Windows.Forms.Button
    Friend WithEvents btnteamexport As System.Windows.Forms.Button
    Friend WithEvents lblsquadnumber As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cbofilterids As System.Windows.Forms.ComboBox
    Friend WithEvents lstFaceBigfile As System.Windows.Forms.ListBox
    Friend WithEvents lstbatfsh As System.Windows.Forms.ListBox
    Private txtBatFifties As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Container that the designer uses for components that are not controls, such as an image list
    ''' or tooltip, so they can be released together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Radio buttons that share a container clear each other automatically while AutoCheck is on,
    ''' so at most one button in a group is checked at a time.
    ''' </summary>
    Private international As System.Windows.Forms.RadioButton
    Private ausstate As System.Windows.Forms.RadioButton
    Private engcounty As System.Windows.Forms.RadioButton
    Private Other As System.Windows.Forms.RadioButton
    Private groupBox20 As System.Windows.Forms.GroupBox
    Private showface As System.Windows.Forms.ListBox
    Friend sunscreamc As System.Windows.Forms.CheckBox
    Private textBox7 As System.Windows.Forms.TextBox
    Private textBox8 As System.Windows.Forms.TextBox
    Private textBox9 As System.Windows.Forms.TextBox
    Private groupBox19 As System.Windows.Forms.GroupBox
    Private radioButton3 As System.Windows.Forms.RadioButton
    Private radioButton4 As System.Windows.Forms.RadioButton
    Private radioButton1 As System.Windows.Forms.RadioButton
    Private radioButton2 As System.Windows.Forms.RadioButton
    Private groupBox4 As System.Windows.Forms.GroupBox
    Private tabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents lstmasterlist As System.Windows.Forms.ListBox
    Friend WithEvents txtpath As System.Windows.Forms.TextBox
    Friend WithEvents lstfaceid As System.Windows.Forms.ListBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnsettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tssopenfile As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' The date of birth is held as text, so any arithmetic on it first needs a conversion. With
    ''' System.Convert imported, ToInt32 can be called unqualified, and text such as "ab" throws
    ''' FormatException instead of giving a number.
    ''' </summary>
    Friend WithEvents txtdobmonth As System.Windows.Forms.TextBox
    Friend WithEvents txtdobyear As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TrackBar.Value must stay between Minimum and Maximum, which default to 0 and 10. Under those
    ''' defaults, assigning 11 throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents tkbscaleabilities As System.Windows.Forms.TrackBar
    Friend WithEvents ttpabilityscaler As System.Windows.Forms.ToolTip
    Friend WithEvents lblscaleabilities As System.Windows.Forms.Label
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents txtplayernametoedit As System.Windows.Forms.TextBox
    Friend WithEvents lstteamplayerids As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LaunchReadMe As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents updplayernumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents lstplayernumbers As System.Windows.Forms.ListBox
    Friend WithEvents lstscfacelist As System.Windows.Forms.ListBox
    Friend WithEvents lstnsfacelist As System.Windows.Forms.ListBox

#Region "Declarations"
	''' <summary>
	''' These Public fields let any code holding the form instance read or overwrite the team names
	''' directly, with no check on what it writes.
	''' </summary>
	Public teamfullname As String
	Public teamshortname As String
	Public teamabb As String

    ''' <summary>
    ''' Keeping the stream, reader and writer at form level means an open file outlives the method
    ''' that opened it. A BinaryReader or BinaryWriter built without leaveOpen closes its underlying
    ''' stream when it is closed.
    ''' </summary>
    Private FS As FileStream
	Private BR As BinaryReader
	Private BW As BinaryWriter

	Private strPlayerXML As String

    ''' <summary>
    ''' This second stream and reader are separate from FS and BR, which lets a second file be read
    ''' while the first stays open.
    ''' </summary>
    Private FSA As FileStream
	Private BRA As BinaryReader

	''' <summary>
	''' Short covers -32768 to 32767. Integer overflow checks are on by default in Visual Basic, so
	''' assigning 40000 here throws OverflowException.
	''' </summary>
	Private shtID As Short
	''' <summary>
	''' The index and offset fields are Integer and start at 0. Their maximum is 2147483647, so a
	''' byte offset past about 2 GB would overflow.
	''' </summary>
	Private intindex As Integer
	Private imageindex As Integer
	Private absoluteindex As Integer
	Private id As Integer
	Private relativeindex As Integer
	Private startoffset As Integer
	Private consoletype As String
	Private squadindex As Integer
	Private squadoffset As Integer
	Private sccheck As Boolean

    ''' <summary>
    ''' Holding the Process in a field, not a local, keeps the reference available to other members
    ''' after the method that set it returns.
    ''' </summary>
    Private myProcess As Process
    Private strFileName As String
#End Region

End Class
