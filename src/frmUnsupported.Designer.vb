Option Strict Off
Option Explicit On
Partial Class frmUnsupported
#Region "Windows Form Designer generated code "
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
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents chkDontShow As System.Windows.Forms.CheckBox
	Public WithEvents picPrinter As System.Windows.Forms.PictureBox
	Public WithEvents lblUnsupported2 As System.Windows.Forms.Label
	Public WithEvents lblUnsupported1 As System.Windows.Forms.Label
	Public WithEvents imgPrinter As AxComctlLib.AxImageList
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUnsupported))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
Me.cmdOK = New System.Windows.Forms.Button
Me.chkDontShow = New System.Windows.Forms.CheckBox
Me.picPrinter = New System.Windows.Forms.PictureBox
Me.lblUnsupported2 = New System.Windows.Forms.Label
Me.lblUnsupported1 = New System.Windows.Forms.Label
Me.imgPrinter = New AxComctlLib.AxImageList
CType(Me.imgPrinter, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'cmdOK
'
Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.System
Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdOK.Location = New System.Drawing.Point(296, 208)
Me.cmdOK.Name = "cmdOK"
Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdOK.Size = New System.Drawing.Size(81, 30)
Me.cmdOK.TabIndex = 3
Me.cmdOK.Text = "??OK"
'
'chkDontShow
'
Me.chkDontShow.BackColor = System.Drawing.SystemColors.Control
Me.chkDontShow.Cursor = System.Windows.Forms.Cursors.Default
Me.chkDontShow.FlatStyle = System.Windows.Forms.FlatStyle.System
Me.chkDontShow.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkDontShow.Location = New System.Drawing.Point(72, 176)
Me.chkDontShow.Name = "chkDontShow"
Me.chkDontShow.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkDontShow.Size = New System.Drawing.Size(313, 17)
Me.chkDontShow.TabIndex = 2
Me.chkDontShow.Text = "??In the future, do not show this warning"
'
'picPrinter
'
Me.picPrinter.BackColor = System.Drawing.SystemColors.Control
Me.picPrinter.Cursor = System.Windows.Forms.Cursors.Default
Me.picPrinter.ForeColor = System.Drawing.SystemColors.ControlText
Me.picPrinter.Location = New System.Drawing.Point(16, 16)
Me.picPrinter.Name = "picPrinter"
Me.picPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.picPrinter.Size = New System.Drawing.Size(49, 41)
Me.picPrinter.TabIndex = 0
Me.picPrinter.TabStop = False
'
'lblUnsupported2
'
Me.lblUnsupported2.BackColor = System.Drawing.SystemColors.Control
Me.lblUnsupported2.Cursor = System.Windows.Forms.Cursors.Default
Me.lblUnsupported2.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblUnsupported2.Location = New System.Drawing.Point(72, 56)
Me.lblUnsupported2.Name = "lblUnsupported2"
Me.lblUnsupported2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblUnsupported2.Size = New System.Drawing.Size(305, 105)
Me.lblUnsupported2.TabIndex = 1
Me.lblUnsupported2.Text = "??The printer you have selected does not support all the features offered by the " & _
"TIFF Submission Tool.  You will not be able to utilize the features on the Paper" & _
"/Output and User Preferences tabs.                                               " & _
"                                You can print TIFF and PDF files on this printer, bu" & _
"t you can only print one copy at a time."
'
'lblUnsupported1
'
Me.lblUnsupported1.AccessibleDescription = ""
Me.lblUnsupported1.AccessibleName = ""
Me.lblUnsupported1.BackColor = System.Drawing.SystemColors.Control
Me.lblUnsupported1.Cursor = System.Windows.Forms.Cursors.Default
Me.lblUnsupported1.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblUnsupported1.Location = New System.Drawing.Point(72, 16)
Me.lblUnsupported1.Name = "lblUnsupported1"
Me.lblUnsupported1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblUnsupported1.Size = New System.Drawing.Size(321, 25)
Me.lblUnsupported1.TabIndex = 0
Me.lblUnsupported1.Text = "??You have selected an unsupported printer."
'
'imgPrinter
'
Me.imgPrinter.Enabled = True
Me.imgPrinter.Location = New System.Drawing.Point(8, 80)
Me.imgPrinter.Name = "imgPrinter"
Me.imgPrinter.OcxState = CType(resources.GetObject("imgPrinter.OcxState"), System.Windows.Forms.AxHost.State)
Me.imgPrinter.Size = New System.Drawing.Size(38, 38)
Me.imgPrinter.TabIndex = 5
'
'frmUnsupported
'
Me.AcceptButton = Me.cmdOK
Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(398, 242)
Me.ControlBox = False
Me.Controls.Add(Me.cmdOK)
Me.Controls.Add(Me.chkDontShow)
Me.Controls.Add(Me.picPrinter)
Me.Controls.Add(Me.lblUnsupported2)
Me.Controls.Add(Me.lblUnsupported1)
Me.Controls.Add(Me.imgPrinter)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Location = New System.Drawing.Point(3, 22)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "frmUnsupported"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Text = "??UnSupported Printer"
CType(Me.imgPrinter, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
End Sub
#End Region 
End Class
