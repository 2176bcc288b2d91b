Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
'Browsing, the submit list and the option pictures.
Partial Friend Class frmSubmit
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The current folder follows Dir1, since the file pane's names are relative to it
	''' (SupportedCompressType opens them so). The pane is refilled unless the caller that moved
	''' Dir1 does it itself and said so in bListDblClick.
	''' </summary>
	Private Sub Dir1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dir1.Change
		ChDir(Dir1.Path)
		If bListDblClick Then
			bListDblClick = False
		Else
			FillListViewBox()
		End If
	End Sub

	''' <summary>
	''' A click on a folder (image 0) opens it, as cmdUpDir_Click goes up; a click on files enables
	''' Add while any is selected. Folders come first, in Dir1's order.
	''' </summary>
	Private Sub ListView1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ListView1.Click
		Dim Item As System.Windows.Forms.ListViewItem
		Dim myPath As String

		If ListView1.FocusedItem IsNot Nothing AndAlso ListView1.FocusedItem.ImageIndex = 0 Then
			myPath = Dir1.DirList(ListView1.FocusedItem.Index)
			bListDblClick = True
			Dir1.Path = StorePath(VB.Left(myPath, 2), myPath)
			FillListViewBox()
			Exit Sub
		End If
		cmdAddToList.Enabled = False
		For Each Item In ListView1.SelectedItems
			If Item.ImageIndex <> 0 Then cmdAddToList.Enabled = True
		Next Item
	End Sub

	' A new drive moves Dir1 there, unless Dir1 is already on it (FillListViewBox shows its drive).
	Private Sub Drive1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Drive1.SelectedIndexChanged
		If IsInitializing Or Drive1.Drive Is Nothing Then Exit Sub
		If Not (Dir1.Path & "\").StartsWith(Drive1.Drive.TrimEnd("\") & "\", StringComparison.OrdinalIgnoreCase) Then
			Dir1.Path = Drive1.Drive
		End If
	End Sub

	Private Sub File1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles File1.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		cmdAddToList.Enabled = File1.SelectedIndex >= 0
	End Sub

	' Remove is usable while an item of the list is selected, also once the focus moves to it.
	Private Sub lvSubmit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvSubmit.Click, lvSubmit.Enter, lvSubmit.Leave
		If IsInitializing Then Exit Sub
		cmdRemoveFromList.Enabled = lvSubmit.SelectedItems.Count > 0
	End Sub

	Private Sub SSTab1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTab1.SelectedIndexChanged
		If IsInitializing Then Exit Sub
		If SSTab1.SelectedIndex = 1 Then
			lblPdfNote.Visible = PdfFileInList()
			FillPaperSummary()
		End If
	End Sub

	' bmp157 shows an option that is not specified.
	Private Sub cbxDuplex_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbxDuplex.SelectedIndexChanged
		If IsInitializing Or cbxDuplex.SelectedIndex < 0 Then Exit Sub
		picDuplex.Image = LoadBitmapFromResource(VB.Choose(cbxDuplex.SelectedIndex + 1, "bmp157", "bmp160", "bmp161", "bmp162"), Color.Fuchsia)
	End Sub

	Private Sub cbxOrientation_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbxOrientation.SelectedIndexChanged
		If IsInitializing Or cbxOrientation.SelectedIndex < 0 Then Exit Sub
		picOrientation.Image = LoadBitmapFromResource(VB.Choose(cbxOrientation.SelectedIndex + 1, "bmp157", "bmp163", "bmp164"), Color.Fuchsia)
	End Sub

	Private Sub cbxPaperSize_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbxPaperSize.SelectedIndexChanged
		If IsInitializing Or cbxPaperSize.SelectedIndex < 0 Then Exit Sub
		If cbxPaperSize.SelectedIndex > 0 Then
			picPaperSize.Image = LoadBitmapFromResource("bmp165", Color.Fuchsia)
		Else
			picPaperSize.Image = LoadBitmapFromResource("bmp157", Color.Fuchsia)
		End If
	End Sub

	''' <summary>
	''' As picBanner's pair: a left click on an enabled picture steps the option it shows, a
	''' check box toggling and a list moving to its next entry (back to the first after the last).
	''' </summary>
	Private Sub OptionPicture_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picAccount2.MouseDown, picDuplex.MouseDown, picJobType.MouseDown, picOrientation.MouseDown, picPaperSize.MouseDown, picPunch.MouseDown, picStaple.MouseDown, picHot.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Box As Object

		If Button <> 1 Or Not eventSender.Enabled Then Exit Sub
		eventSender.Cursor = fingerd
		Select Case eventSender.Name
			Case "picAccount2" : Box = chkUseAccounting
			Case "picPunch" : Box = chkPunching
			Case "picHot" : Box = chkHotFolder
			Case "picDuplex" : Box = cbxDuplex
			Case "picJobType" : Box = cbxJobType
			Case "picOrientation" : Box = cbxOrientation
			Case "picPaperSize" : Box = cbxPaperSize
			Case Else : Box = cbxStaple
		End Select
		If TypeOf Box Is System.Windows.Forms.CheckBox Then
			' Through CheckState, which raises CheckStateChanged (Mono's Checked does not).
			Box.CheckState = If(Box.Checked, System.Windows.Forms.CheckState.Unchecked, System.Windows.Forms.CheckState.Checked)
		ElseIf Box.Items.Count > 0 Then
			Box.SelectedIndex = (Box.SelectedIndex + 1) Mod Box.Items.Count
		End If
	End Sub

	Private Sub OptionPicture_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picAccount2.MouseUp, picDuplex.MouseUp, picJobType.MouseUp, picOrientation.MouseUp, picPaperSize.MouseUp, picPunch.MouseUp, picStaple.MouseUp, picHot.MouseUp
		eventSender.Cursor = finger
	End Sub

	' Digits and backspace only, as frmPassWord's password box.
	Private Sub Digits_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtJobPassword.KeyPress, txtPassword.KeyPress, txtUserId.KeyPress
		If (eventArgs.KeyChar < "0" Or eventArgs.KeyChar > "9") And eventArgs.KeyChar <> Chr(8) Then
			eventArgs.Handled = True
		End If
	End Sub

	' No mouse editing: what the mouse changed between down and up is put back.
	Private Sub txtPassword_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtPassword.MouseDown
		AcctTxt = txtPassword.Text
	End Sub

	Private Sub txtPassword_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtPassword.MouseUp
		txtPassword.Text = AcctTxt
	End Sub

	Private Sub txtUserId_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtUserId.MouseDown
		UserTxt = txtUserId.Text
	End Sub

	Private Sub txtUserId_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtUserId.MouseUp
		txtUserId.Text = UserTxt
	End Sub

	' The hot folder (hidden in the designer): Timer1 runs while it is active.
	Private Sub chkHotFolder_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkHotFolder.CheckStateChanged
		If IsInitializing Then Exit Sub
		Timer1.Enabled = chkHotFolder.Checked
		If chkHotFolder.Checked Then ProcessHotFolder1()
	End Sub

	' The folder shown becomes the hot folder.
	Private Sub cmdHotFolder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHotFolder.Click
		HotFolder = Dir1.Path
	End Sub
End Class
