' Lets the user pick paper size, type, colour and tray for the current printer model, filling each
' drop-down from an INI file and a string resource manager, and writing the picks to shared
' variables on OK. The Load handler reads the model's section name from "Supported Printers", then
' follows named sub-sections whose numbered keys hold resource ids, each turned into an "str" key
' for display. Each combo change copies its index into a tmp field and calls FillPaperSummary,
' which repeats the same INI lookups to build the summary label. The handlers do nothing while
' IsInitializing is set during construction. A shared DefInstance keeps one reusable form.
Option Strict Off
Option Explicit On
Friend Class frmSelectPaper
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set to True around construction so the SelectedIndexChanged handlers ignore events raised
	''' while the designer code builds the controls.
	''' </summary>
	Private m_IsInitializing As Boolean
        'Get/Set property for flag to see if form is initializing.
        Private Property IsInitializing() As Boolean
            Get
                Return m_IsInitializing
            End Get
            Set(ByVal Value As Boolean)
                m_IsInitializing = Value
            End Set
        End Property
        ''' <summary>
        ''' These hold the current picks as list indexes; FillPaperSummary reads them rather than
        ''' the shared iPaper values, so the summary follows the dialog before OK is pressed.
        ''' </summary>
        Dim tmpColor As Short
	Dim tmpType As Short
	Dim tmptray As Short
	Dim tmpSize As Short
	
	Public Sub New()
		MyBase.New()
		IsInitializing = True
		' The new form becomes the default instance only when DefInstance is creating it, or when
		' this form type is the program's entry point; reflection errors are swallowed so
		' construction still goes on.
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
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
	End Sub
	
	''' <summary>
	''' Each combo handler stores its new index and rebuilds the summary.
	''' </summary>
	Private Sub cbxColor_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbxColor.SelectedIndexChanged
        If IsInitializing Then Exit Sub
		tmpColor = cbxColor.SelectedIndex
		FillPaperSummary()
	End Sub
	
	Private Sub cbxSize_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbxSize.SelectedIndexChanged
        If IsInitializing Then Exit Sub
		tmpSize = cbxSize.SelectedIndex
		FillPaperSummary()
	End Sub
	
	Private Sub cbxTray_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbxTray.SelectedIndexChanged
        If IsInitializing Then Exit Sub
		' Any tray past index 0 hides colour and type. Resetting those lists to 0 raises their own
		' handlers when the index changes, which set tmpColor and tmpType to 0 before the summary
		' here is built.
		If cbxTray.SelectedIndex > 0 Then
			cbxColor.Visible = False
			cbxType.Visible = False
			lblColor.Visible = False
			lblType.Visible = False
			' Only a list that already has a selection is reset.
			If cbxColor.SelectedIndex > - 1 Then cbxColor.SelectedIndex = 0
			If cbxType.SelectedIndex > - 1 Then cbxType.SelectedIndex = 0
			
		Else
			cbxColor.Visible = True
			cbxType.Visible = True
			lblColor.Visible = True
			lblType.Visible = True
		End If
		FillPaperSummary()
	End Sub
	
	Private Sub cbxType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbxType.SelectedIndexChanged
        If IsInitializing Then Exit Sub
		tmpType = cbxType.SelectedIndex
		FillPaperSummary()
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdDefaults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDefaults.Click
		' Each assignment fires its handler. Tray goes last, so its handler builds the final
		' summary and shows the type and colour boxes and labels again.
		cbxType.SelectedIndex = 0
		cbxColor.SelectedIndex = 0
		cbxSize.SelectedIndex = 0
		cbxTray.SelectedIndex = 0
		
	End Sub
	
	''' <summary>
	''' Commits the picks to the shared settings; Cancel closes without this, so the earlier values
	''' stay.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		iPaperColor = cbxColor.SelectedIndex
		iPaperType = cbxType.SelectedIndex
		iPaperSize = cbxSize.SelectedIndex
		iPaperTray = cbxTray.SelectedIndex
		
		Me.Close()
	End Sub
	
	Public Sub FillPaperSummary()
		Dim strSec As String
		Dim strKey As String
		Dim [Default] As String
		Dim Value As Integer
		Dim rtn As Integer
		Dim strBuffer As String
		Dim strColor As String
		Dim strType As String
		Dim strSize As String
		
		' Buffers of 256 nulls give the API room to write. The first lookup maps the model to the
		' name of its INI section, which is used as the section for every later lookup.
		strBuffer = New String(Chr(0), 256)
		strSec = New String(Chr(0), 256)
		'String to return value
		rtn = GetPrivateProfileString("Supported Printers", model, "", strBuffer, Len(strBuffer), IniFileName)
		' Index 0 in the size list is the placeholder item added in Load, so it shows the same
		' str14117 text without an INI lookup.
		If tmpSize = 0 Then
			strSize = frmSubmit.DefInstance.myManager.GetString("str14117")
		Else
			strKey = "PaperSizeSection"
			[Default] = ""
			'String to return value
			rtn = GetPrivateProfileString(strBuffer, strKey, [Default], strSec, Len(strSec), IniFileName)
			' Str puts a leading space before a positive number, so size index 2 gives key " 2".
			' The integer stored there, say N, names resource "strN", and a missing key falls back
			' to str14117.
			strKey = Str(tmpSize)
			Value = GetPrivateProfileInt(strSec, strKey, 14117, IniFileName) 'If key is not found, 14117 is returned.
			
			strSize = frmSubmit.DefInstance.myManager.GetString("str" & Value)
		End If
		
		' With tray index 0 the type and colour picks are listed; any other tray shows only the
		' size and the tray's own text.
		If cbxTray.SelectedIndex = 0 Then
			If tmpColor = 0 Then
				strColor = frmSubmit.DefInstance.myManager.GetString("str14117")
			Else
				' A fresh null buffer is made before the COLORS section name is read into strSec.
				strSec = New String(Chr(0), 256)
				strKey = "COLORS"
				[Default] = ""
				'String to return value
				rtn = GetPrivateProfileString(strBuffer, strKey, [Default], strSec, Len(strSec), IniFileName)
				strKey = Str(tmpColor)
				
				Value = GetPrivateProfileInt(strSec, strKey, 14117, IniFileName) 'If key is not found, 14117 is returned.
				
				strColor = frmSubmit.DefInstance.myManager.GetString("str" & Value)
			End If
			
			
			If tmpType = 0 Then
				strType = frmSubmit.DefInstance.myManager.GetString("str14117")
			Else
				strSec = New String(Chr(0), 256)
				strKey = "TYPES"
				[Default] = ""
				'String to return value
				rtn = GetPrivateProfileString(strBuffer, strKey, [Default], strSec, Len(strSec), IniFileName)
				strKey = Str(tmpType)
				Value = GetPrivateProfileInt(strSec, strKey, 14117, IniFileName) 'If key is not found, 14117 is returned.
				strType = frmSubmit.DefInstance.myManager.GetString("str" & Value)
			End If
			' The summary reads as a size label, size, type label, type, colour label and colour,
			' joined with commas.
			lblSummary.Text = frmSubmit.DefInstance.myManager.GetString("str4143") & " " & strSize & ", " & frmSubmit.DefInstance.myManager.GetString("str13501") & " " & strType & ", " & frmSubmit.DefInstance.myManager.GetString("str13500") & " " & strColor
		Else
			lblSummary.Text = frmSubmit.DefInstance.myManager.GetString("str4143") & " " & strSize & ", " & cbxTray.Text
		End If
	End Sub
	
	
	Private Sub frmSelectPaper_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Short
		Dim strColors As String
		Dim strTypes As String
		Dim strTray As String
		
		Dim strSec As String
		Dim strKey As String
		Dim [Default] As String
		Dim Value As Integer
		Dim rtn As Short
		Dim strBuffer As String
		
		Dim numTypes As Short
		Dim numColors As Short
		Dim numSizes As Short
		
		Dim numTrays As Short
		
		' tmpColor is not copied from iPaperColor here. It is set when cbxColor.SelectedIndex is
		' assigned below and raises its handler.
		strBuffer = New String(Chr(0), 256)
		strSec = New String(Chr(0), 256)
		'String to return value
		
		
		tmpType = iPaperType
		tmptray = iPaperTray
		tmpSize = iPaperSize
		
		
		DefInstance.Text = frmSubmit.DefInstance.myManager.GetString("str6303")
		gbxPaperSummary.Text = frmSubmit.DefInstance.myManager.GetString("str6325")
		lblSize.Text = frmSubmit.DefInstance.myManager.GetString("str6313")
		lblType.Text = frmSubmit.DefInstance.myManager.GetString("str6315")
		lblTray.Text = frmSubmit.DefInstance.myManager.GetString("str6308")
		cmdDefaults.Text = frmSubmit.DefInstance.myManager.GetString("str6403")
		cmdOK.Text = frmSubmit.DefInstance.myManager.GetString("str6401")
		cmdCancel.Text = frmSubmit.DefInstance.myManager.GetString("str6402")
		cmdHelp.Text = frmSubmit.DefInstance.myManager.GetString("str6404")
		sstPicker.Text = frmSubmit.DefInstance.myManager.GetString("str6323")
		'************************ SIZES *******************************
		rtn = GetPrivateProfileString("Supported Printers", model, "", strBuffer, Len(strBuffer), IniFileName)
		
		strKey = "PaperSizeSection"
		[Default] = ""
		'String to return value
		
		
		rtn = GetPrivateProfileString(strBuffer, strKey, [Default], strSec, Len(strSec), IniFileName)
		
		strKey = "NumPaperSizes"
		' This is the count of numbered size keys, read from the model section; it defaults to 1
		' when absent.
		numSizes = GetPrivateProfileInt(strBuffer, strKey, 1, IniFileName)
		
		' Index 0 is a placeholder entry, so list index i matches INI key i for sizes, types and
		' colours.
		cbxSize.Items.Add(frmSubmit.DefInstance.myManager.GetString("str14117"))
		For i = 1 To numSizes
			strKey = Str(i)
			Value = GetPrivateProfileInt(strSec, strKey, 14117, IniFileName) 'If key is not found, 14117 is returned.
			cbxSize.Items.Add(frmSubmit.DefInstance.myManager.GetString("str" & Value))
		Next i
		' Load runs after construction, so this assignment raises cbxSize's handler and rebuilds
		' the summary while the later lists may still be empty.
		cbxSize.SelectedIndex = iPaperSize
		
		
		'************************ TRAYS *******************************
		strKey = "SupportsTrays"
		numTrays = GetPrivateProfileInt(strBuffer, strKey, 0, IniFileName)
		' Nonzero means the model has trays. Otherwise one disabled placeholder item is shown
		' selected and iPaperTray is not applied.
		If numTrays Then
			cbxTray.Items.Clear()
			cbxTray.Enabled = True
			i = 1
			strTray = New String(Chr(0), 256)
			strKey = "TRAYS"
			[Default] = ""
			'String to return value
			rtn = GetPrivateProfileString(strBuffer, strKey, [Default], strTray, Len(strTray), IniFileName)
			
			strKey = "NumTrays"
			numTrays = GetPrivateProfileInt(strTray, strKey, 0, IniFileName)
			
			' The tray list has no placeholder, so index 0 is tray key 1, and selecting it keeps
			' the type and colour boxes shown.
			For i = 1 To numTrays
				strKey = Str(i)
				Value = GetPrivateProfileInt(strTray, strKey, 14117, IniFileName) 'If key is not found, 14117 is returned.
				cbxTray.Items.Add(frmSubmit.DefInstance.myManager.GetString("str" & Value))
			Next i
			cbxTray.SelectedIndex = iPaperTray
			System.Diagnostics.Debug.WriteLine(iPaperTray)
		Else
			cbxTray.Items.Clear()
			cbxTray.Items.Add(frmSubmit.DefInstance.myManager.GetString("str2300"))
			cbxTray.SelectedIndex = 0
			cbxTray.Enabled = False
		End If
		
		'************************ TYPES *******************************
		cbxType.Items.Clear()
		cbxType.Enabled = True
		i = 1
		strTypes = New String(Chr(0), 256)
		strKey = "TYPES"
		[Default] = ""
		'String to return value
		rtn = GetPrivateProfileString(strBuffer, strKey, [Default], strTypes, Len(strTypes), IniFileName)
		
		strKey = "NUMTYPES"
		' A missing NUMTYPES gives 0, which leaves only the placeholder item.
		numTypes = GetPrivateProfileInt(strTypes, strKey, 0, IniFileName)
		cbxType.Items.Add(frmSubmit.DefInstance.myManager.GetString("str14117"))
		
		For i = 1 To numTypes
			strKey = Str(i)
			Value = GetPrivateProfileInt(strTypes, strKey, 14117, IniFileName) 'If key is not found, 14117 is returned.
			cbxType.Items.Add(frmSubmit.DefInstance.myManager.GetString("str" & Value))
		Next i
		cbxType.SelectedIndex = iPaperType
		
		'************************* Colors *****************************
		cbxColor.Items.Clear()
		cbxColor.Enabled = True
		i = 1
		strColors = New String(Chr(0), 256)
		strKey = "COLORS"
		[Default] = ""
		'String to return value
		rtn = GetPrivateProfileString(strBuffer, strKey, [Default], strColors, Len(strColors), IniFileName)
		
		strKey = "NUMCOLORS"
		numColors = GetPrivateProfileInt(strColors, strKey, 0, IniFileName)
		
		cbxColor.Items.Add(frmSubmit.DefInstance.myManager.GetString("str14117"))
		
		For i = 1 To numColors
			strKey = Str(i)
			Value = GetPrivateProfileInt(strColors, strKey, 14117, IniFileName) 'If key is not found, 14117 is returned.
			cbxColor.Items.Add(frmSubmit.DefInstance.myManager.GetString("str" & Value))
		Next i
		cbxColor.SelectedIndex = iPaperColor
		' The final call builds the summary once all four lists are filled.
		FillPaperSummary()
	End Sub

#Region "Upgrade Support "
	''' <summary>
	''' Shared backing for DefInstance; the Set accessor lets other code replace the instance.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmSelectPaper
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmSelectPaper
		Get
			' The form is recreated after it has been closed and disposed. The flag tells the
			' constructor to register the new object as the default instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSelectPaper()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSelectPaper)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
End Class
