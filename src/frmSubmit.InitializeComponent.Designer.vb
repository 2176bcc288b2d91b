Option Strict Off
Option Explicit On
Partial Class frmSubmit
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSubmit))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CommonDialog1 = New AxMSComDlg.AxCommonDialog
        Me.cmdDefaultAll = New System.Windows.Forms.Button
        Me.piclogo = New System.Windows.Forms.PictureBox
        Me.cmdSubmit = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.udCopies = New System.Windows.Forms.NumericUpDown
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblCopies = New System.Windows.Forms.Label
        Me.lblDrives = New System.Windows.Forms.Label
        Me.lblDirectories = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblLookIn = New System.Windows.Forms.Label
        Me.lblToSubmit = New System.Windows.Forms.Label
        Me.Line1 = New System.Windows.Forms.Label
        Me.Line2 = New System.Windows.Forms.Label
        Me.frameAccounting = New System.Windows.Forms.GroupBox
        Me.txtUserId = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.lblUserId = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.File1 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.lstToSubmit = New System.Windows.Forms.ListBox
        Me.cmdDefaults = New System.Windows.Forms.Button
        Me.picCw = New System.Windows.Forms.PictureBox
        Me.Drive1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
        Me.cmdUpDir = New System.Windows.Forms.Button
        Me.cmdNetConnection = New System.Windows.Forms.Button
        Me.cmdRemoveFromList = New System.Windows.Forms.Button
        Me.cmdAddToList = New System.Windows.Forms.Button
        Me.picPrinter = New System.Windows.Forms.PictureBox
        Me.picTiff = New System.Windows.Forms.PictureBox
        Me.lbldirectory = New System.Windows.Forms.TextBox
        Me.cmdPrinterTrouble = New System.Windows.Forms.Button
        Me.cmdAddAll = New System.Windows.Forms.Button
        Me.cmdRemoveAll = New System.Windows.Forms.Button
        Me.cbxPrinters = New System.Windows.Forms.ComboBox
        Me.cmdAddPrinter = New System.Windows.Forms.Button
        Me.cmdImportFL = New System.Windows.Forms.Button
        Me.cmdExportFL = New System.Windows.Forms.Button
        Me.PicTDC = New System.Windows.Forms.PictureBox
        Me.lvSubmit = New System.Windows.Forms.ListView
        Me.Dir1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.picAccounting = New System.Windows.Forms.PictureBox
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.gbxPunching = New System.Windows.Forms.GroupBox
        Me.picPunch = New System.Windows.Forms.PictureBox
        Me.chkPunching = New System.Windows.Forms.CheckBox
        Me.cmdAdvancedPaper = New System.Windows.Forms.Button
        Me.gbxDestination = New System.Windows.Forms.GroupBox
        Me.cbxOutput = New System.Windows.Forms.ComboBox
        Me.picAlert = New System.Windows.Forms.PictureBox
        Me.gbxPaperSummary = New System.Windows.Forms.GroupBox
        Me.cmdSelectPaper = New System.Windows.Forms.Button
        Me.lblPaperSummary = New System.Windows.Forms.Label
        Me.gbxJobType = New System.Windows.Forms.GroupBox
        Me.txtJobPassword = New System.Windows.Forms.TextBox
        Me.cmdSetPassWord = New System.Windows.Forms.Button
        Me.picJobType = New System.Windows.Forms.PictureBox
        Me.cbxJobType = New System.Windows.Forms.ComboBox
        Me.lblJobPassword = New System.Windows.Forms.Label
        Me.gbxBanner = New System.Windows.Forms.GroupBox
        Me.chkBanner = New System.Windows.Forms.CheckBox
        Me.picBanner = New System.Windows.Forms.PictureBox
        Me.gbxStaple = New System.Windows.Forms.GroupBox
        Me.cbxStaple = New System.Windows.Forms.ComboBox
        Me.picStaple = New System.Windows.Forms.PictureBox
        Me.picDuplex = New System.Windows.Forms.PictureBox
        Me.picPaperSize = New System.Windows.Forms.PictureBox
        Me.cmdPoutDefaults = New System.Windows.Forms.Button
        Me.gbxPaperSize = New System.Windows.Forms.GroupBox
        Me.cbxPaperSize = New System.Windows.Forms.ComboBox
        Me.gbxDuplex = New System.Windows.Forms.GroupBox
        Me.cbxDuplex = New System.Windows.Forms.ComboBox
        Me.gbxOrient = New System.Windows.Forms.GroupBox
        Me.cbxOrientation = New System.Windows.Forms.ComboBox
        Me.picOrientation = New System.Windows.Forms.PictureBox
        Me.lblalert = New System.Windows.Forms.Label
        Me.lblPdfNote = New System.Windows.Forms.Label
        Me.lblOrientation = New System.Windows.Forms.Label
        Me.lblPaperSize = New System.Windows.Forms.Label
        Me.lblDuplex = New System.Windows.Forms.Label
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.gbxAccounting = New System.Windows.Forms.GroupBox
        Me.chkDisplayUsrId = New System.Windows.Forms.CheckBox
        Me.chkDisplayAcctId = New System.Windows.Forms.CheckBox
        Me.chkRemember = New System.Windows.Forms.CheckBox
        Me.picAccount2 = New System.Windows.Forms.PictureBox
        Me.chkUseAccounting = New System.Windows.Forms.CheckBox
        Me.Line3 = New System.Windows.Forms.Label
        Me.lblNote = New System.Windows.Forms.Label
        Me.frameDocmon = New System.Windows.Forms.GroupBox
        Me.chkDocmon = New System.Windows.Forms.CheckBox
        Me.picDocmon = New System.Windows.Forms.PictureBox
        Me.imgDocmon = New AxComctlLib.AxImageList
        Me.frmHotFolder = New System.Windows.Forms.GroupBox
        Me.picHot = New System.Windows.Forms.PictureBox
        Me.chkHotFolder = New System.Windows.Forms.CheckBox
        Me.cmdHotFolder = New System.Windows.Forms.Button
        Me.imgHot = New AxComctlLib.AxImageList
        Me.flbhotfiles = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.gbxSystray = New System.Windows.Forms.GroupBox
        Me.chkSysTray = New System.Windows.Forms.CheckBox
        Me.optSystemSpooler = New System.Windows.Forms.RadioButton
        Me.optDirectPrinting = New System.Windows.Forms.RadioButton
        Me.gbxPerformance = New System.Windows.Forms.GroupBox
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.picicon = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblCopyRight = New System.Windows.Forms.Label
        Me.lblWinVer = New System.Windows.Forms.Label
        Me.lblAdobe = New System.Windows.Forms.Label
        Me.lblAbtObrefen = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.CommonDialog1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        CType(Me.udCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frameAccounting.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me.gbxPunching.SuspendLayout()
        Me.gbxDestination.SuspendLayout()
        Me.gbxPaperSummary.SuspendLayout()
        Me.gbxJobType.SuspendLayout()
        Me.gbxBanner.SuspendLayout()
        Me.gbxStaple.SuspendLayout()
        Me.gbxPaperSize.SuspendLayout()
        Me.gbxDuplex.SuspendLayout()
        Me.gbxOrient.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me.gbxAccounting.SuspendLayout()
        Me.frameDocmon.SuspendLayout()
        CType(Me.imgDocmon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmHotFolder.SuspendLayout()
        CType(Me.imgHot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxSystray.SuspendLayout()
        Me._SSTab1_TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'CommonDialog1
        '
        Me.CommonDialog1.Enabled = True
        Me.CommonDialog1.Location = New System.Drawing.Point(144, 472)
        Me.CommonDialog1.Name = "CommonDialog1"
        Me.CommonDialog1.OcxState = CType(resources.GetObject("CommonDialog1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.CommonDialog1.Size = New System.Drawing.Size(32, 32)
        Me.CommonDialog1.TabIndex = 0
        '
        'cmdDefaultAll
        '
        Me.cmdDefaultAll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDefaultAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDefaultAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDefaultAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDefaultAll.Location = New System.Drawing.Point(296, 472)
        Me.cmdDefaultAll.Name = "cmdDefaultAll"
        Me.cmdDefaultAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDefaultAll.Size = New System.Drawing.Size(145, 30)
        Me.cmdDefaultAll.TabIndex = 27
        Me.cmdDefaultAll.Text = "??Default All"
        '
        'piclogo
        '
        Me.piclogo.BackColor = System.Drawing.SystemColors.Control
        Me.piclogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.piclogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.piclogo.Location = New System.Drawing.Point(40, 472)
        Me.piclogo.Name = "piclogo"
        Me.piclogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.piclogo.Size = New System.Drawing.Size(105, 25)
        Me.piclogo.TabIndex = 41
        Me.piclogo.TabStop = False
        '
        'cmdSubmit
        '
        Me.cmdSubmit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSubmit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSubmit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSubmit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSubmit.Location = New System.Drawing.Point(184, 472)
        Me.cmdSubmit.Name = "cmdSubmit"
        Me.cmdSubmit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSubmit.Size = New System.Drawing.Size(97, 30)
        Me.cmdSubmit.TabIndex = 26
        Me.cmdSubmit.Text = "??Print"
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(568, 472)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(97, 30)
        Me.cmdExit.TabIndex = 29
        Me.cmdExit.Text = "??Exit"
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(456, 472)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.Size = New System.Drawing.Size(97, 30)
        Me.cmdHelp.TabIndex = 28
        Me.cmdHelp.Text = "??Help"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(8, 0)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(657, 465)
        Me.SSTab1.TabIndex = 0
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.udCopies)
        Me._SSTab1_TabPage0.Controls.Add(Me.ListView1)
        Me._SSTab1_TabPage0.Controls.Add(Me.lblCopies)
        Me._SSTab1_TabPage0.Controls.Add(Me.lblDrives)
        Me._SSTab1_TabPage0.Controls.Add(Me.lblDirectories)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label1)
        Me._SSTab1_TabPage0.Controls.Add(Me.lblLookIn)
        Me._SSTab1_TabPage0.Controls.Add(Me.lblToSubmit)
        Me._SSTab1_TabPage0.Controls.Add(Me.Line1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Line2)
        Me._SSTab1_TabPage0.Controls.Add(Me.frameAccounting)
        Me._SSTab1_TabPage0.Controls.Add(Me.File1)
        Me._SSTab1_TabPage0.Controls.Add(Me.lstToSubmit)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdDefaults)
        Me._SSTab1_TabPage0.Controls.Add(Me.picCw)
        Me._SSTab1_TabPage0.Controls.Add(Me.Drive1)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdUpDir)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdNetConnection)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdRemoveFromList)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdAddToList)
        Me._SSTab1_TabPage0.Controls.Add(Me.picPrinter)
        Me._SSTab1_TabPage0.Controls.Add(Me.picTiff)
        Me._SSTab1_TabPage0.Controls.Add(Me.lbldirectory)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdPrinterTrouble)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdAddAll)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdRemoveAll)
        Me._SSTab1_TabPage0.Controls.Add(Me.cbxPrinters)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdAddPrinter)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdImportFL)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdExportFL)
        Me._SSTab1_TabPage0.Controls.Add(Me.PicTDC)
        Me._SSTab1_TabPage0.Controls.Add(Me.lvSubmit)
        Me._SSTab1_TabPage0.Controls.Add(Me.Dir1)
        Me._SSTab1_TabPage0.Controls.Add(Me.picAccounting)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(649, 439)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "??Setup"
        '
        'udCopies
        '
        Me.udCopies.Location = New System.Drawing.Point(568, 48)
        Me.udCopies.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.udCopies.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udCopies.Name = "udCopies"
        Me.udCopies.Size = New System.Drawing.Size(48, 20)
        Me.udCopies.TabIndex = 6
        Me.udCopies.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ListView1
        '
        Me.ListView1.Location = New System.Drawing.Point(8, 152)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(337, 241)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.TabIndex = 12
        Me.ListView1.View = System.Windows.Forms.View.SmallIcon
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'lblCopies
        '
        Me.lblCopies.BackColor = System.Drawing.SystemColors.Control
        Me.lblCopies.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCopies.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopies.Location = New System.Drawing.Point(568, 32)
        Me.lblCopies.Name = "lblCopies"
        Me.lblCopies.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCopies.Size = New System.Drawing.Size(72, 16)
        Me.lblCopies.TabIndex = 5
        Me.lblCopies.Text = "??Copies:"
        '
        'lblDrives
        '
        Me.lblDrives.BackColor = System.Drawing.SystemColors.Control
        Me.lblDrives.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDrives.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDrives.Location = New System.Drawing.Point(480, 192)
        Me.lblDrives.Name = "lblDrives"
        Me.lblDrives.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDrives.Size = New System.Drawing.Size(49, 17)
        Me.lblDrives.TabIndex = 21
        Me.lblDrives.Visible = False
        '
        'lblDirectories
        '
        Me.lblDirectories.BackColor = System.Drawing.SystemColors.Control
        Me.lblDirectories.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDirectories.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDirectories.Location = New System.Drawing.Point(504, 192)
        Me.lblDirectories.Name = "lblDirectories"
        Me.lblDirectories.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDirectories.Size = New System.Drawing.Size(33, 17)
        Me.lblDirectories.TabIndex = 22
        Me.lblDirectories.Text = "Directories"
        Me.lblDirectories.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(64, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(329, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "??Select Printer:"
        '
        'lblLookIn
        '
        Me.lblLookIn.BackColor = System.Drawing.SystemColors.Control
        Me.lblLookIn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLookIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLookIn.Location = New System.Drawing.Point(64, 88)
        Me.lblLookIn.Name = "lblLookIn"
        Me.lblLookIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLookIn.Size = New System.Drawing.Size(208, 16)
        Me.lblLookIn.TabIndex = 7
        Me.lblLookIn.Text = "??Select Files:"
        '
        'lblToSubmit
        '
        Me.lblToSubmit.BackColor = System.Drawing.SystemColors.Control
        Me.lblToSubmit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblToSubmit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblToSubmit.Location = New System.Drawing.Point(480, 88)
        Me.lblToSubmit.Name = "lblToSubmit"
        Me.lblToSubmit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblToSubmit.Size = New System.Drawing.Size(169, 16)
        Me.lblToSubmit.TabIndex = 19
        Me.lblToSubmit.Text = "??Files To Submit:"
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.Color.Black
        Me.Line1.Location = New System.Drawing.Point(8, 80)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(632, 1)
        Me.Line1.TabIndex = 41
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.Color.Black
        Me.Line2.Location = New System.Drawing.Point(8, 400)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(632, 1)
        Me.Line2.TabIndex = 44
        '
        'frameAccounting
        '
        Me.frameAccounting.BackColor = System.Drawing.SystemColors.Control
        Me.frameAccounting.Controls.Add(Me.txtUserId)
        Me.frameAccounting.Controls.Add(Me.txtPassword)
        Me.frameAccounting.Controls.Add(Me.lblUserId)
        Me.frameAccounting.Controls.Add(Me.lblPassword)
        Me.frameAccounting.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.frameAccounting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameAccounting.Location = New System.Drawing.Point(472, 280)
        Me.frameAccounting.Name = "frameAccounting"
        Me.frameAccounting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameAccounting.Size = New System.Drawing.Size(168, 113)
        Me.frameAccounting.TabIndex = 21
        Me.frameAccounting.TabStop = False
        Me.frameAccounting.Text = "??Accounting"
        Me.frameAccounting.Visible = False
        '
        'txtUserId
        '
        Me.txtUserId.AcceptsReturn = True
        Me.txtUserId.AutoSize = False
        Me.txtUserId.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserId.Location = New System.Drawing.Point(16, 40)
        Me.txtUserId.MaxLength = 32
        Me.txtUserId.Name = "txtUserId"
        Me.txtUserId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserId.Size = New System.Drawing.Size(136, 21)
        Me.txtUserId.TabIndex = 23
        Me.txtUserId.Text = ""
        Me.txtUserId.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.AcceptsReturn = True
        Me.txtPassword.AutoSize = False
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPassword.Location = New System.Drawing.Point(16, 80)
        Me.txtPassword.MaxLength = 32
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPassword.Size = New System.Drawing.Size(136, 21)
        Me.txtPassword.TabIndex = 25
        Me.txtPassword.Text = ""
        Me.txtPassword.Visible = False
        '
        'lblUserId
        '
        Me.lblUserId.BackColor = System.Drawing.SystemColors.Control
        Me.lblUserId.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUserId.Location = New System.Drawing.Point(16, 24)
        Me.lblUserId.Name = "lblUserId"
        Me.lblUserId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserId.Size = New System.Drawing.Size(129, 21)
        Me.lblUserId.TabIndex = 22
        Me.lblUserId.Text = "??User ID:"
        Me.lblUserId.Visible = False
        '
        'lblPassword
        '
        Me.lblPassword.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassword.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassword.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPassword.Location = New System.Drawing.Point(16, 64)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassword.Size = New System.Drawing.Size(129, 21)
        Me.lblPassword.TabIndex = 24
        Me.lblPassword.Text = "??Password:"
        Me.lblPassword.Visible = False
        '
        'File1
        '
        Me.File1.BackColor = System.Drawing.SystemColors.Window
        Me.File1.Cursor = System.Windows.Forms.Cursors.Default
        Me.File1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.File1.Location = New System.Drawing.Point(480, 176)
        Me.File1.Name = "File1"
        Me.File1.Pattern = "*.tif;*.pdf"
        Me.File1.Size = New System.Drawing.Size(81, 43)
        Me.File1.TabIndex = 17
        Me.File1.TabStop = False
        Me.File1.Visible = False
        '
        'lstToSubmit
        '
        Me.lstToSubmit.BackColor = System.Drawing.SystemColors.Window
        Me.lstToSubmit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstToSubmit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstToSubmit.IntegralHeight = False
        Me.lstToSubmit.Location = New System.Drawing.Point(472, 152)
        Me.lstToSubmit.Name = "lstToSubmit"
        Me.lstToSubmit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstToSubmit.Size = New System.Drawing.Size(153, 119)
        Me.lstToSubmit.TabIndex = 15
        Me.lstToSubmit.TabStop = False
        Me.lstToSubmit.Visible = False
        '
        'cmdDefaults
        '
        Me.cmdDefaults.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDefaults.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDefaults.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDefaults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDefaults.Location = New System.Drawing.Point(528, 432)
        Me.cmdDefaults.Name = "cmdDefaults"
        Me.cmdDefaults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDefaults.Size = New System.Drawing.Size(121, 25)
        Me.cmdDefaults.TabIndex = 9
        Me.cmdDefaults.Text = "??Defaults"
        Me.cmdDefaults.Visible = False
        '
        'picCw
        '
        Me.picCw.BackColor = System.Drawing.SystemColors.Control
        Me.picCw.Cursor = System.Windows.Forms.Cursors.Default
        Me.picCw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picCw.Location = New System.Drawing.Point(0, 448)
        Me.picCw.Name = "picCw"
        Me.picCw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picCw.Size = New System.Drawing.Size(201, 17)
        Me.picCw.TabIndex = 14
        Me.picCw.TabStop = False
        Me.picCw.Visible = False
        '
        'Drive1
        '
        Me.Drive1.BackColor = System.Drawing.SystemColors.Window
        Me.Drive1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Drive1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Drive1.Location = New System.Drawing.Point(64, 104)
        Me.Drive1.Name = "Drive1"
        Me.Drive1.Size = New System.Drawing.Size(217, 21)
        Me.Drive1.TabIndex = 8
        '
        'cmdUpDir
        '
        Me.cmdUpDir.AccessibleDescription = "Directory Folder Button"
        Me.cmdUpDir.AccessibleName = ""
        Me.cmdUpDir.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUpDir.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUpDir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUpDir.Location = New System.Drawing.Point(288, 103)
        Me.cmdUpDir.Name = "cmdUpDir"
        Me.cmdUpDir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUpDir.Size = New System.Drawing.Size(24, 24)
        Me.cmdUpDir.TabIndex = 9
        '
        'cmdNetConnection
        '
        Me.cmdNetConnection.AccessibleDescription = "Map Network Drive Button"
        Me.cmdNetConnection.AccessibleName = ""
        Me.cmdNetConnection.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNetConnection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNetConnection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNetConnection.Location = New System.Drawing.Point(320, 103)
        Me.cmdNetConnection.Name = "cmdNetConnection"
        Me.cmdNetConnection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNetConnection.Size = New System.Drawing.Size(24, 24)
        Me.cmdNetConnection.TabIndex = 10
        '
        'cmdRemoveFromList
        '
        Me.cmdRemoveFromList.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemoveFromList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemoveFromList.Enabled = False
        Me.cmdRemoveFromList.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdRemoveFromList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemoveFromList.Location = New System.Drawing.Point(352, 240)
        Me.cmdRemoveFromList.Name = "cmdRemoveFromList"
        Me.cmdRemoveFromList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemoveFromList.Size = New System.Drawing.Size(113, 30)
        Me.cmdRemoveFromList.TabIndex = 15
        Me.cmdRemoveFromList.Text = "?? Remove"
        '
        'cmdAddToList
        '
        Me.cmdAddToList.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddToList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddToList.Enabled = False
        Me.cmdAddToList.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAddToList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddToList.Location = New System.Drawing.Point(352, 160)
        Me.cmdAddToList.Name = "cmdAddToList"
        Me.cmdAddToList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddToList.Size = New System.Drawing.Size(113, 30)
        Me.cmdAddToList.TabIndex = 13
        Me.cmdAddToList.Text = "??Add >>"
        '
        'picPrinter
        '
        Me.picPrinter.BackColor = System.Drawing.SystemColors.Control
        Me.picPrinter.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPrinter.Location = New System.Drawing.Point(16, 32)
        Me.picPrinter.Name = "picPrinter"
        Me.picPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picPrinter.Size = New System.Drawing.Size(41, 41)
        Me.picPrinter.TabIndex = 47
        Me.picPrinter.TabStop = False
        '
        'picTiff
        '
        Me.picTiff.BackColor = System.Drawing.SystemColors.Control
        Me.picTiff.Cursor = System.Windows.Forms.Cursors.Default
        Me.picTiff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTiff.Location = New System.Drawing.Point(8, 88)
        Me.picTiff.Name = "picTiff"
        Me.picTiff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picTiff.Size = New System.Drawing.Size(49, 57)
        Me.picTiff.TabIndex = 48
        Me.picTiff.TabStop = False
        '
        'lbldirectory
        '
        Me.lbldirectory.AcceptsReturn = True
        Me.lbldirectory.AutoSize = False
        Me.lbldirectory.BackColor = System.Drawing.SystemColors.Menu
        Me.lbldirectory.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lbldirectory.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbldirectory.Location = New System.Drawing.Point(64, 128)
        Me.lbldirectory.MaxLength = 0
        Me.lbldirectory.Name = "lbldirectory"
        Me.lbldirectory.ReadOnly = True
        Me.lbldirectory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbldirectory.Size = New System.Drawing.Size(281, 19)
        Me.lbldirectory.TabIndex = 11
        Me.lbldirectory.TabStop = False
        Me.lbldirectory.Text = "Text1"
        '
        'cmdPrinterTrouble
        '
        Me.cmdPrinterTrouble.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrinterTrouble.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrinterTrouble.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrinterTrouble.Image = CType(resources.GetObject("cmdPrinterTrouble.Image"), System.Drawing.Image)
        Me.cmdPrinterTrouble.Location = New System.Drawing.Point(400, 44)
        Me.cmdPrinterTrouble.Name = "cmdPrinterTrouble"
        Me.cmdPrinterTrouble.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrinterTrouble.Size = New System.Drawing.Size(25, 30)
        Me.cmdPrinterTrouble.TabIndex = 3
        Me.cmdPrinterTrouble.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPrinterTrouble.Visible = False
        '
        'cmdAddAll
        '
        Me.cmdAddAll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAddAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddAll.Location = New System.Drawing.Point(352, 200)
        Me.cmdAddAll.Name = "cmdAddAll"
        Me.cmdAddAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddAll.Size = New System.Drawing.Size(113, 30)
        Me.cmdAddAll.TabIndex = 14
        Me.cmdAddAll.Text = "??Add All>>"
        '
        'cmdRemoveAll
        '
        Me.cmdRemoveAll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemoveAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemoveAll.Enabled = False
        Me.cmdRemoveAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdRemoveAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemoveAll.Location = New System.Drawing.Point(352, 280)
        Me.cmdRemoveAll.Name = "cmdRemoveAll"
        Me.cmdRemoveAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemoveAll.Size = New System.Drawing.Size(113, 30)
        Me.cmdRemoveAll.TabIndex = 16
        Me.cmdRemoveAll.Text = "??Remove All"
        '
        'cbxPrinters
        '
        Me.cbxPrinters.BackColor = System.Drawing.SystemColors.Window
        Me.cbxPrinters.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbxPrinters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPrinters.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbxPrinters.Location = New System.Drawing.Point(64, 48)
        Me.cbxPrinters.Name = "cbxPrinters"
        Me.cbxPrinters.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbxPrinters.Size = New System.Drawing.Size(329, 21)
        Me.cbxPrinters.TabIndex = 2
        '
        'cmdAddPrinter
        '
        Me.cmdAddPrinter.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddPrinter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddPrinter.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAddPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddPrinter.Location = New System.Drawing.Point(400, 44)
        Me.cmdAddPrinter.Name = "cmdAddPrinter"
        Me.cmdAddPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddPrinter.Size = New System.Drawing.Size(139, 30)
        Me.cmdAddPrinter.TabIndex = 4
        Me.cmdAddPrinter.Text = "??Add Printer"
        Me.cmdAddPrinter.Visible = False
        '
        'cmdImportFL
        '
        Me.cmdImportFL.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImportFL.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdImportFL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdImportFL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImportFL.Location = New System.Drawing.Point(352, 320)
        Me.cmdImportFL.Name = "cmdImportFL"
        Me.cmdImportFL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdImportFL.Size = New System.Drawing.Size(113, 30)
        Me.cmdImportFL.TabIndex = 17
        Me.cmdImportFL.Text = "??Import File List"
        '
        'cmdExportFL
        '
        Me.cmdExportFL.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExportFL.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExportFL.Enabled = False
        Me.cmdExportFL.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExportFL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExportFL.Location = New System.Drawing.Point(352, 360)
        Me.cmdExportFL.Name = "cmdExportFL"
        Me.cmdExportFL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExportFL.Size = New System.Drawing.Size(113, 30)
        Me.cmdExportFL.TabIndex = 18
        Me.cmdExportFL.Text = "??Export File List"
        '
        'PicTDC
        '
        Me.PicTDC.BackColor = System.Drawing.SystemColors.Control
        Me.PicTDC.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicTDC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PicTDC.Location = New System.Drawing.Point(32, 408)
        Me.PicTDC.Name = "PicTDC"
        Me.PicTDC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicTDC.Size = New System.Drawing.Size(137, 25)
        Me.PicTDC.TabIndex = 102
        Me.PicTDC.TabStop = False
        '
        'lvSubmit
        '
        Me.lvSubmit.FullRowSelect = True
        Me.lvSubmit.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvSubmit.HideSelection = False
        Me.lvSubmit.Location = New System.Drawing.Point(472, 104)
        Me.lvSubmit.Name = "lvSubmit"
        Me.lvSubmit.Size = New System.Drawing.Size(169, 289)
        Me.lvSubmit.SmallImageList = Me.ImageList1
        Me.lvSubmit.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvSubmit.TabIndex = 20
        Me.lvSubmit.View = System.Windows.Forms.View.SmallIcon
        '
        'Dir1
        '
        Me.Dir1.IntegralHeight = False
        Me.Dir1.Location = New System.Drawing.Point(504, 184)
        Me.Dir1.Name = "Dir1"
        Me.Dir1.Size = New System.Drawing.Size(57, 51)
        Me.Dir1.TabIndex = 103
        Me.Dir1.TabStop = False
        Me.Dir1.UseTabStops = False
        Me.Dir1.Visible = False
        '
        'picAccounting
        '
        Me.picAccounting.BackColor = System.Drawing.SystemColors.Control
        Me.picAccounting.Cursor = System.Windows.Forms.Cursors.Default
        Me.picAccounting.Enabled = False
        Me.picAccounting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picAccounting.Location = New System.Drawing.Point(616, 248)
        Me.picAccounting.Name = "picAccounting"
        Me.picAccounting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picAccounting.Size = New System.Drawing.Size(9, 1)
        Me.picAccounting.TabIndex = 57
        Me.picAccounting.TabStop = False
        Me.picAccounting.Visible = False
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.gbxPunching)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmdAdvancedPaper)
        Me._SSTab1_TabPage1.Controls.Add(Me.gbxDestination)
        Me._SSTab1_TabPage1.Controls.Add(Me.picAlert)
        Me._SSTab1_TabPage1.Controls.Add(Me.gbxPaperSummary)
        Me._SSTab1_TabPage1.Controls.Add(Me.gbxJobType)
        Me._SSTab1_TabPage1.Controls.Add(Me.gbxBanner)
        Me._SSTab1_TabPage1.Controls.Add(Me.gbxStaple)
        Me._SSTab1_TabPage1.Controls.Add(Me.picDuplex)
        Me._SSTab1_TabPage1.Controls.Add(Me.picPaperSize)
        Me._SSTab1_TabPage1.Controls.Add(Me.cmdPoutDefaults)
        Me._SSTab1_TabPage1.Controls.Add(Me.gbxPaperSize)
        Me._SSTab1_TabPage1.Controls.Add(Me.gbxDuplex)
        Me._SSTab1_TabPage1.Controls.Add(Me.gbxOrient)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblalert)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblPdfNote)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblOrientation)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblPaperSize)
        Me._SSTab1_TabPage1.Controls.Add(Me.lblDuplex)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(649, 439)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "??Paper/Output"
        '
        'gbxPunching
        '
        Me.gbxPunching.BackColor = System.Drawing.SystemColors.Control
        Me.gbxPunching.Controls.Add(Me.picPunch)
        Me.gbxPunching.Controls.Add(Me.chkPunching)
        Me.gbxPunching.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gbxPunching.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxPunching.Location = New System.Drawing.Point(352, 336)
        Me.gbxPunching.Name = "gbxPunching"
        Me.gbxPunching.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxPunching.Size = New System.Drawing.Size(289, 65)
        Me.gbxPunching.TabIndex = 20
        Me.gbxPunching.TabStop = False
        Me.gbxPunching.Text = "??Punching"
        '
        'picPunch
        '
        Me.picPunch.BackColor = System.Drawing.SystemColors.Control
        Me.picPunch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPunch.Location = New System.Drawing.Point(8, 24)
        Me.picPunch.Name = "picPunch"
        Me.picPunch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picPunch.Size = New System.Drawing.Size(64, 33)
        Me.picPunch.TabIndex = 96
        Me.picPunch.TabStop = False
        '
        'chkPunching
        '
        Me.chkPunching.BackColor = System.Drawing.SystemColors.Control
        Me.chkPunching.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPunching.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkPunching.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPunching.Location = New System.Drawing.Point(80, 24)
        Me.chkPunching.Name = "chkPunching"
        Me.chkPunching.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPunching.Size = New System.Drawing.Size(200, 25)
        Me.chkPunching.TabIndex = 21
        Me.chkPunching.Text = "??Hole Punch"
        '
        'cmdAdvancedPaper
        '
        Me.cmdAdvancedPaper.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdvancedPaper.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdvancedPaper.Enabled = False
        Me.cmdAdvancedPaper.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAdvancedPaper.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdvancedPaper.Location = New System.Drawing.Point(168, 136)
        Me.cmdAdvancedPaper.Name = "cmdAdvancedPaper"
        Me.cmdAdvancedPaper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdvancedPaper.Size = New System.Drawing.Size(113, 30)
        Me.cmdAdvancedPaper.TabIndex = 4
        Me.cmdAdvancedPaper.Text = "??Select Paper..."
        Me.cmdAdvancedPaper.Visible = False
        '
        'gbxDestination
        '
        Me.gbxDestination.BackColor = System.Drawing.SystemColors.Control
        Me.gbxDestination.Controls.Add(Me.cbxOutput)
        Me.gbxDestination.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gbxDestination.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxDestination.Location = New System.Drawing.Point(8, 368)
        Me.gbxDestination.Name = "gbxDestination"
        Me.gbxDestination.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxDestination.Size = New System.Drawing.Size(281, 65)
        Me.gbxDestination.TabIndex = 9
        Me.gbxDestination.TabStop = False
        Me.gbxDestination.Text = "??Output Destination"
        '
        'cbxOutput
        '
        Me.cbxOutput.BackColor = System.Drawing.SystemColors.Window
        Me.cbxOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbxOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxOutput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbxOutput.Location = New System.Drawing.Point(16, 24)
        Me.cbxOutput.Name = "cbxOutput"
        Me.cbxOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbxOutput.Size = New System.Drawing.Size(257, 22)
        Me.cbxOutput.TabIndex = 10
        '
        'picAlert
        '
        Me.picAlert.BackColor = System.Drawing.SystemColors.Control
        Me.picAlert.Cursor = System.Windows.Forms.Cursors.Default
        Me.picAlert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picAlert.Location = New System.Drawing.Point(24, 24)
        Me.picAlert.Name = "picAlert"
        Me.picAlert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picAlert.Size = New System.Drawing.Size(49, 49)
        Me.picAlert.TabIndex = 80
        Me.picAlert.TabStop = False
        '
        'gbxPaperSummary
        '
        Me.gbxPaperSummary.BackColor = System.Drawing.SystemColors.Control
        Me.gbxPaperSummary.Controls.Add(Me.cmdSelectPaper)
        Me.gbxPaperSummary.Controls.Add(Me.lblPaperSummary)
        Me.gbxPaperSummary.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxPaperSummary.Location = New System.Drawing.Point(360, 352)
        Me.gbxPaperSummary.Name = "gbxPaperSummary"
        Me.gbxPaperSummary.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxPaperSummary.Size = New System.Drawing.Size(281, 33)
        Me.gbxPaperSummary.TabIndex = 77
        Me.gbxPaperSummary.TabStop = False
        Me.gbxPaperSummary.Text = "??Paper Summary"
        Me.gbxPaperSummary.Visible = False
        '
        'cmdSelectPaper
        '
        Me.cmdSelectPaper.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelectPaper.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelectPaper.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelectPaper.Image = CType(resources.GetObject("cmdSelectPaper.Image"), System.Drawing.Image)
        Me.cmdSelectPaper.Location = New System.Drawing.Point(14, 48)
        Me.cmdSelectPaper.Name = "cmdSelectPaper"
        Me.cmdSelectPaper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSelectPaper.Size = New System.Drawing.Size(109, 25)
        Me.cmdSelectPaper.TabIndex = 79
        Me.cmdSelectPaper.Text = "??Select Paper..."
        '
        'lblPaperSummary
        '
        Me.lblPaperSummary.BackColor = System.Drawing.SystemColors.Control
        Me.lblPaperSummary.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPaperSummary.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPaperSummary.Location = New System.Drawing.Point(168, 32)
        Me.lblPaperSummary.Name = "lblPaperSummary"
        Me.lblPaperSummary.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPaperSummary.Size = New System.Drawing.Size(265, 33)
        Me.lblPaperSummary.TabIndex = 78
        Me.lblPaperSummary.Text = "??Document Body: 8 1/2 x 11, White, Plain Paper"
        '
        'gbxJobType
        '
        Me.gbxJobType.BackColor = System.Drawing.SystemColors.Control
        Me.gbxJobType.Controls.Add(Me.txtJobPassword)
        Me.gbxJobType.Controls.Add(Me.cmdSetPassWord)
        Me.gbxJobType.Controls.Add(Me.picJobType)
        Me.gbxJobType.Controls.Add(Me.cbxJobType)
        Me.gbxJobType.Controls.Add(Me.lblJobPassword)
        Me.gbxJobType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gbxJobType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxJobType.Location = New System.Drawing.Point(352, 240)
        Me.gbxJobType.Name = "gbxJobType"
        Me.gbxJobType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxJobType.Size = New System.Drawing.Size(289, 89)
        Me.gbxJobType.TabIndex = 15
        Me.gbxJobType.TabStop = False
        Me.gbxJobType.Text = "??Job Type"
        '
        'txtJobPassword
        '
        Me.txtJobPassword.AcceptsReturn = True
        Me.txtJobPassword.AutoSize = False
        Me.txtJobPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtJobPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtJobPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtJobPassword.Location = New System.Drawing.Point(64, 56)
        Me.txtJobPassword.MaxLength = 4
        Me.txtJobPassword.Name = "txtJobPassword"
        Me.txtJobPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtJobPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtJobPassword.Size = New System.Drawing.Size(57, 19)
        Me.txtJobPassword.TabIndex = 18
        Me.txtJobPassword.Text = ""
        Me.txtJobPassword.Visible = False
        '
        'cmdSetPassWord
        '
        Me.cmdSetPassWord.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetPassWord.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSetPassWord.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdSetPassWord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetPassWord.Location = New System.Drawing.Point(96, 48)
        Me.cmdSetPassWord.Name = "cmdSetPassWord"
        Me.cmdSetPassWord.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSetPassWord.Size = New System.Drawing.Size(185, 30)
        Me.cmdSetPassWord.TabIndex = 19
        Me.cmdSetPassWord.Text = "??Secure Print Setup..."
        Me.cmdSetPassWord.Visible = False
        '
        'picJobType
        '
        Me.picJobType.BackColor = System.Drawing.SystemColors.Control
        Me.picJobType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picJobType.Location = New System.Drawing.Point(8, 24)
        Me.picJobType.Name = "picJobType"
        Me.picJobType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picJobType.Size = New System.Drawing.Size(33, 41)
        Me.picJobType.TabIndex = 75
        Me.picJobType.TabStop = False
        '
        'cbxJobType
        '
        Me.cbxJobType.BackColor = System.Drawing.SystemColors.Window
        Me.cbxJobType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbxJobType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxJobType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbxJobType.Location = New System.Drawing.Point(64, 16)
        Me.cbxJobType.Name = "cbxJobType"
        Me.cbxJobType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbxJobType.Size = New System.Drawing.Size(217, 22)
        Me.cbxJobType.TabIndex = 16
        '
        'lblJobPassword
        '
        Me.lblJobPassword.BackColor = System.Drawing.SystemColors.Control
        Me.lblJobPassword.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJobPassword.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblJobPassword.Location = New System.Drawing.Point(64, 40)
        Me.lblJobPassword.Name = "lblJobPassword"
        Me.lblJobPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJobPassword.Size = New System.Drawing.Size(137, 17)
        Me.lblJobPassword.TabIndex = 17
        Me.lblJobPassword.Visible = False
        '
        'gbxBanner
        '
        Me.gbxBanner.BackColor = System.Drawing.SystemColors.Control
        Me.gbxBanner.Controls.Add(Me.chkBanner)
        Me.gbxBanner.Controls.Add(Me.picBanner)
        Me.gbxBanner.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gbxBanner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxBanner.Location = New System.Drawing.Point(352, 72)
        Me.gbxBanner.Name = "gbxBanner"
        Me.gbxBanner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxBanner.Size = New System.Drawing.Size(289, 73)
        Me.gbxBanner.TabIndex = 11
        Me.gbxBanner.TabStop = False
        Me.gbxBanner.Text = "??Banner Sheet"
        '
        'chkBanner
        '
        Me.chkBanner.BackColor = System.Drawing.SystemColors.Control
        Me.chkBanner.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBanner.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkBanner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBanner.Location = New System.Drawing.Point(64, 32)
        Me.chkBanner.Name = "chkBanner"
        Me.chkBanner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBanner.Size = New System.Drawing.Size(216, 17)
        Me.chkBanner.TabIndex = 12
        Me.chkBanner.Text = "??Request Banner Sheet"
        '
        'picBanner
        '
        Me.picBanner.BackColor = System.Drawing.SystemColors.Control
        Me.picBanner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picBanner.Location = New System.Drawing.Point(8, 24)
        Me.picBanner.Name = "picBanner"
        Me.picBanner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picBanner.Size = New System.Drawing.Size(41, 33)
        Me.picBanner.TabIndex = 69
        Me.picBanner.TabStop = False
        '
        'gbxStaple
        '
        Me.gbxStaple.BackColor = System.Drawing.SystemColors.Control
        Me.gbxStaple.Controls.Add(Me.cbxStaple)
        Me.gbxStaple.Controls.Add(Me.picStaple)
        Me.gbxStaple.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gbxStaple.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxStaple.Location = New System.Drawing.Point(352, 152)
        Me.gbxStaple.Name = "gbxStaple"
        Me.gbxStaple.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxStaple.Size = New System.Drawing.Size(289, 81)
        Me.gbxStaple.TabIndex = 13
        Me.gbxStaple.TabStop = False
        Me.gbxStaple.Text = "??Output/Finishing"
        '
        'cbxStaple
        '
        Me.cbxStaple.BackColor = System.Drawing.SystemColors.Window
        Me.cbxStaple.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbxStaple.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxStaple.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbxStaple.Location = New System.Drawing.Point(120, 32)
        Me.cbxStaple.Name = "cbxStaple"
        Me.cbxStaple.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbxStaple.Size = New System.Drawing.Size(161, 22)
        Me.cbxStaple.TabIndex = 14
        '
        'picStaple
        '
        Me.picStaple.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.picStaple.BackColor = System.Drawing.SystemColors.Control
        Me.picStaple.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picStaple.Location = New System.Drawing.Point(8, 24)
        Me.picStaple.Name = "picStaple"
        Me.picStaple.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picStaple.Size = New System.Drawing.Size(97, 49)
        Me.picStaple.TabIndex = 67
        Me.picStaple.TabStop = False
        '
        'picDuplex
        '
        Me.picDuplex.BackColor = System.Drawing.SystemColors.Control
        Me.picDuplex.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picDuplex.Location = New System.Drawing.Point(16, 192)
        Me.picDuplex.Name = "picDuplex"
        Me.picDuplex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picDuplex.Size = New System.Drawing.Size(64, 57)
        Me.picDuplex.TabIndex = 43
        Me.picDuplex.TabStop = False
        '
        'picPaperSize
        '
        Me.picPaperSize.BackColor = System.Drawing.SystemColors.Control
        Me.picPaperSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPaperSize.Location = New System.Drawing.Point(16, 96)
        Me.picPaperSize.Name = "picPaperSize"
        Me.picPaperSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picPaperSize.Size = New System.Drawing.Size(33, 41)
        Me.picPaperSize.TabIndex = 42
        Me.picPaperSize.TabStop = False
        '
        'cmdPoutDefaults
        '
        Me.cmdPoutDefaults.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPoutDefaults.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPoutDefaults.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdPoutDefaults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPoutDefaults.Location = New System.Drawing.Point(520, 408)
        Me.cmdPoutDefaults.Name = "cmdPoutDefaults"
        Me.cmdPoutDefaults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPoutDefaults.Size = New System.Drawing.Size(113, 30)
        Me.cmdPoutDefaults.TabIndex = 22
        Me.cmdPoutDefaults.Text = "??Defaults"
        '
        'gbxPaperSize
        '
        Me.gbxPaperSize.BackColor = System.Drawing.SystemColors.Control
        Me.gbxPaperSize.Controls.Add(Me.cbxPaperSize)
        Me.gbxPaperSize.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gbxPaperSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxPaperSize.Location = New System.Drawing.Point(8, 72)
        Me.gbxPaperSize.Name = "gbxPaperSize"
        Me.gbxPaperSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxPaperSize.Size = New System.Drawing.Size(281, 97)
        Me.gbxPaperSize.TabIndex = 2
        Me.gbxPaperSize.TabStop = False
        Me.gbxPaperSize.Text = "??Paper Size"
        '
        'cbxPaperSize
        '
        Me.cbxPaperSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPaperSize.DropDownWidth = 209
        Me.cbxPaperSize.Location = New System.Drawing.Point(64, 32)
        Me.cbxPaperSize.Name = "cbxPaperSize"
        Me.cbxPaperSize.Size = New System.Drawing.Size(208, 22)
        Me.cbxPaperSize.TabIndex = 3
        '
        'gbxDuplex
        '
        Me.gbxDuplex.BackColor = System.Drawing.SystemColors.Control
        Me.gbxDuplex.Controls.Add(Me.cbxDuplex)
        Me.gbxDuplex.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gbxDuplex.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxDuplex.Location = New System.Drawing.Point(8, 174)
        Me.gbxDuplex.Name = "gbxDuplex"
        Me.gbxDuplex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxDuplex.Size = New System.Drawing.Size(281, 89)
        Me.gbxDuplex.TabIndex = 5
        Me.gbxDuplex.TabStop = False
        Me.gbxDuplex.Text = "??2 Sided Printing"
        '
        'cbxDuplex
        '
        Me.cbxDuplex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxDuplex.DropDownWidth = 209
        Me.cbxDuplex.Location = New System.Drawing.Point(72, 40)
        Me.cbxDuplex.Name = "cbxDuplex"
        Me.cbxDuplex.Size = New System.Drawing.Size(200, 22)
        Me.cbxDuplex.TabIndex = 6
        '
        'gbxOrient
        '
        Me.gbxOrient.BackColor = System.Drawing.SystemColors.Control
        Me.gbxOrient.Controls.Add(Me.cbxOrientation)
        Me.gbxOrient.Controls.Add(Me.picOrientation)
        Me.gbxOrient.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gbxOrient.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxOrient.Location = New System.Drawing.Point(8, 267)
        Me.gbxOrient.Name = "gbxOrient"
        Me.gbxOrient.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxOrient.Size = New System.Drawing.Size(281, 89)
        Me.gbxOrient.TabIndex = 7
        Me.gbxOrient.TabStop = False
        Me.gbxOrient.Text = "??Orientation"
        '
        'cbxOrientation
        '
        Me.cbxOrientation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxOrientation.DropDownWidth = 209
        Me.cbxOrientation.Location = New System.Drawing.Point(64, 40)
        Me.cbxOrientation.Name = "cbxOrientation"
        Me.cbxOrientation.Size = New System.Drawing.Size(209, 22)
        Me.cbxOrientation.TabIndex = 8
        '
        'picOrientation
        '
        Me.picOrientation.BackColor = System.Drawing.SystemColors.Control
        Me.picOrientation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picOrientation.Location = New System.Drawing.Point(8, 32)
        Me.picOrientation.Name = "picOrientation"
        Me.picOrientation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picOrientation.Size = New System.Drawing.Size(33, 33)
        Me.picOrientation.TabIndex = 49
        Me.picOrientation.TabStop = False
        '
        'lblalert
        '
        Me.lblalert.BackColor = System.Drawing.SystemColors.Control
        Me.lblalert.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblalert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblalert.Location = New System.Drawing.Point(72, 32)
        Me.lblalert.Name = "lblalert"
        Me.lblalert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblalert.Size = New System.Drawing.Size(577, 25)
        Me.lblalert.TabIndex = 1
        Me.lblalert.Text = "??Note:  The Printer selected on the TIFF/PDF Setup tab does not support features" & _
            " on this tab"
        '
        'lblPdfNote
        '
        Me.lblPdfNote.BackColor = System.Drawing.SystemColors.Control
        Me.lblPdfNote.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPdfNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPdfNote.Location = New System.Drawing.Point(368, 344)
        Me.lblPdfNote.Name = "lblPdfNote"
        Me.lblPdfNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPdfNote.Size = New System.Drawing.Size(273, 65)
        Me.lblPdfNote.TabIndex = 62
        Me.lblPdfNote.Text = "??Note: PDF files will not be able to utilize the following features on the Pape" & _
            "r/Output tab: Paper Size, 2 Sided Printing, and Image Orientation."
        Me.lblPdfNote.Visible = False
        '
        'lblOrientation
        '
        Me.lblOrientation.BackColor = System.Drawing.SystemColors.Window
        Me.lblOrientation.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOrientation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOrientation.Location = New System.Drawing.Point(336, 104)
        Me.lblOrientation.Name = "lblOrientation"
        Me.lblOrientation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOrientation.Size = New System.Drawing.Size(201, 17)
        Me.lblOrientation.TabIndex = 38
        Me.lblOrientation.Text = "??Orientation"
        Me.lblOrientation.Visible = False
        '
        'lblPaperSize
        '
        Me.lblPaperSize.BackColor = System.Drawing.SystemColors.Window
        Me.lblPaperSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPaperSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPaperSize.Location = New System.Drawing.Point(336, 72)
        Me.lblPaperSize.Name = "lblPaperSize"
        Me.lblPaperSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPaperSize.Size = New System.Drawing.Size(201, 17)
        Me.lblPaperSize.TabIndex = 37
        Me.lblPaperSize.Text = "??PaperSize"
        Me.lblPaperSize.Visible = False
        '
        'lblDuplex
        '
        Me.lblDuplex.AutoSize = True
        Me.lblDuplex.BackColor = System.Drawing.SystemColors.Window
        Me.lblDuplex.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDuplex.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDuplex.Location = New System.Drawing.Point(336, 88)
        Me.lblDuplex.Name = "lblDuplex"
        Me.lblDuplex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDuplex.Size = New System.Drawing.Size(97, 16)
        Me.lblDuplex.TabIndex = 36
        Me.lblDuplex.Text = "??2 Sided Printing"
        Me.lblDuplex.Visible = False
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.Controls.Add(Me.gbxAccounting)
        Me._SSTab1_TabPage2.Controls.Add(Me.frameDocmon)
        Me._SSTab1_TabPage2.Controls.Add(Me.frmHotFolder)
        Me._SSTab1_TabPage2.Controls.Add(Me.flbhotfiles)
        Me._SSTab1_TabPage2.Controls.Add(Me.gbxSystray)
        Me._SSTab1_TabPage2.Controls.Add(Me.optSystemSpooler)
        Me._SSTab1_TabPage2.Controls.Add(Me.optDirectPrinting)
        Me._SSTab1_TabPage2.Controls.Add(Me.gbxPerformance)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(649, 439)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "??User Preferences"
        '
        'gbxAccounting
        '
        Me.gbxAccounting.BackColor = System.Drawing.SystemColors.Control
        Me.gbxAccounting.Controls.Add(Me.chkDisplayUsrId)
        Me.gbxAccounting.Controls.Add(Me.chkDisplayAcctId)
        Me.gbxAccounting.Controls.Add(Me.chkRemember)
        Me.gbxAccounting.Controls.Add(Me.picAccount2)
        Me.gbxAccounting.Controls.Add(Me.chkUseAccounting)
        Me.gbxAccounting.Controls.Add(Me.Line3)
        Me.gbxAccounting.Controls.Add(Me.lblNote)
        Me.gbxAccounting.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gbxAccounting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxAccounting.Location = New System.Drawing.Point(16, 40)
        Me.gbxAccounting.Name = "gbxAccounting"
        Me.gbxAccounting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxAccounting.Size = New System.Drawing.Size(289, 193)
        Me.gbxAccounting.TabIndex = 1
        Me.gbxAccounting.TabStop = False
        Me.gbxAccounting.Text = "??Network Accounting "
        '
        'chkDisplayUsrId
        '
        Me.chkDisplayUsrId.BackColor = System.Drawing.SystemColors.Control
        Me.chkDisplayUsrId.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDisplayUsrId.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkDisplayUsrId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisplayUsrId.Location = New System.Drawing.Point(16, 96)
        Me.chkDisplayUsrId.Name = "chkDisplayUsrId"
        Me.chkDisplayUsrId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDisplayUsrId.Size = New System.Drawing.Size(249, 17)
        Me.chkDisplayUsrId.TabIndex = 4
        Me.chkDisplayUsrId.Text = "??User ID Field "
        '
        'chkDisplayAcctId
        '
        Me.chkDisplayAcctId.BackColor = System.Drawing.SystemColors.Control
        Me.chkDisplayAcctId.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDisplayAcctId.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkDisplayAcctId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisplayAcctId.Location = New System.Drawing.Point(16, 120)
        Me.chkDisplayAcctId.Name = "chkDisplayAcctId"
        Me.chkDisplayAcctId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDisplayAcctId.Size = New System.Drawing.Size(241, 25)
        Me.chkDisplayAcctId.TabIndex = 5
        Me.chkDisplayAcctId.Text = "??Accounting ID Field"
        '
        'chkRemember
        '
        Me.chkRemember.BackColor = System.Drawing.SystemColors.Control
        Me.chkRemember.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRemember.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkRemember.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRemember.Location = New System.Drawing.Point(16, 56)
        Me.chkRemember.Name = "chkRemember"
        Me.chkRemember.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRemember.Size = New System.Drawing.Size(265, 25)
        Me.chkRemember.TabIndex = 3
        Me.chkRemember.Text = "??Remember Accounting Information"
        '
        'picAccount2
        '
        Me.picAccount2.BackColor = System.Drawing.SystemColors.Control
        Me.picAccount2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picAccount2.Location = New System.Drawing.Point(16, 24)
        Me.picAccount2.Name = "picAccount2"
        Me.picAccount2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picAccount2.Size = New System.Drawing.Size(41, 33)
        Me.picAccount2.TabIndex = 50
        Me.picAccount2.TabStop = False
        '
        'chkUseAccounting
        '
        Me.chkUseAccounting.BackColor = System.Drawing.SystemColors.Control
        Me.chkUseAccounting.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUseAccounting.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkUseAccounting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseAccounting.Location = New System.Drawing.Point(64, 24)
        Me.chkUseAccounting.Name = "chkUseAccounting"
        Me.chkUseAccounting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUseAccounting.Size = New System.Drawing.Size(217, 25)
        Me.chkUseAccounting.TabIndex = 2
        Me.chkUseAccounting.Text = "??Enable Accounting"
        '
        'Line3
        '
        Me.Line3.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line3.Location = New System.Drawing.Point(16, 88)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(264, 1)
        Me.Line3.TabIndex = 51
        '
        'lblNote
        '
        Me.lblNote.BackColor = System.Drawing.SystemColors.Control
        Me.lblNote.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNote.Location = New System.Drawing.Point(16, 152)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNote.Size = New System.Drawing.Size(257, 33)
        Me.lblNote.TabIndex = 28
        Me.lblNote.Text = "??NOTE: Enter Personal account code information on Tiff Setup tab."
        '
        'frameDocmon
        '
        Me.frameDocmon.BackColor = System.Drawing.SystemColors.Control
        Me.frameDocmon.Controls.Add(Me.chkDocmon)
        Me.frameDocmon.Controls.Add(Me.picDocmon)
        Me.frameDocmon.Controls.Add(Me.imgDocmon)
        Me.frameDocmon.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.frameDocmon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameDocmon.Location = New System.Drawing.Point(344, 256)
        Me.frameDocmon.Name = "frameDocmon"
        Me.frameDocmon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameDocmon.Size = New System.Drawing.Size(289, 73)
        Me.frameDocmon.TabIndex = 13
        Me.frameDocmon.TabStop = False
        Me.frameDocmon.Text = "??CentreWare Monitoring"
        Me.frameDocmon.Visible = False
        '
        'chkDocmon
        '
        Me.chkDocmon.BackColor = System.Drawing.SystemColors.Control
        Me.chkDocmon.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDocmon.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkDocmon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDocmon.Location = New System.Drawing.Point(72, 32)
        Me.chkDocmon.Name = "chkDocmon"
        Me.chkDocmon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDocmon.Size = New System.Drawing.Size(209, 25)
        Me.chkDocmon.TabIndex = 14
        Me.chkDocmon.TabStop = False
        Me.chkDocmon.Text = "??Monitor My Jobs"
        Me.chkDocmon.Visible = False
        '
        'picDocmon
        '
        Me.picDocmon.BackColor = System.Drawing.SystemColors.Control
        Me.picDocmon.Enabled = False
        Me.picDocmon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picDocmon.Location = New System.Drawing.Point(16, 24)
        Me.picDocmon.Name = "picDocmon"
        Me.picDocmon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picDocmon.Size = New System.Drawing.Size(41, 41)
        Me.picDocmon.TabIndex = 51
        Me.picDocmon.TabStop = False
        Me.picDocmon.Visible = False
        '
        'imgDocmon
        '
        Me.imgDocmon.ContainingControl = Me
        Me.imgDocmon.Enabled = True
        Me.imgDocmon.Location = New System.Drawing.Point(240, 16)
        Me.imgDocmon.Name = "imgDocmon"
        Me.imgDocmon.OcxState = CType(resources.GetObject("imgDocmon.OcxState"), System.Windows.Forms.AxHost.State)
        Me.imgDocmon.Size = New System.Drawing.Size(38, 38)
        Me.imgDocmon.TabIndex = 53
        '
        'frmHotFolder
        '
        Me.frmHotFolder.BackColor = System.Drawing.SystemColors.Control
        Me.frmHotFolder.Controls.Add(Me.picHot)
        Me.frmHotFolder.Controls.Add(Me.chkHotFolder)
        Me.frmHotFolder.Controls.Add(Me.cmdHotFolder)
        Me.frmHotFolder.Controls.Add(Me.imgHot)
        Me.frmHotFolder.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.frmHotFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmHotFolder.Location = New System.Drawing.Point(16, 240)
        Me.frmHotFolder.Name = "frmHotFolder"
        Me.frmHotFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmHotFolder.Size = New System.Drawing.Size(289, 97)
        Me.frmHotFolder.TabIndex = 6
        Me.frmHotFolder.TabStop = False
        Me.frmHotFolder.Text = "Hot Folder"
        Me.frmHotFolder.Visible = False
        '
        'picHot
        '
        Me.picHot.BackColor = System.Drawing.SystemColors.Control
        Me.picHot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picHot.Location = New System.Drawing.Point(24, 16)
        Me.picHot.Name = "picHot"
        Me.picHot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picHot.Size = New System.Drawing.Size(49, 41)
        Me.picHot.TabIndex = 90
        Me.picHot.TabStop = False
        '
        'chkHotFolder
        '
        Me.chkHotFolder.BackColor = System.Drawing.SystemColors.Control
        Me.chkHotFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkHotFolder.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkHotFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHotFolder.Location = New System.Drawing.Point(88, 24)
        Me.chkHotFolder.Name = "chkHotFolder"
        Me.chkHotFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkHotFolder.Size = New System.Drawing.Size(193, 25)
        Me.chkHotFolder.TabIndex = 7
        Me.chkHotFolder.Text = "Activate Hot Folder"
        Me.chkHotFolder.Visible = False
        '
        'cmdHotFolder
        '
        Me.cmdHotFolder.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHotFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHotFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHotFolder.Location = New System.Drawing.Point(64, 64)
        Me.cmdHotFolder.Name = "cmdHotFolder"
        Me.cmdHotFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHotFolder.Size = New System.Drawing.Size(161, 30)
        Me.cmdHotFolder.TabIndex = 8
        Me.cmdHotFolder.Text = "Hot Folder Setup..."
        Me.cmdHotFolder.Visible = False
        '
        'imgHot
        '
        Me.imgHot.ContainingControl = Me
        Me.imgHot.Enabled = True
        Me.imgHot.Location = New System.Drawing.Point(240, 112)
        Me.imgHot.Name = "imgHot"
        Me.imgHot.OcxState = CType(resources.GetObject("imgHot.OcxState"), System.Windows.Forms.AxHost.State)
        Me.imgHot.Size = New System.Drawing.Size(38, 38)
        Me.imgHot.TabIndex = 91
        '
        'flbhotfiles
        '
        Me.flbhotfiles.BackColor = System.Drawing.SystemColors.Window
        Me.flbhotfiles.Cursor = System.Windows.Forms.Cursors.Default
        Me.flbhotfiles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.flbhotfiles.Location = New System.Drawing.Point(440, 336)
        Me.flbhotfiles.Name = "flbhotfiles"
        Me.flbhotfiles.Pattern = "*.*"
        Me.flbhotfiles.Size = New System.Drawing.Size(193, 74)
        Me.flbhotfiles.TabIndex = 15
        Me.flbhotfiles.Visible = False
        '
        'gbxSystray
        '
        Me.gbxSystray.BackColor = System.Drawing.SystemColors.Control
        Me.gbxSystray.Controls.Add(Me.chkSysTray)
        Me.gbxSystray.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gbxSystray.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxSystray.Location = New System.Drawing.Point(16, 352)
        Me.gbxSystray.Name = "gbxSystray"
        Me.gbxSystray.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxSystray.Size = New System.Drawing.Size(289, 73)
        Me.gbxSystray.TabIndex = 9
        Me.gbxSystray.TabStop = False
        Me.gbxSystray.Text = "System Tray"
        Me.gbxSystray.Visible = False
        '
        'chkSysTray
        '
        Me.chkSysTray.BackColor = System.Drawing.SystemColors.Control
        Me.chkSysTray.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSysTray.Enabled = False
        Me.chkSysTray.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkSysTray.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSysTray.Location = New System.Drawing.Point(16, 24)
        Me.chkSysTray.Name = "chkSysTray"
        Me.chkSysTray.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSysTray.Size = New System.Drawing.Size(257, 33)
        Me.chkSysTray.TabIndex = 7
        Me.chkSysTray.Text = "Place TIFF Submission Tool Icon in System Tray When Exiting Application"
        Me.chkSysTray.Visible = False
        '
        'optSystemSpooler
        '
        Me.optSystemSpooler.BackColor = System.Drawing.SystemColors.Control
        Me.optSystemSpooler.Checked = True
        Me.optSystemSpooler.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSystemSpooler.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.optSystemSpooler.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSystemSpooler.Location = New System.Drawing.Point(376, 64)
        Me.optSystemSpooler.Name = "optSystemSpooler"
        Me.optSystemSpooler.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSystemSpooler.Size = New System.Drawing.Size(256, 17)
        Me.optSystemSpooler.TabIndex = 11
        Me.optSystemSpooler.TabStop = True
        '
        'optDirectPrinting
        '
        Me.optDirectPrinting.BackColor = System.Drawing.SystemColors.Control
        Me.optDirectPrinting.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDirectPrinting.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.optDirectPrinting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDirectPrinting.Location = New System.Drawing.Point(376, 96)
        Me.optDirectPrinting.Name = "optDirectPrinting"
        Me.optDirectPrinting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDirectPrinting.Size = New System.Drawing.Size(256, 16)
        Me.optDirectPrinting.TabIndex = 12
        '
        'gbxPerformance
        '
        Me.gbxPerformance.BackColor = System.Drawing.SystemColors.Control
        Me.gbxPerformance.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gbxPerformance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxPerformance.Location = New System.Drawing.Point(368, 40)
        Me.gbxPerformance.Name = "gbxPerformance"
        Me.gbxPerformance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbxPerformance.Size = New System.Drawing.Size(272, 89)
        Me.gbxPerformance.TabIndex = 10
        Me.gbxPerformance.TabStop = False
        Me.gbxPerformance.Text = "??Performance"
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.Controls.Add(Me.picicon)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblTitle)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblVersion)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblCopyRight)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblWinVer)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblAdobe)
        Me._SSTab1_TabPage3.Controls.Add(Me.lblAbtObrefen)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(649, 439)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "??About"
        '
        'picicon
        '
        Me.picicon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picicon.Cursor = System.Windows.Forms.Cursors.Default
        Me.picicon.Location = New System.Drawing.Point(227, 77)
        Me.picicon.Name = "picicon"
        Me.picicon.Size = New System.Drawing.Size(181, 203)
        Me.picicon.TabIndex = 0
        Me.picicon.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(184, 296)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(403, 15)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "??Application Title"
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.SystemColors.Control
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVersion.Location = New System.Drawing.Point(184, 312)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(395, 15)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "??Version"
        '
        'lblCopyRight
        '
        Me.lblCopyRight.BackColor = System.Drawing.SystemColors.Control
        Me.lblCopyRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopyRight.Location = New System.Drawing.Point(184, 344)
        Me.lblCopyRight.Name = "lblCopyRight"
        Me.lblCopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCopyRight.Size = New System.Drawing.Size(403, 15)
        Me.lblCopyRight.TabIndex = 4
        Me.lblCopyRight.Text = "??Copyright Obrefen Corp."
        '
        'lblWinVer
        '
        Me.lblWinVer.BackColor = System.Drawing.SystemColors.Control
        Me.lblWinVer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWinVer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWinVer.Location = New System.Drawing.Point(184, 328)
        Me.lblWinVer.Name = "lblWinVer"
        Me.lblWinVer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWinVer.Size = New System.Drawing.Size(403, 15)
        Me.lblWinVer.TabIndex = 3
        Me.lblWinVer.Text = "??for Microsoft Windows 95/98/NT 4.0"
        '
        'lblAdobe
        '
        Me.lblAdobe.BackColor = System.Drawing.SystemColors.Control
        Me.lblAdobe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAdobe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdobe.Location = New System.Drawing.Point(184, 360)
        Me.lblAdobe.Name = "lblAdobe"
        Me.lblAdobe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAdobe.Size = New System.Drawing.Size(409, 33)
        Me.lblAdobe.TabIndex = 5
        Me.lblAdobe.Text = "??Adobe, the Adobe logo, Acrobat, and the Acrobat logo are trade-marks of Adobe S" & _
            "ystems Incorporated."
        '
        'lblAbtObrefen
        '
        Me.lblAbtObrefen.BackColor = System.Drawing.SystemColors.Control
        Me.lblAbtObrefen.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAbtObrefen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAbtObrefen.Location = New System.Drawing.Point(184, 392)
        Me.lblAbtObrefen.Name = "lblAbtObrefen"
        Me.lblAbtObrefen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAbtObrefen.Size = New System.Drawing.Size(393, 17)
        Me.lblAbtObrefen.TabIndex = 6
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'frmSubmit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(669, 504)
        Me.Controls.Add(Me.CommonDialog1)
        Me.Controls.Add(Me.cmdDefaultAll)
        Me.Controls.Add(Me.piclogo)
        Me.Controls.Add(Me.cmdSubmit)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.SSTab1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(163, 128)
        Me.MaximizeBox = False
        Me.Name = "frmSubmit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "??Centreware Tiff Submission Tool"
        CType(Me.CommonDialog1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        CType(Me.udCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frameAccounting.ResumeLayout(False)
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me.gbxPunching.ResumeLayout(False)
        Me.gbxDestination.ResumeLayout(False)
        Me.gbxPaperSummary.ResumeLayout(False)
        Me.gbxJobType.ResumeLayout(False)
        Me.gbxBanner.ResumeLayout(False)
        Me.gbxStaple.ResumeLayout(False)
        Me.gbxPaperSize.ResumeLayout(False)
        Me.gbxDuplex.ResumeLayout(False)
        Me.gbxOrient.ResumeLayout(False)
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me.gbxAccounting.ResumeLayout(False)
        Me.frameDocmon.ResumeLayout(False)
        CType(Me.imgDocmon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmHotFolder.ResumeLayout(False)
        CType(Me.imgHot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxSystray.ResumeLayout(False)
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
