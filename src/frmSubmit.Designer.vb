Option Strict Off
Option Explicit On
Partial Class frmSubmit
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents chkDisplayUsrId As CheckBox
	Public WithEvents chkDisplayAcctId As CheckBox
	Public WithEvents chkRemember As System.Windows.Forms.CheckBox
	Public WithEvents picAccount2 As System.Windows.Forms.PictureBox
	Public WithEvents chkUseAccounting As CheckBox
	Public WithEvents Line3 As System.Windows.Forms.Label
	Public WithEvents lblNote As System.Windows.Forms.Label
	Public WithEvents gbxAccounting As System.Windows.Forms.GroupBox
	Public WithEvents chkDocmon As CheckBox
	Public WithEvents picDocmon As System.Windows.Forms.PictureBox
	Public WithEvents imgDocmon As AxComctlLib.AxImageList
	Public WithEvents lblWinVer As System.Windows.Forms.Label
	Public WithEvents frameDocmon As System.Windows.Forms.GroupBox
	Public WithEvents picHot As System.Windows.Forms.PictureBox
	Public WithEvents chkHotFolder As CheckBox
	Public WithEvents cmdHotFolder As System.Windows.Forms.Button
	Public WithEvents imgHot As AxComctlLib.AxImageList
	Public WithEvents frmHotFolder As System.Windows.Forms.GroupBox
	Public WithEvents flbhotfiles As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents chkSysTray As CheckBox
	Public WithEvents gbxSystray As System.Windows.Forms.GroupBox
	Public WithEvents gbxPerformance As System.Windows.Forms.GroupBox
	Public WithEvents optSystemSpooler As System.Windows.Forms.RadioButton
	Public WithEvents optDirectPrinting As System.Windows.Forms.RadioButton
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents picicon As System.Windows.Forms.PictureBox
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents lblVersion As System.Windows.Forms.Label
	Public WithEvents lblCopyRight As System.Windows.Forms.Label
	Public WithEvents lblAdobe As System.Windows.Forms.Label
	Public WithEvents lblAbtObrefen As System.Windows.Forms.Label
	Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Friend WithEvents ListView1 As System.Windows.Forms.ListView
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents lvSubmit As System.Windows.Forms.ListView
	Friend WithEvents Dir1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
	Friend WithEvents cbxOrientation As System.Windows.Forms.ComboBox
	Friend WithEvents cbxPaperSize As System.Windows.Forms.ComboBox
	Friend WithEvents cbxDuplex As System.Windows.Forms.ComboBox
	Public WithEvents udCopies As System.Windows.Forms.NumericUpDown
#End Region 
End Class
