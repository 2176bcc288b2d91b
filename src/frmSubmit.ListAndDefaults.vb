' Handles button, list and resize events for the submit form. These events restore output options
' to their first choices, remove selected entries from the submit list, move the folder view up
' one level and refill the file list. Whether cmdRemoveFromList is enabled acts as shared state:
' the list selection handler turns it on when any entry is selected, and removal or leaving the
' button turns it off. cmdRemoveAll and cmdExportFL are turned off once lvSubmit is empty. After a
' folder change or a resize, the view is refilled through FillListViewBox.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
'Preferred Printer Selection
'Kept separate from main form solely for tidyness. Increasingly the data handling for frmSubmit is becoming more and more complex, so the physical file is becoming unwieldy. Therefore we've extracted this chunk of code to its own file.
Partial Friend Class frmSubmit
	Inherits System.Windows.Forms.Form

    Private Sub cmdPoutDefaults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPoutDefaults.Click
        iPaperColor = 0
        iPaperType = 0
        iPaperSize = 0
        iPaperTray = 0

        ' Each combo moves to its first entry only if it has entries, so an empty combo is left
        ' alone instead of raising an error.
        If cbxOutput.Items.Count > 0 Then cbxOutput.SelectedIndex = 0
        If cbxJobType.Items.Count > 0 Then cbxJobType.SelectedIndex = 0
        If cbxDuplex.Items.Count > 0 Then cbxDuplex.SelectedIndex = 0
        If cbxPaperSize.Items.Count > 0 Then cbxPaperSize.SelectedIndex = 0
        If cbxOrientation.Items.Count > 0 Then cbxOrientation.SelectedIndex = 0

        ' Both pictures are cleared, reloaded with the same resource bitmap using fuchsia as the
        ' transparent colour, and then redrawn.
        picDuplex.Image = Nothing
        picDuplex.Image = LoadBitmapFromResource("bmp157", System.Drawing.Color.Fuchsia)
        picDuplex.Refresh()
        picOrientation.Image = Nothing
        picOrientation.Image = LoadBitmapFromResource("bmp157", System.Drawing.Color.Fuchsia)
        picOrientation.Refresh()
        chkPunching.CheckState = System.Windows.Forms.CheckState.Unchecked

        ' When bDocCentre is set, the banner is checked and the second staple entry is chosen, but
        ' only if the combo has at least two entries.
        If bDocCentre Then
            chkBanner.CheckState = System.Windows.Forms.CheckState.Checked
            If cbxStaple.Items.Count > 1 Then cbxStaple.SelectedIndex = 1
        Else
            chkBanner.CheckState = System.Windows.Forms.CheckState.Unchecked
            If cbxStaple.Items.Count > 0 Then cbxStaple.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmdRemoveFromList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemoveFromList.Click
' The loop removes the first selected item and then restarts from the top. Removal shifts the
' later indices, and the loop's upper bound was fixed before the removal. The handler ends only
' after a full pass finds no selected item.
GO_AGAIN:
        For i As Short = 0 To lvSubmit.Items.Count - 1
            If lvSubmit.Items(i).Selected Then
                lvSubmit.Items.Remove(lvSubmit.Items(i))
                cmdRemoveFromList.Enabled = False
                GoTo GO_AGAIN
            End If
        Next i

        ' Once the list is empty, removing all and exporting are disabled.
        If lvSubmit.Items.Count = 0 Then
            cmdRemoveAll.Enabled = False
            cmdExportFL.Enabled = False
        End If
    End Sub

    Private Sub cmdRemoveFromList_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemoveFromList.Leave
        cmdRemoveFromList.Enabled = False
    End Sub

    Private Sub cmdUpDir_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpDir.Click
        ' The flag is set before Dir1.Path changes, so any code run by that change sees it set.
        bListDblClick = True
        Dim myLocation As Short
        Dim myPath As String

        ' The part of Dir1.Path up to the position FindFileName returns is kept. Its first two
        ' characters are passed to StorePath along with it.
        myLocation = FindFileName((Dir1.Path))
        myPath = VB.Left(Dir1.Path, myLocation)
        Dir1.Path = StorePath((VB.Left(myPath, 2)), myPath)

        FillListViewBox()
    End Sub

    Private Sub frmSubmit_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Skipped while the form is being initialised.
        If IsInitializing Then Exit Sub

        File1.Refresh()
        Dir1.Refresh()
        FillListViewBox()
    End Sub
    Private Sub lstToSubmit_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstToSubmit.SelectedIndexChanged
        If IsInitializing Then Exit Sub

        Dim Count As Short
        Dim bItemSelected As Boolean
        bItemSelected = False

        ' The scan stops at the first selected entry. The remove button is enabled only if one is
        ' found.
        For Count = 0 To lstToSubmit.Items.Count - 1
            If lstToSubmit.GetSelected(Count) = True Then
                bItemSelected = True
                Exit For
            End If
        Next Count

        If bItemSelected = True Then
            cmdRemoveFromList.Enabled = True
        Else
            cmdRemoveFromList.Enabled = False
        End If

    End Sub
End Class
