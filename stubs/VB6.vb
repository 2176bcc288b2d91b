' Stand-in for Microsoft.VisualBasic.Compatibility.VB6, the VB6 compatibility library, which Mono
' does not ship. Only the members the program calls: the directory, drive and file list boxes
' (listing the real file system) and TwipsToPixelsY. Their Refresh re-reads the file system; it
' shadows Control.Refresh, which Mono's list controls call themselves.
Option Strict Off
Option Explicit On
Imports System.Collections.Generic
Imports System.IO

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support
        ' A twip is 1/1440 inch; the screen's DPI gives the pixels.
        Public Function TwipsToPixelsY(ByVal Y As Double) As Single
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromHwnd(IntPtr.Zero)
                Return CSng(Y * g.DpiY / 1440)
            End Using
        End Function

        ' The program's paths use backslashes; the file system here wants its own separator.
        Friend Function NativePath(ByVal Path As String) As String
            Return Path.Replace("\"c, System.IO.Path.DirectorySeparatorChar)
        End Function

        Friend Function IsRoot(ByVal Path As String) As Boolean
            Return Path = "\" OrElse (Path.Length = 3 AndAlso Path.EndsWith(":\"))
        End Function
    End Module

    Public Class DirListBox
        Inherits ListBox

        Private m_Path As String = ""
        Private m_Dirs As New List(Of String)
        Public Event Change As EventHandler

        ' The folder shown, without a trailing backslash except at a root, as VB6 keeps it.
        Public Property Path() As String
            Get
                Return m_Path
            End Get
            Set(ByVal Value As String)
                Value = Value.Replace("/"c, "\"c)
                Do While Value.EndsWith("\") AndAlso Not IsRoot(Value)
                    Value = Value.Substring(0, Value.Length - 1)
                Loop
                If Value = "" Then Value = "\"
                If Not Directory.Exists(NativePath(Value)) Then
                    Throw New DirectoryNotFoundException("Path not found: " & Value)
                End If
                Dim changed As Boolean = (Value <> m_Path)
                m_Path = Value
                Refresh()
                If changed Then RaiseEvent Change(Me, EventArgs.Empty)
            End Set
        End Property

        ' The full path of the i-th subfolder of Path.
        Public ReadOnly Property DirList(ByVal Index As Integer) As String
            Get
                Return m_Dirs(Index)
            End Get
        End Property

        Public ReadOnly Property DirListCount() As Integer
            Get
                Return m_Dirs.Count
            End Get
        End Property

        Public Shadows Sub Refresh()
            m_Dirs.Clear()
            Items.Clear()
            If m_Path <> "" Then
                Dim names As New List(Of String)
                For Each d As String In Directory.GetDirectories(NativePath(m_Path))
                    names.Add(System.IO.Path.GetFileName(d))
                Next
                names.Sort(StringComparer.OrdinalIgnoreCase)
                For Each name As String In names
                    m_Dirs.Add(If(m_Path.EndsWith("\"), m_Path, m_Path & "\") & name)
                    Items.Add(name)
                Next
            End If
            MyBase.Refresh()
        End Sub
    End Class

    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            Refresh()
        End Sub

        ' Setting it to any path selects the drive that holds that path.
        Public Property Drive() As String
            Get
                Return CStr(SelectedItem)
            End Get
            Set(ByVal Value As String)
                Value = Value.Replace("/"c, "\"c)
                Dim best As Integer = -1
                For i As Integer = 0 To Items.Count - 1
                    Dim root As String = CStr(Items(i))
                    Dim prefix As String = If(root.EndsWith("\"), root, root & "\")
                    If (Value & "\").StartsWith(prefix, StringComparison.OrdinalIgnoreCase) AndAlso (best < 0 OrElse root.Length > CStr(Items(best)).Length) Then best = i
                Next
                If best >= 0 AndAlso best <> SelectedIndex Then SelectedIndex = best
            End Set
        End Property

        Public Shadows Sub Refresh()
            Dim current As String = CStr(SelectedItem)
            Items.Clear()
            For Each d As String In Directory.GetLogicalDrives()
                Items.Add(d.Replace("/"c, "\"c))
            Next
            If current IsNot Nothing Then Drive = current
            MyBase.Refresh()
        End Sub
    End Class

    Public Class FileListBox
        Inherits ListBox

        Private m_Pattern As String = "*.*"

        ' One or more wildcards separated by semicolons, e.g. "*.tif;*.pdf".
        Public Property Pattern() As String
            Get
                Return m_Pattern
            End Get
            Set(ByVal Value As String)
                m_Pattern = Value
                Refresh()
            End Set
        End Property

        ' Lists the matching files of the current directory.
        Public Shadows Sub Refresh()
            Items.Clear()
            Dim names As New List(Of String)
            For Each p As String In m_Pattern.Split(";"c)
                For Each f As String In Directory.GetFiles(Directory.GetCurrentDirectory(), p.Trim())
                    If Not names.Contains(System.IO.Path.GetFileName(f)) Then names.Add(System.IO.Path.GetFileName(f))
                Next
            Next
            names.Sort(StringComparer.OrdinalIgnoreCase)
            For Each name As String In names
                Items.Add(name)
            Next
            MyBase.Refresh()
        End Sub
    End Class

End Namespace
