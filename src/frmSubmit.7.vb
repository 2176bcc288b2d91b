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
End Class
