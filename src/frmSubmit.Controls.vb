' Declares the controls of the frmSubmit form as public WithEvents fields, so this part of the
' class holds only references, with no layout or logic. Each field stays Nothing until some code
' assigns an instance to it, and reading a member through it before then throws a
' NullReferenceException. Because the fields are WithEvents, any handler in the class that names a
' field in a Handles clause is attached to whichever instance is currently assigned. Option Strict
' Off allows late binding and implicit narrowing conversions in this file.
Option Strict Off
Option Explicit On

Partial Friend Class frmSubmit
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' This is a VB6 compatibility FileListBox, not a native Windows Forms control. Assigning a new
	''' instance to this WithEvents field moves Handles-bound handlers from the old instance to the
	''' new one.
	''' </summary>
	Public WithEvents File1 As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
	''' <summary>
	''' Public fields let code outside the form read or replace these controls directly. Replacing
	''' one only changes the reference and does not add the new control to the form's Controls
	''' collection.
	''' </summary>
	Public WithEvents lstToSubmit As System.Windows.Forms.ListBox
	Public WithEvents cmdDefaults As System.Windows.Forms.Button
	Public WithEvents picCw As System.Windows.Forms.PictureBox
	''' <summary>
	''' Like File1, this control comes from the Microsoft.VisualBasic.Compatibility library, so that
	''' assembly must be referenced to compile and run.
	''' </summary>
	Public WithEvents Drive1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
	Public WithEvents cmdUpDir As System.Windows.Forms.Button
	Public WithEvents cmdNetConnection As System.Windows.Forms.Button
	Public WithEvents cmdRemoveFromList As System.Windows.Forms.Button
	Public WithEvents cmdAddToList As System.Windows.Forms.Button
	Public WithEvents picPrinter As System.Windows.Forms.PictureBox
	Public WithEvents picTiff As System.Windows.Forms.PictureBox
	Public WithEvents lbldirectory As System.Windows.Forms.TextBox
	Public WithEvents cmdPrinterTrouble As System.Windows.Forms.Button
	Public WithEvents cmdAddAll As System.Windows.Forms.Button
	Public WithEvents cmdRemoveAll As System.Windows.Forms.Button
	Public WithEvents cbxPrinters As System.Windows.Forms.ComboBox
	Public WithEvents cmdAddPrinter As System.Windows.Forms.Button
	Public WithEvents cmdImportFL As System.Windows.Forms.Button
	Public WithEvents cmdExportFL As System.Windows.Forms.Button
	Public WithEvents PicTDC As System.Windows.Forms.PictureBox
	''' <summary>
	''' The leading underscore is part of the identifier. No TabControl field that holds these two
	''' TabPage fields is declared in this file.
	''' </summary>
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents picPunch As System.Windows.Forms.PictureBox
	Public WithEvents chkPunching As System.Windows.Forms.CheckBox
	Public WithEvents gbxPunching As System.Windows.Forms.GroupBox
	Public WithEvents cmdAdvancedPaper As System.Windows.Forms.Button
	Public WithEvents cbxOutput As System.Windows.Forms.ComboBox
	Public WithEvents gbxDestination As System.Windows.Forms.GroupBox
	Public WithEvents picAlert As System.Windows.Forms.PictureBox
	Public WithEvents cmdSelectPaper As System.Windows.Forms.Button
	Public WithEvents lblPaperSummary As System.Windows.Forms.Label
	Public WithEvents gbxPaperSummary As System.Windows.Forms.GroupBox
	Public WithEvents txtJobPassword As System.Windows.Forms.TextBox
	Public WithEvents cmdSetPassWord As System.Windows.Forms.Button
	Public WithEvents picJobType As System.Windows.Forms.PictureBox
	Public WithEvents cbxJobType As System.Windows.Forms.ComboBox
	Public WithEvents lblJobPassword As System.Windows.Forms.Label
	Public WithEvents gbxJobType As System.Windows.Forms.GroupBox
	Public WithEvents chkBanner As System.Windows.Forms.CheckBox
	Public WithEvents picBanner As System.Windows.Forms.PictureBox
	Public WithEvents gbxBanner As System.Windows.Forms.GroupBox
	Public WithEvents cbxStaple As System.Windows.Forms.ComboBox
	Public WithEvents picStaple As System.Windows.Forms.PictureBox
	Public WithEvents gbxStaple As System.Windows.Forms.GroupBox
	Public WithEvents picDuplex As System.Windows.Forms.PictureBox
	Public WithEvents picPaperSize As System.Windows.Forms.PictureBox
	Public WithEvents cmdPoutDefaults As System.Windows.Forms.Button
	Public WithEvents gbxPaperSize As System.Windows.Forms.GroupBox
	Public WithEvents gbxDuplex As System.Windows.Forms.GroupBox
	Public WithEvents picOrientation As System.Windows.Forms.PictureBox
	Public WithEvents gbxOrient As System.Windows.Forms.GroupBox
	Public WithEvents lblalert As System.Windows.Forms.Label
	Public WithEvents lblPdfNote As System.Windows.Forms.Label
	Public WithEvents lblOrientation As System.Windows.Forms.Label
	Public WithEvents lblPaperSize As System.Windows.Forms.Label
	Public WithEvents lblDuplex As System.Windows.Forms.Label
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
End Class
