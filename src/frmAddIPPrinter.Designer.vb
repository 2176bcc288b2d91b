Option Strict Off
Option Explicit On
Partial Class frmAddIPPrinter
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		IsInitializing = True
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cbxIPPrinterFamily As System.Windows.Forms.ComboBox
	Public WithEvents optRAW As System.Windows.Forms.RadioButton
	Public WithEvents optLPR As System.Windows.Forms.RadioButton
	Public WithEvents txtQueue As System.Windows.Forms.TextBox
	Public WithEvents txtPort As System.Windows.Forms.TextBox
	Public WithEvents txtAddress As System.Windows.Forms.TextBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents lblIPPrinterFamily As System.Windows.Forms.Label
	Public WithEvents lblAddress As System.Windows.Forms.Label
	Public WithEvents lblQueue As System.Windows.Forms.Label
	Public WithEvents lblPort As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbxIPPrinterFamily = New System.Windows.Forms.ComboBox
        Me.optRAW = New System.Windows.Forms.RadioButton
        Me.optLPR = New System.Windows.Forms.RadioButton
        Me.txtQueue = New System.Windows.Forms.TextBox
        Me.txtPort = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.lblIPPrinterFamily = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblQueue = New System.Windows.Forms.Label
        Me.lblPort = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cbxIPPrinterFamily
        '
        Me.cbxIPPrinterFamily.BackColor = System.Drawing.SystemColors.Window
        Me.cbxIPPrinterFamily.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbxIPPrinterFamily.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxIPPrinterFamily.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbxIPPrinterFamily.Location = New System.Drawing.Point(32, 232)
        Me.cbxIPPrinterFamily.Name = "cbxIPPrinterFamily"
        Me.cbxIPPrinterFamily.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbxIPPrinterFamily.Size = New System.Drawing.Size(257, 22)
        Me.cbxIPPrinterFamily.TabIndex = 5
        '
        'optRAW
        '
        Me.optRAW.BackColor = System.Drawing.SystemColors.Control
        Me.optRAW.Checked = True
        Me.optRAW.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRAW.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optRAW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRAW.Location = New System.Drawing.Point(32, 176)
        Me.optRAW.Name = "optRAW"
        Me.optRAW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRAW.Size = New System.Drawing.Size(249, 17)
        Me.optRAW.TabIndex = 4
        Me.optRAW.TabStop = True
        Me.optRAW.Text = "??Port 9100 Printing"
        '
        'optLPR
        '
        Me.optLPR.BackColor = System.Drawing.SystemColors.Control
        Me.optLPR.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLPR.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optLPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLPR.Location = New System.Drawing.Point(32, 144)
        Me.optLPR.Name = "optLPR"
        Me.optLPR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optLPR.Size = New System.Drawing.Size(249, 17)
        Me.optLPR.TabIndex = 3
        Me.optLPR.Text = "??LPR Printing"
        '
        'txtQueue
        '
        Me.txtQueue.AcceptsReturn = True
        Me.txtQueue.AutoSize = False
        Me.txtQueue.BackColor = System.Drawing.SystemColors.Window
        Me.txtQueue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQueue.Enabled = False
        Me.txtQueue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQueue.Location = New System.Drawing.Point(192, 112)
        Me.txtQueue.MaxLength = 0
        Me.txtQueue.Name = "txtQueue"
        Me.txtQueue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQueue.Size = New System.Drawing.Size(97, 19)
        Me.txtQueue.TabIndex = 2
        Me.txtQueue.Text = "lp"
        '
        'txtPort
        '
        Me.txtPort.AcceptsReturn = True
        Me.txtPort.AutoSize = False
        Me.txtPort.BackColor = System.Drawing.SystemColors.Window
        Me.txtPort.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPort.Location = New System.Drawing.Point(192, 80)
        Me.txtPort.MaxLength = 0
        Me.txtPort.Name = "txtPort"
        Me.txtPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPort.Size = New System.Drawing.Size(97, 19)
        Me.txtPort.TabIndex = 1
        Me.txtPort.Text = "9100"
        '
        'txtAddress
        '
        Me.txtAddress.AcceptsReturn = True
        Me.txtAddress.AutoSize = False
        Me.txtAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAddress.Location = New System.Drawing.Point(8, 48)
        Me.txtAddress.MaxLength = 0
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAddress.Size = New System.Drawing.Size(321, 19)
        Me.txtAddress.TabIndex = 0
        Me.txtAddress.Text = ""
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(80, 264)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(81, 30)
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Text = "??Ok"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(168, 264)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(81, 30)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "??Cancel"
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(256, 264)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.Size = New System.Drawing.Size(81, 30)
        Me.cmdHelp.TabIndex = 8
        Me.cmdHelp.Text = "??Help"
        '
        'lblIPPrinterFamily
        '
        Me.lblIPPrinterFamily.BackColor = System.Drawing.SystemColors.Control
        Me.lblIPPrinterFamily.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIPPrinterFamily.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIPPrinterFamily.Location = New System.Drawing.Point(32, 208)
        Me.lblIPPrinterFamily.Name = "lblIPPrinterFamily"
        Me.lblIPPrinterFamily.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIPPrinterFamily.Size = New System.Drawing.Size(257, 17)
        Me.lblIPPrinterFamily.TabIndex = 12
        Me.lblIPPrinterFamily.Text = "??Printer Family"
        '
        'lblAddress
        '
        Me.lblAddress.BackColor = System.Drawing.SystemColors.Control
        Me.lblAddress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddress.Location = New System.Drawing.Point(8, 16)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAddress.Size = New System.Drawing.Size(321, 17)
        Me.lblAddress.TabIndex = 10
        Me.lblAddress.Text = "??Enter printer hostname or IP address"
        '
        'lblQueue
        '
        Me.lblQueue.BackColor = System.Drawing.SystemColors.Control
        Me.lblQueue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQueue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQueue.Location = New System.Drawing.Point(0, 112)
        Me.lblQueue.Name = "lblQueue"
        Me.lblQueue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQueue.Size = New System.Drawing.Size(177, 19)
        Me.lblQueue.TabIndex = 9
        Me.lblQueue.Text = "??Enter queue name"
        Me.lblQueue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPort
        '
        Me.lblPort.BackColor = System.Drawing.SystemColors.Control
        Me.lblPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPort.Location = New System.Drawing.Point(0, 80)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPort.Size = New System.Drawing.Size(177, 19)
        Me.lblPort.TabIndex = 7
        Me.lblPort.Text = "??Enter port number"
        Me.lblPort.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmAddIPPrinter
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(340, 295)
        Me.Controls.Add(Me.cbxIPPrinterFamily)
        Me.Controls.Add(Me.optRAW)
        Me.Controls.Add(Me.optLPR)
        Me.Controls.Add(Me.txtQueue)
        Me.Controls.Add(Me.txtPort)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.lblIPPrinterFamily)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblQueue)
        Me.Controls.Add(Me.lblPort)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddIPPrinter"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "??Add Printer"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
