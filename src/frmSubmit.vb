' Defines the application's start-up window: Main starts the message loop on a new instance, and
' the constructor registers a shared default instance in the VB6 style before building the
' controls. A default instance is recorded only if none exists yet. It is the instance created
' while m_InitializingDefInstance is True, or else the first instance whose type is the entry
' point's declaring type. The rest is per-form state plus designer-managed controls and their
' disposal.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmSubmit
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Once set, this is never replaced by the constructor, because each later instance sees it as
	''' non-Nothing and skips registration.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmSubmit
	''' <summary>
	''' When True at construction time and no default exists, the new instance becomes the default
	''' without the entry-point type check.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean

	Private bDocCentre As Boolean
	Private bNSeries As Boolean
	Private bXPIF As Boolean
	Private PdfWarningGiven As Boolean
	Private SupportsDuplex As Boolean
	Private supportsLongPassword As Boolean
	Private supportsAdvFeatures As Boolean
	Private InitialSetup As Boolean
	Private UseSystemSpooler As Boolean
	Private wrapPDFWithPJL As Boolean
	Private tText As String
	Private AcctTxt As String
	Private UserTxt As String
	Private CurrentPath As String
	Private AppPath As String
	Private iNumPrinters As Short
	Private printMethod As Short
	Private ipPrinters() As ipPrinter
	Private SelPathArray() As String
	Private nPathCount As Integer = 0
	Private bListDblClick As Boolean = False
	Public myAssembly As Reflection.Assembly
	Public myManager As Resources.ResourceManager
	Private finger As Cursor
	Private fingerd As Cursor

    ' Main entry point
    <STAThread()> _
    Public Shared Sub Main()
        ' Application.Run blocks until this form closes. Because Main is declared on frmSubmit,
        ' the constructor registers this instance as the default.
        Application.Run(New frmSubmit())
    End Sub

    Public Sub New()
        MyBase.New()

        ' The flag stays True for the whole of InitializeComponent and is reset only afterwards,
        ' so code reading IsInitializing can tell designer setup from later activity.
        Me.IsInitializing = True
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Any exception is swallowed. For example, when the executing assembly has no
                ' entry point, EntryPoint is Nothing and reading DeclaringType throws, leaving no
                ' default instance.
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
        Me.IsInitializing = False
    End Sub

#Region "Windows Form Designer generated code "
    Private m_IsInitializing As Boolean
    Private Property IsInitializing() As Boolean
        Set(ByVal value As Boolean)
            Me.m_IsInitializing = value
        End Set
        Get
            Return Me.m_IsInitializing
        End Get
    End Property
    ''' <summary>
    ''' Designer components are released only on an explicit Dispose (Disposing True), while the
    ''' base form is always told to dispose.
    ''' </summary>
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
    Public WithEvents CommonDialog1 As AxMSComDlg.AxCommonDialog
    Public WithEvents cmdDefaultAll As System.Windows.Forms.Button
    Public WithEvents piclogo As System.Windows.Forms.PictureBox
    Public WithEvents cmdSubmit As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents lblCopies As System.Windows.Forms.Label
    Public WithEvents lblDrives As System.Windows.Forms.Label
    Public WithEvents lblDirectories As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblLookIn As System.Windows.Forms.Label
    Public WithEvents lblToSubmit As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents Line2 As System.Windows.Forms.Label
    Public WithEvents txtUserId As System.Windows.Forms.TextBox
    Public WithEvents txtPassword As System.Windows.Forms.TextBox
    Public WithEvents picAccounting As System.Windows.Forms.PictureBox
    Public WithEvents lblUserId As System.Windows.Forms.Label
    Public WithEvents lblPassword As System.Windows.Forms.Label
    Public WithEvents frameAccounting As System.Windows.Forms.GroupBox
#End Region
End Class
