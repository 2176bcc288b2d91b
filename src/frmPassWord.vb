' Collects a numeric secure print ID, requires it to be typed twice identically, and stores it in
' the registry as the SecurePassword setting under "Startup Values". Load fills the captions from
' frmSubmit's resource manager and preloads any saved ID into both boxes. TextChanged unlocks the
' confirm box only after four characters. OK saves and closes only when the two boxes match.
' KeyPress, KeyUp, MouseDown and MouseUp share PassWordTxt, so keys can change the text but a
' mouse edit is undone on release.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Friend Class frmPassWord
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Last text reached by typing or seen at a mouse press; MouseUp writes it back into the box.
	''' </summary>
	Private PassWordTxt As String

    Private m_IsInitializing As Boolean

    ''' <summary>
    ''' True while the constructor runs InitializeComponent, so TextChanged ignores events raised
    ''' while the designer sets up the controls.
    ''' </summary>
    Private Property IsInitializing() As Boolean
        Get
            Return m_IsInitializing
        End Get
        Set(ByVal value As Boolean)
            m_IsInitializing = value
        End Set
    End Property

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmPassWord
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmPassWord
		Get
			' Builds a new form when none exists or the last one was closed and disposed; the flag
			' tells the constructor that this instance is the default one.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPassWord()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal value As frmPassWord)
			m_vb6FormDefInstance = value
		End Set
	End Property
#End Region 

    Public Sub New()
        MyBase.New()

        IsInitializing = True

        ' Only the first instance can become the default: one built by the DefInstance getter, or
        ' one of the startup form's type; the Try swallows any failure of the entry-point lookup.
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

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        IsInitializing = False
        ' KeyUp has no Handles clause, so it is wired here, after the controls exist.
        AddHandler txtPassword.KeyUp, AddressOf txtPassword_KeyUp
    End Sub
    ''' <summary>
    ''' Accepts a job password of 4 to 10 characters, read from frmSubmit's default instance; for
    ''' example, "123" fails and "12345" passes.
    ''' </summary>
    Private Function ValidPassword() As Boolean
		Dim strJobPW As String
			
		strJobPW = frmSubmit.DefInstance.txtJobPassword.Text
			
		If (Len(strJobPW) < 4) Or (Len(strJobPW) > 10) Then
				'PasswordTxt is invalid
			ValidPassword = False
		Else
				'PasswordTxt is valid
			ValidPassword = True
		End If
			
	End Function
	
	Private Function bValidPasswordEntered() As Boolean
		
		' Two empty boxes also match, so OK then stores an empty value.
		If txtPassword.Text = txtConfirmPassword.Text Then
			bValidPasswordEntered = True
		Else
			bValidPasswordEntered = False
		End If
		
	End Function
	
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        Me.Close()
	End Sub
	
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        ' Asks WinHelp to show the index of the help file at HelpFilePath, owned by the active
        ' window.
        Call WinHelp(GetActiveWindow(), HelpFilePath, HELP_INDEX, 0)
	End Sub
	
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        If bValidPasswordEntered() Then

            ' Load reads this value back with GetSetting, using the same section and key.
            SaveSetting("CentreWare TIFF Submission Tool", "Startup Values", "SecurePassword", Me.txtPassword.Text)

            Me.Close()
        Else
            MsgBox(frmSubmit.DefInstance.myManager.GetString("str10308"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, frmSubmit.DefInstance.myManager.GetString("str10307"))
            ' Nothing is saved; focus goes back to the first box so the user can retype.
            Me.txtPassword.Focus()
        End If
	End Sub
	
    Private Sub frmPassWord_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim strPasswordText As String

        frmPassWord.DefInstance.Text = frmSubmit.DefInstance.myManager.GetString("str10302")
        Me.lblPassword.Text = frmSubmit.DefInstance.myManager.GetString("str10303")
        Me.txtPassword.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str10303")
        Me.lblConfirm.Text = frmSubmit.DefInstance.myManager.GetString("str10304")
        Me.txtConfirmPassword.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str10304")
        Me.lblNote.Text = frmSubmit.DefInstance.myManager.GetString("str10305")            'Note:
        Me.lblTip.Text = frmSubmit.DefInstance.myManager.GetString("str10306")             'After submitting the job, go to the Document Centre Control Panel, select the job list, press ''Release'', and enter this Secure Print ID to retrieve your job
        Me.lblTip.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str10306")

        Me.cmdOK.Text = frmSubmit.DefInstance.myManager.GetString("str6401")
        Me.cmdOK.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str6401")

        Me.cmdCancel.Text = frmSubmit.DefInstance.myManager.GetString("str6402")
        Me.cmdCancel.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str6402")
        Me.cmdHelp.Text = frmSubmit.DefInstance.myManager.GetString("str6404")
        Me.cmdHelp.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str6404")

        ' The default "" means no ID has been saved yet.
        strPasswordText = GetSetting("CentreWare TIFF Submission Tool", "Startup Values", "SecurePassword", "")

        If strPasswordText = "" Then
            Me.txtConfirmPassword.Enabled = False
        Else
            ' Assigning here raises TextChanged, since IsInitializing is already False; whatever
            ' that handler does, the next two lines refill and enable the confirm box.
            Me.txtPassword.Text = strPasswordText
            Me.txtConfirmPassword.Text = strPasswordText
            Me.txtConfirmPassword.Enabled = True
        End If
	End Sub
	
    Private Sub txtPassword_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPassword.TextChanged
        If IsInitializing Then Exit Sub
        ' More than three characters, so at least four, unlocks confirmation; dropping below four
        ' clears and disables the confirm box, so an old confirmation cannot match.
        If Len(Me.txtPassword.text) > 3 Then
            Me.txtConfirmPassword.Enabled = True
        Else
            Me.txtConfirmPassword.Text = ""
            Me.txtConfirmPassword.Enabled = False
        End If

	End Sub
	
    Private Sub txtPassword_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        Dim i As Integer = 0
        ' With Option Strict Off, Asc(0) and Asc(9) turn the numbers into the characters "0" and
        ' "9", codes 48 and 57, so only digits pass; for example, "a" (97) leaves i at 0.
        If KeyAscii >= Asc(0) And KeyAscii <= Asc(9) Then
            i = KeyAscii
        End If
        ' Backspace is code 8 and is kept so typed digits can be deleted.
        If KeyAscii = 8 Then
            i = 8 ' backspace allowed
        End If
        KeyAscii = i
        ' Any other key ends as 0 and is swallowed by setting Handled.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
    ' Typed text is the text to keep; MouseUp puts it back after a mouse edit.
    Private Sub txtPassword_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        PassWordTxt = Me.txtPassword.Text
    End Sub

    Private Sub txtPassword_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtPassword.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000

        ' This snapshot is what MouseUp restores, so any change made while the mouse is down is
        ' undone.
        PassWordTxt = Me.txtPassword.Text ' Save the text before it gets mouse-edited

    End Sub
	
    Private Sub txtPassword_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtPassword.MouseUp
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000

        ' Puts back the snapshot, discarding any change made with the mouse between press and
        ' release.
        Me.txtPassword.Text = PassWordTxt ' Don't let them mouse-edit the field

    End Sub
End Class
