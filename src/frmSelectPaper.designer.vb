Partial Class frmSelectPaper
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdHelp = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.sstPicker = New System.Windows.Forms.TabControl
		Me._sstPicker_TabPage0 = New System.Windows.Forms.TabPage
		Me.lblSize = New System.Windows.Forms.Label
		Me.lblType = New System.Windows.Forms.Label
		Me.lblColor = New System.Windows.Forms.Label
		Me.Line1 = New System.Windows.Forms.Label
		Me.lblTray = New System.Windows.Forms.Label
		Me.gbxPaperSummary = New System.Windows.Forms.GroupBox
		Me.lblSummary = New System.Windows.Forms.Label
		Me.cbxSize = New System.Windows.Forms.ComboBox
		Me.cbxType = New System.Windows.Forms.ComboBox
		Me.cbxColor = New System.Windows.Forms.ComboBox
		Me.cmdDefaults = New System.Windows.Forms.Button
		Me.cbxTray = New System.Windows.Forms.ComboBox
		Me._sstPicker_TabPage1 = New System.Windows.Forms.TabPage
		Me.sstPicker.SuspendLayout()
		Me._sstPicker_TabPage0.SuspendLayout()
		Me.gbxPaperSummary.SuspendLayout()
		Me.SuspendLayout()
		Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
		Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdHelp.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdHelp.Location = New System.Drawing.Point(344, 296)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdHelp.Size = New System.Drawing.Size(81, 30)
		Me.cmdHelp.TabIndex = 11
		Me.cmdHelp.Text = "cmdHelp"
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(252, 296)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(81, 30)
		Me.cmdCancel.TabIndex = 10
		Me.cmdCancel.Text = "??Cancel"
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(160, 296)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(81, 30)
		Me.cmdOK.TabIndex = 9
		Me.cmdOK.Text = "??OK"
		Me.sstPicker.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
		Me.sstPicker.Controls.Add(Me._sstPicker_TabPage0)
		Me.sstPicker.Controls.Add(Me._sstPicker_TabPage1)
		Me.sstPicker.ItemSize = New System.Drawing.Size(42, 18)
		Me.sstPicker.Location = New System.Drawing.Point(8, 8)
		Me.sstPicker.Name = "sstPicker"
		Me.sstPicker.SelectedIndex = 0
		Me.sstPicker.Size = New System.Drawing.Size(417, 281)
		Me.sstPicker.TabIndex = 0
		Me._sstPicker_TabPage0.Controls.Add(Me.lblSize)
		Me._sstPicker_TabPage0.Controls.Add(Me.lblType)
		Me._sstPicker_TabPage0.Controls.Add(Me.lblColor)
		Me._sstPicker_TabPage0.Controls.Add(Me.Line1)
		Me._sstPicker_TabPage0.Controls.Add(Me.lblTray)
		Me._sstPicker_TabPage0.Controls.Add(Me.gbxPaperSummary)
		Me._sstPicker_TabPage0.Controls.Add(Me.cbxSize)
		Me._sstPicker_TabPage0.Controls.Add(Me.cbxType)
		Me._sstPicker_TabPage0.Controls.Add(Me.cbxColor)
		Me._sstPicker_TabPage0.Controls.Add(Me.cmdDefaults)
		Me._sstPicker_TabPage0.Controls.Add(Me.cbxTray)
		Me._sstPicker_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._sstPicker_TabPage0.Name = "_sstPicker_TabPage0"
		Me._sstPicker_TabPage0.Size = New System.Drawing.Size(409, 255)
		Me._sstPicker_TabPage0.TabIndex = 0
		Me._sstPicker_TabPage0.Text = "??Document Body"
		Me.lblSize.BackColor = System.Drawing.SystemColors.Control
		Me.lblSize.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSize.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSize.Location = New System.Drawing.Point(8, 112)
		Me.lblSize.Name = "lblSize"
		Me.lblSize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSize.Size = New System.Drawing.Size(185, 17)
		Me.lblSize.TabIndex = 3
		Me.lblSize.Text = "??Size:"
		Me.lblType.BackColor = System.Drawing.SystemColors.Control
		Me.lblType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblType.Location = New System.Drawing.Point(8, 152)
		Me.lblType.Name = "lblType"
		Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblType.Size = New System.Drawing.Size(185, 21)
		Me.lblType.TabIndex = 4
		Me.lblType.Text = "??Type:"
		Me.lblColor.BackColor = System.Drawing.SystemColors.Control
		Me.lblColor.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblColor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblColor.Location = New System.Drawing.Point(216, 160)
		Me.lblColor.Name = "lblColor"
		Me.lblColor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblColor.Size = New System.Drawing.Size(185, 17)
		Me.lblColor.TabIndex = 6
		Me.lblColor.Text = "??Color:"
		Me.lblColor.Visible = False
		Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line1.Location = New System.Drawing.Point(8, 240)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(456, 1)
		Me.Line1.TabIndex = 7
		Me.lblTray.BackColor = System.Drawing.SystemColors.Control
		Me.lblTray.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTray.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTray.Location = New System.Drawing.Point(8, 192)
		Me.lblTray.Name = "lblTray"
		Me.lblTray.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTray.Size = New System.Drawing.Size(177, 17)
		Me.lblTray.TabIndex = 12
		Me.lblTray.Text = "??Paper Tray:"
		Me.gbxPaperSummary.BackColor = System.Drawing.SystemColors.Control
		Me.gbxPaperSummary.Controls.Add(Me.lblSummary)
		Me.gbxPaperSummary.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.gbxPaperSummary.ForeColor = System.Drawing.SystemColors.ControlText
		Me.gbxPaperSummary.Location = New System.Drawing.Point(8, 32)
		Me.gbxPaperSummary.Name = "gbxPaperSummary"
		Me.gbxPaperSummary.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.gbxPaperSummary.Size = New System.Drawing.Size(401, 73)
		Me.gbxPaperSummary.TabIndex = 1
		Me.gbxPaperSummary.TabStop = False
		Me.gbxPaperSummary.Text = "??Paper Summary"
		Me.lblSummary.BackColor = System.Drawing.SystemColors.Control
		Me.lblSummary.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSummary.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSummary.Location = New System.Drawing.Point(8, 16)
		Me.lblSummary.Name = "lblSummary"
		Me.lblSummary.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSummary.Size = New System.Drawing.Size(369, 41)
		Me.lblSummary.TabIndex = 14
		Me.lblSummary.Text = "Label1"
		Me.cbxSize.BackColor = System.Drawing.SystemColors.Window
		Me.cbxSize.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbxSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbxSize.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbxSize.Location = New System.Drawing.Point(8, 128)
		Me.cbxSize.Name = "cbxSize"
		Me.cbxSize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbxSize.Size = New System.Drawing.Size(185, 22)
		Me.cbxSize.TabIndex = 2
		Me.cbxType.BackColor = System.Drawing.SystemColors.Window
		Me.cbxType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbxType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbxType.Location = New System.Drawing.Point(8, 168)
		Me.cbxType.Name = "cbxType"
		Me.cbxType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbxType.Size = New System.Drawing.Size(185, 22)
		Me.cbxType.TabIndex = 5
		Me.cbxColor.BackColor = System.Drawing.SystemColors.Window
		Me.cbxColor.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbxColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbxColor.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbxColor.Location = New System.Drawing.Point(216, 176)
		Me.cbxColor.Name = "cbxColor"
		Me.cbxColor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbxColor.Size = New System.Drawing.Size(185, 22)
		Me.cbxColor.TabIndex = 7
		Me.cbxColor.Visible = False
		Me.cmdDefaults.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDefaults.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDefaults.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.cmdDefaults.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDefaults.Location = New System.Drawing.Point(288, 248)
		Me.cmdDefaults.Name = "cmdDefaults"
		Me.cmdDefaults.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDefaults.Size = New System.Drawing.Size(113, 25)
		Me.cmdDefaults.TabIndex = 8
		Me.cmdDefaults.Text = "??Defaults"
		Me.cbxTray.BackColor = System.Drawing.SystemColors.Window
		Me.cbxTray.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbxTray.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbxTray.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbxTray.Location = New System.Drawing.Point(8, 208)
		Me.cbxTray.Name = "cbxTray"
		Me.cbxTray.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbxTray.Size = New System.Drawing.Size(185, 22)
		Me.cbxTray.TabIndex = 13
		Me._sstPicker_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._sstPicker_TabPage1.Name = "_sstPicker_TabPage1"
		Me._sstPicker_TabPage1.Size = New System.Drawing.Size(409, 255)
		Me._sstPicker_TabPage1.TabIndex = 1
		Me._sstPicker_TabPage1.Text = "Tab 1"
		Me.AcceptButton = Me.cmdOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(437, 326)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdHelp)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.sstPicker)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSelectPaper"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "??Select Paper"
		Me.sstPicker.ResumeLayout(False)
		Me._sstPicker_TabPage0.ResumeLayout(False)
		Me.gbxPaperSummary.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
#End Region
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents lblSize As System.Windows.Forms.Label
	Public WithEvents lblType As System.Windows.Forms.Label
	Public WithEvents lblColor As System.Windows.Forms.Label
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents lblTray As System.Windows.Forms.Label
	Public WithEvents lblSummary As System.Windows.Forms.Label
	Public WithEvents gbxPaperSummary As System.Windows.Forms.GroupBox
	Public WithEvents cbxSize As System.Windows.Forms.ComboBox
	Public WithEvents cbxType As System.Windows.Forms.ComboBox
	Public WithEvents cbxColor As System.Windows.Forms.ComboBox
	Public WithEvents cmdDefaults As System.Windows.Forms.Button
	Public WithEvents cbxTray As System.Windows.Forms.ComboBox
	Public WithEvents _sstPicker_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents _sstPicker_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents sstPicker As System.Windows.Forms.TabControl
End Class
