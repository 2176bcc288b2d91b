' Stand-ins for two ActiveX controls that have no COM here: AxMSComDlg.AxCommonDialog (the common
' dialog, working on Windows Forms' file dialogs) and AxComctlLib.AxImageList (which the program
' only places on its forms).
Option Strict Off
Option Explicit On
Imports System.ComponentModel

Namespace AxMSComDlg
    Public Class AxCommonDialog
        Inherits Control
        Implements ISupportInitialize

        Public Const cdlCancel As Integer = 32755
        Private Const cdlOFNOverwritePrompt As Integer = &H2

        Public Property InitDir As String = ""
        Public Property Filter As String = ""
        Public Property Flags As Integer
        Public Property FileName As String = ""
        Public Property CancelError As Boolean
        Public Property OcxState As AxHost.State

        ''' <summary>
        ''' ShowOpen ignores Flags and ShowSave reads only the overwrite-prompt bit, unlike the
        ''' common dialog, whose Flags also set other options, such as requiring that the file
        ''' already exist.
        ''' </summary>
        Public Sub ShowOpen()
            Using dlg As New OpenFileDialog()
                Show(dlg)
            End Using
        End Sub

        Public Sub ShowSave()
            Using dlg As New SaveFileDialog()
                dlg.OverwritePrompt = (Flags And cdlOFNOverwritePrompt) <> 0
                Show(dlg)
            End Using
        End Sub

        ' Cancel leaves FileName as it was and, with CancelError set, raises error 32755.
        Private Sub Show(ByVal dlg As FileDialog)
            dlg.Filter = Filter
            dlg.FileName = FileName
            If InitDir <> "" Then dlg.InitialDirectory = InitDir.Replace("\"c, IO.Path.DirectorySeparatorChar)
            If dlg.ShowDialog() = DialogResult.OK Then
                FileName = dlg.FileName
            ElseIf CancelError Then
                Throw New Runtime.InteropServices.COMException("Cancel was selected.", cdlCancel)
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Visible = False
        End Sub
    End Class
End Namespace

Namespace AxComctlLib
    Public Class AxImageList
        Inherits Control
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State
        Public Property ContainingControl As ContainerControl

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Visible = False
        End Sub
    End Class
End Namespace
