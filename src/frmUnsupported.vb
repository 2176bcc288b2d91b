Option Strict Off
Option Explicit On
Partial Friend Class frmUnsupported
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set during construction so handlers raised while InitializeComponent sets control properties
    ''' do not change ShowUnsupportedWarning or save settings.
    ''' </summary>
    Private IsInitializing As Boolean

    Public Sub New()
        MyBase.New()
        IsInitializing = True
        ' Becomes the default instance only when none exists, and only when DefInstance is
        ' creating it or this form is the start-up form.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Any failure reading the entry point is ignored so construction still completes.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IsInitializing = False
    End Sub

    '==========================================================================
    '
    ' METHOD:		chkDontShow_CheckStateChanged
    '
    ' PURPOSE:		Called when the Don't show this message check box is clicked
    '
    ' PARAMETERS:	eventSender - The object which raised the event
    '               eventArgs -   The values of the event
    '
    ' RETURNS:		None
    '
    '==========================================================================
    Private Sub chkDontShow_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDontShow.CheckStateChanged
        ' Ignores the change event raised while the designer code sets up the check box.
        If IsInitializing Then Exit Sub

        ' Only Unchecked (0) keeps the warning on; Checked and Indeterminate both turn it off.
        If chkDontShow.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ShowUnsupportedWarning = True
        Else
            ShowUnsupportedWarning = False

        End If

    End Sub

    '==========================================================================
    '
    ' METHOD:		cmdOK_Click
    '
    ' PURPOSE:		Close the dialog
    '
    ' PARAMETERS:	eventSender - The object which raised the event
    '               eventArgs -   The values of the event
    '
    ' RETURNS:		None
    '
    '==========================================================================
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Close()
    End Sub

    '==========================================================================
    '
    ' METHOD:		frmUnsupported_Load
    '
    ' PURPOSE:		Load the form and set the text
    '
    ' PARAMETERS:	eventSender - The object which raised the event
    '               eventArgs -   The values of the event
    '
    ' RETURNS:		None
    '
    '==========================================================================
    Private Sub frmUnsupported_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The combo box must list printers in InstalledPrinters order and have a selection; an
        ' index with no printer raises an exception. The title goes on the default instance, so
        ' the dialog is expected to be shown through DefInstance.
        DefInstance.Text = frmSubmit.DefInstance.Text & " - " & System.Drawing.Printing.PrinterSettings.InstalledPrinters.Item(frmSubmit.DefInstance.cbxPrinters.SelectedIndex)

        ' Replaces the designer's placeholder texts with localized strings, and gives
        ' accessibility tools the same text.
        cmdOK.Text = frmSubmit.DefInstance.myManager.GetString("str6401")
        cmdOK.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str6401")
        lblUnsupported1.Text = frmSubmit.DefInstance.myManager.GetString("str14149")
        lblUnsupported1.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str14149")

        lblUnsupported2.Text = frmSubmit.DefInstance.myManager.GetString("str14155")
        lblUnsupported2.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str14155")
        chkDontShow.Text = frmSubmit.DefInstance.myManager.GetString("str14156")
        chkDontShow.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str14156")

        picPrinter.Image = frmSubmit.DefInstance.LoadBitmapFromResource("bmp143", System.Drawing.Color.Fuchsia)
    End Sub

    '==========================================================================
    '
    ' METHOD:		frmUnsupported_Closed
    '
    ' PURPOSE:		Unload the form and saves the value of the 
    '		don't show this message check box to the registry
    '
    ' PARAMETERS:	eventSender - The object which raised the event
    '               eventArgs -   The values of the event
    '
    ' RETURNS:		None
    '
    '==========================================================================
    Private Sub frmUnsupported_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        If IsInitializing Then Exit Sub

        ' Writes on every close, even if the box was never touched, so the stored value is
        ' whatever the shared flag holds now.
        SaveSetting("CentreWare TIFF Submission Tool", "Startup Values", "ShowWarning", ShowUnsupportedWarning)

    End Sub

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmUnsupported
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmUnsupported
		Get
			' A closed modeless form is disposed, so the next access builds a fresh one; the flag
			' tells the constructor to register it.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmUnsupported()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmUnsupported)
			' Assigning Nothing drops the default instance, and the next Get then creates a new
			' one.
			m_vb6FormDefInstance = Value
		End Set
    End Property
#End Region
End Class
