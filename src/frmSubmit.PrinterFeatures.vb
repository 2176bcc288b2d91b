Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmSubmit
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	''' <summary>
	''' Creates the shared form on first use and replaces it once disposed, so a closed form is
	''' never handed out. m_InitializingDefInstance is True only while the constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As frmSubmit
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmSubmit()
                m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set (ByVal Value As frmSubmit)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	'**********************************************************************
	'**7-20-2003
	'**Added controls for PDF to IObase 
	'**11-18-2003
	'**Added code to process both tiff and pdf files
    Public Sub ProcessHotFolder2()
    End Sub
	Public Sub ProcessHotFolder1()
	End Sub
	
	
	'************************************************************
	'*  Name:  checkJobPassword()
	'
	'  Purpose: Checks if the string length of the job password is >= 4
	'           Only used for N-series
	'  Parameters: 
	'     None
	'  Returns: True if password is valid
	'           False if password is invalid
	'***************************************************************
	Private Function ValidNSeriesPassword() As Boolean
		Dim UserPass As String
		UserPass = txtJobPassword.Text
		' Fewer than 4 characters, including an empty box, is rejected. No upper limit is checked
		' here.
		If Len(UserPass) < 4 Then
			ValidNSeriesPassword = False
		Else
			ValidNSeriesPassword = True
		End If
	End Function
	
	'****************************************************
	'*  Name:  GetFaily()
	'  Purpose: Gets the model family of the printer from the ini file
	'           and sets all the ini file global variables
	'  Parameters:
	'           None
	'  Requires access to:
	'           cbxPrinter selected item (PrinterSelectNameList) for UseSystemSpooler
	'           False
	'           cbxPrinters selected item (ipPrinters.Item) for UseSystemSpooler
	'           True
	'  Modifies:
	'           bDocCentre
	'           bXPIF
	'           bNSeries
	'           model
	'***************************************************
	Sub GetFamily()
		Dim DataFile As String
		Dim sDataFile As String = New String(Chr(0), 255)
		Dim ModelName As String
		Dim ModelFamily As Short
        Dim iret As Integer
		Dim FamilySection As String = New String(Chr(0), 100)
		
		
		'After the printer is selected from the list, load the settings
		'for that printer from the initialization file
		
        '***********************************
		'For UseSystemSpooler, set DataFile to selected printer name from printername
		'list.  Call Global GetDataFile with printername and DataFile parameters.
		'This function returns the printer's data file name
		'in DataFile.
		'***********************************
		
		'Read Printer name so that printer family can be retrieved
        If UseSystemSpooler Then
            ' The selected index is used directly, so cbxPrinters must list the installed printers
            ' in InstalledPrinters order.
            DataFile = System.Drawing.Printing.PrinterSettings.InstalledPrinters(cbxPrinters.SelectedIndex)
			
			ModelFamily = GetDataFile(DataFile, sDataFile)
			ModelName = GetDataNameFromPath(VB.Left(sDataFile, ModelFamily))
            model = ModelName
        Else
			' The selected index must line up with the order of ipPrinters.
			ModelName = ipPrinters(cbxPrinters.SelectedIndex).printerFamily
            model = ModelName
		End If
		
		'Using the model, look in the ini file to find out what type of printer
		'we are submitting to.
        iret = GetPrivateProfileString("Supported Printers", ModelName, "", FamilySection, Len(FamilySection), IniFileName)
		' GetPrivateProfileString returns the number of characters copied. A 0 means the model has
		' no entry under Supported Printers, and then all three family flags are cleared.
		If iret = 0 Then
			GoTo MsgError
		Else
			'Get the printer family from datafile
            ModelFamily = GetPrivateProfileInt("FAMILY", FamilySection, 0, IniFileName)
			'Set global variables
            If ModelFamily = 1 Then
                'This is a docucentre 
                bDocCentre = True
                bNSeries = False
                bXPIF = False
            Else
                ' Only FAMILY values 0, 1 and 2 set the flags. Any other value leaves bDocCentre,
                ' bNSeries and bXPIF as the previous printer left them.
                If ModelFamily = 0 Then
                    'This is a N900 Series printer
                    bDocCentre = False
                    bNSeries = True
                    bXPIF = False
                Else
                    If ModelFamily = 2 Then
                        'This is an XPIF  printer
                        bDocCentre = False
                        bNSeries = False
                        bXPIF = True
                    End If
                End If
            End If
        End If
        Exit Sub
MsgError:
        'This would only happen if the printer type is not one of the printers
		'in the ini file
		bDocCentre = False
		bNSeries = False
		bXPIF = False
	End Sub
	'***************************************************************************
	'* Name:  MakeValidEntry()
	'  Purpose: Initializes a short if value is invalid (< 0)
	'  Parameters:  iValue - value to be checked
	'  Returns:  1 on error, orginal value otherwise
	'  Related:
	'***************************************************************************
	Function MakeValidEntry(ByRef iValue As Short) As Short
		'if user has no previous setting from a prior submission then set to 1
		If iValue < 0 Then
			'found bogus value in registry
			MakeValidEntry = 1
		Else
			' Zero is kept. Only negative values become 1.
			MakeValidEntry = iValue
		End If
	End Function
	
	
	
	Sub FillPaperSummary()
		Const lApplicationName As String = "Supported Printers"
		
        Dim retval As Integer
        Dim iRet As Integer
		Dim PaperSize As String
		Dim PaperColor As String
		Dim KeyName As String
		Dim PaperSource As String
		Dim PaperType As String
		Dim SubSection As String
		Dim ModelSection As String
		
		
		'make buffer for section name
        ModelSection = New String(Chr(0), 256)
		
		'get actual name of section, we will search with key = strLength
        SubSection = New String(Chr(0), 256)
		
		' ModelSection receives this model's section name, and every later lookup here reads keys
		' from that section.
		iRet = GetPrivateProfileString(lApplicationName, model, "", ModelSection, Len(ModelSection), IniFileName)
		
		'if SelectedIndex(List1) = 0 then that means "No setting"
		If iPaperSize = 0 Then
			'User didn't selected the entry
			PaperSize = myManager.GetString("str14117")
		Else
			KeyName = "PaperSizeSection"
			retval = GetPrivateProfileString(ModelSection, KeyName, "", SubSection, Len(SubSection), IniFileName) 'get gen section name
			' Str puts a leading space before a positive number, so Str(3) is " 3". AutoConfigure
			' builds its keys the same way.
			KeyName = Str(iPaperSize)
			' A missing key falls back to resource 14117, the same string shown when nothing is
			' selected.
			retval = GetPrivateProfileInt(SubSection, KeyName, 14117, IniFileName) 'get index of selected entry
			PaperSize = myManager.GetString("str" & retval) 'get the name of the selected entry
		End If
		'if SelectedIndex(List2) = 0 then that means "No setting"
		If iPaperTray = 0 Then
			'User didn't selected the entry
			If iPaperColor = 0 Then
				PaperColor = myManager.GetString("str14117")
			Else
				SubSection = New String(Chr(0), 256)
				KeyName = "COLORS"
				retval = GetPrivateProfileString(ModelSection, KeyName, "", SubSection, Len(SubSection), IniFileName) 'get gen section name
				KeyName = Str(iPaperColor)
				retval = GetPrivateProfileInt(SubSection, KeyName, 14117, IniFileName) 'get index of selected entry
				PaperColor = myManager.GetString("str" & retval) 'get the name of the selected entry
			End If
			
			If iPaperType = 0 Then
				PaperType = myManager.GetString("str14117")
			Else
				SubSection = New String(Chr(0), 256)
				KeyName = "TYPES"
				retval = GetPrivateProfileString(ModelSection, KeyName, "", SubSection, Len(SubSection), IniFileName) 'get gen section name
				KeyName = Str(iPaperType)
				retval = GetPrivateProfileInt(SubSection, KeyName, 14117, IniFileName) 'get index of selected entry
				PaperType = myManager.GetString("str" & retval) 'get the name of the selected entry
			End If
			
			lblPaperSummary.Text = myManager.GetString("str4143") & " " & PaperSize & _
				", " & myManager.GetString("str13501") & " " & PaperType & _
				", " & myManager.GetString("str13500") & " " & PaperColor
			
		Else 'This is the old way
			
			PaperSource = New String(Chr(0), 256)
			KeyName = "TRAYS"
			retval = GetPrivateProfileString(ModelSection, KeyName, "", SubSection, Len(SubSection), IniFileName) 'get gen section name
			
			' The tray key is one above the stored index, so iPaperTray 2 reads key " 3". A
			' missing key falls back to resource 2300.
			KeyName = Str(iPaperTray + 1)
			retval = GetPrivateProfileInt(SubSection, KeyName, 2300, IniFileName) 'get index of selected entry
			
			PaperSource = myManager.GetString("str" & retval) 'get the name of the selected entry
			lblPaperSummary.Text = myManager.GetString("str4143") & " " & PaperSize & _
				", " & PaperSource
			
		End If
		
	End Sub
	
    Function getAppPath() As String
        Dim hModule As Integer
        Dim retlen As Integer
        Dim aPath As String
        Dim i As Integer
        Dim bufferlen As Integer
        hModule = 0

        bufferlen = 1024
        aPath = New String("*", bufferlen)
        ' With handle 0, GetModuleFileName returns the running executable's path and its length. A
        ' 0 means failure, and then none of the path globals below are set.
        retlen = GetModuleFileName(hModule, aPath, bufferlen)

        If retlen = 0 Then
            getAppPath = ""
        Else
            aPath = VB.Left(aPath, bufferlen)
            ' The buffer is not cut to retlen, so the '*' padding stays. The backward scan passes
            ' over it, since '*' cannot occur in a Windows path, and stops at the last backslash.
            ' Left(aPath, i - 1) keeps the folder without its trailing backslash: C:\Tools\x.exe
            ' gives C:\Tools.
            i = Len(aPath) - 1
            Do While i >= 0
                If Mid(aPath, i, 1) = "\" Then
                    aPath = VB.Left(aPath, i - 1)
                    i = -1
                End If
                i = i - 1
            Loop
            Dir1.Path = aPath

            AppExecutingPath = aPath
            AppPath = aPath
            ' Ini lookups in this form read IniFileName. The function returns the help file path,
            ' not the folder.
            IniFileName = aPath & "\xcwtiff.ini"
            getAppPath = aPath & "\xtifsbmt.hlp"
        End If
        Exit Function

    End Function
	
	Private Sub AddCurrentFile(ByRef CurrentFile As String)
		Dim newItm As System.Windows.Forms.ListViewItem
		
		' Case is ignored, so .PDF and .Tif match. The number is the image index in the list's
		' image list: 2 for PDF, 1 for TIFF.
		If LCase(GetExtension(CurrentFile)) = "pdf" Then
            newItm = New System.Windows.Forms.ListViewItem(CurrentFile, 2)
		Else
			If LCase(GetExtension(CurrentFile)) = "tif" Or LCase(GetExtension(CurrentFile)) = "tiff" Then
                newItm = New System.Windows.Forms.ListViewItem(CurrentFile, 1)
			End If
		End If
		lvSubmit.Items.AddRange(New System.Windows.Forms.ListViewItem() {newItm})
		
	End Sub
	
	
	'************************************************************************************
	'
	'Name:  SupportedCompressType()
	'Purpose: Checks the compression type of the file. If correct, a True value is returned
	'Related:   FileDialogCanceled, DialogCloser
	Private Function SupportedCompressType(ByRef FileName As String) As Boolean
        Dim tiff As xTiffLib.cTiffFile
		
        ' EnforceCompression is set by AutoConfigure only for models listed in the ini file. For
        ' other models every file passes without being opened.
        If EnforceCompression = True Then
            tiff = New xTiffLib.cTiffFileClass
            tiff.FileName = FileName 'set specified file's propterties
            tiff.GetEncoding() 'get its encodning type (little or big endian)
            If tiff.EncodingType = "Intel" Then
                tiff.GetIntelFileInfo()
            End If
            If tiff.EncodingType = "Motorola" Then
                tiff.GetMotorolaFileInfo()
            End If
            ' Compression values up to 5 and the value 32773 pass. Any other value, such as 7,
            ' rejects the file.
            If tiff.CompressionType <= 5 Or tiff.CompressionType = 32773 Then
                SupportedCompressType = True
            Else
                SupportedCompressType = False
            End If
            'UPGRADE_NOTE: Object tiff may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
            tiff = Nothing
        Else
            SupportedCompressType = True
        End If

    End Function
	
	'****************************************************************************************************************
	'
	'Name: PdfFileInList()
	'Purpose: Function checks whether there is at least one Pdf file in list box. Returns true if at least one file pdf
	'   file is in list box.
	'Returns: Boolean
	'   True  At least one pdf file in the list box
	'   False No pdf file in list box
	Private Function PdfFileInList() As Boolean
		Dim FileType As String
		Dim i As Short
		
		' While the form is initializing the answer is always False, whatever the list holds.
		PdfFileInList = False
		'If the form is still initializing...
        If IsInitializing Then
            Exit Function
        End If
		'go through each item in a list box
		For i = 0 To lvSubmit.Items.Count - 1
            'get the file's extension
            FileType = GetExtension(lvSubmit.Items(i).Text)
			If LCase(FileType) = "pdf" Then
				PdfFileInList = True
				Exit For
			End If
		Next 
	End Function
	
	
	
	'*****************************************************************************************************************
	'
	'Name: GetExtension()
	'Purpose: Determines the extension of the specified file
	'Returns:
	'   The file type
	'Related: FillList File Dialog
	Private Function GetExtension(ByRef FileName As String) As String
		Dim FilePath As String
		Dim TempPath As String
		Dim last_3 As String
		On Error Resume Next
		' Looks for a dot 2, 3, 4 and then 5 characters from the end, so extensions of 1 to 4
		' characters are found and the dot nearest the end wins. "scan.tiff" gives "tiff" and
		' "a.b.pdf" gives "pdf". A name with no dot in those places gives "Unknown", which never
		' matches pdf or tif.
		last_3 = VB.Right(FileName, 2)
        If VB.Left(last_3, 1) = "." Then
            GetExtension = VB.Right(FileName, 1)
        Else
            last_3 = VB.Right(FileName, 3)
            If VB.Left(last_3, 1) = "." Then
                GetExtension = VB.Right(FileName, 2)
            Else
                last_3 = VB.Right(FileName, 4)
                If VB.Left(last_3, 1) = "." Then
                    GetExtension = VB.Right(FileName, 3)
                Else
                    last_3 = VB.Right(FileName, 5)
                    If VB.Left(last_3, 1) = "." Then
                        GetExtension = VB.Right(FileName, 4)
                    Else
                        GetExtension = "Unknown"
                    End If
                End If
            End If
        End If
	End Function
	
	Private Sub Disable_Features()
        'Disable Accounting
        Disable_Acct()

        'default paper selection
		iPaperType = 0
		' Zeroed paper selections make FillPaperSummary show the not-specified text.
		iPaperColor = 0
		iPaperSize = 0

		If ShowUnsupportedWarning = True Then
			' The warning is modal, so the controls below are changed only after it closes.
			frmUnsupported.DefInstance.ShowDialog() 
		End If
		cbxJobType.Enabled = False
		picPrinter.Image = Nothing
		picPrinter.Image = LoadBitmapFromResource("bmp143", System.Drawing.Color.Fuchsia)
        picPrinter.Refresh()
        If cbxJobType.Items.Count > 0 Then
            cbxJobType.SelectedIndex = 0
        End If
        ' An empty output list gets one not-specified entry so that SelectedIndex 0 is valid.
        If cbxOutput.Items.Count < 1 Then
            cbxOutput.Items.Add(myManager.GetString("str14117"))
            If cbxOutput.Items.Count > 0 Then
                cbxOutput.SelectedIndex = 0
            End If
        Else
            If cbxOutput.Items.Count > 0 Then
                cbxOutput.SelectedIndex = 0
            End If
        End If
        cbxOutput.Enabled = False
        picJobType.Enabled = False

        picAlert.Image = LoadBitmapFromResource("bmp154", System.Drawing.Color.Fuchsia)
		picAlert.Visible = True
		lblalert.Visible = True
		
		cmdSelectPaper.Enabled = False
        cbxStaple.Enabled = False
        chkBanner.Enabled = False
        picBanner.Enabled = False


        picStaple.Enabled = False
        If cbxStaple.Items.Count > 0 Then
            cbxStaple.SelectedIndex = 0
        End If
        chkBanner.CheckState = System.Windows.Forms.CheckState.Unchecked
		lblNote.Enabled = False
        chkUseAccounting.CheckState = System.Windows.Forms.CheckState.Unchecked
		chkUseAccounting.Enabled = False
        chkRemember.Enabled = False
		chkDisplayAcctId.Enabled = False 
		chkDisplayUsrId.Enabled = False
        If cbxDuplex.SelectedIndex >= 0 Then
            cbxDuplex.SelectedIndex = 0
            cbxPaperSize.SelectedIndex = 0
            cbxOrientation.SelectedIndex = 0
        End If
		txtPassword.Text = "" ' Clear out password field
		txtUserId.Text = "" ' Clear out account field
        udCopies.Enabled = False
		picAccount2.Enabled = False
        picDuplex.Enabled = False
        picPaperSize.Enabled = False
        picOrientation.Enabled = False
        cbxPaperSize.Enabled = False
        cbxDuplex.Enabled = False
        cbxOrientation.Enabled = False

    End Sub
	
	Private Sub Enable_Features()
        'Enable Accounting
        Enable_Acct()

        cmdSelectPaper.Enabled = True
        cbxOutput.Enabled = True
        picAlert.Visible = False
        lblalert.Visible = False

        cbxJobType.Enabled = True
        picJobType.Enabled = True
        picPrinter.Image = Nothing
        picPrinter.Image = LoadBitmapFromResource("bmp121", System.Drawing.Color.Fuchsia)
        picPrinter.Refresh()
        lblNote.Enabled = True
        chkUseAccounting.Enabled = True

        udCopies.Enabled = True
        picAccount2.Enabled = True
        picDuplex.Enabled = True
        picPaperSize.Enabled = True
        picOrientation.Enabled = True
        cbxPaperSize.Enabled = True
        cbxDuplex.Enabled = True
        cbxOrientation.Enabled = True

    End Sub

    ''' <summary>
    ''' Rebuilds every option control from the ini section of model DataFile. Banner, staple, punch
    ''' and the password and PDF flags are set before the supported-model check, so they apply even
    ''' when the model turns out unsupported.
    ''' </summary>
    Private Sub AutoConfigure(ByRef DataFile As String)
        Dim i As Short
        Dim K As Short
        Dim Result As Short
        Dim KeyValue As Short
        Dim SubSection As String = New String(Chr(0), 256)
        Dim ModelSection As String = New String(Chr(0), 256)
        Dim SelectedIndex As Integer
        Dim Label As String
        Dim iret As Integer
        Dim KeyName As String
        Dim CurEntry As Short = 1
        Dim OutBin As Integer

        'Reset the default paper selections
        iPaperColor = 0
        iPaperType = 0
        iPaperTray = 0
        iPaperSize = 0

        'Get determine what type of printer this is.
        GetFamily()

        'Code enables the banner job cheher button if the printer is a DocuCentre.
        If bDocCentre Then
            'Make Banner config available only when dealing with DocuCentres
            picBanner.Enabled = True
            chkBanner.Enabled = True
            ' A -1 means no stored value, and the banner then starts checked. A stored value goes
            ' straight into CheckState: 0 unchecked, 1 checked, 2 indeterminate.
            i = CShort(GetSetting("Centreware Tiff Submission Tool", "Startup Values", "Banner", -1))
            If i = -1 Then
                chkBanner.CheckState = System.Windows.Forms.CheckState.Checked 'Set banner to true by default
            Else
                chkBanner.CheckState = i
            End If
            If chkBanner.CheckState = System.Windows.Forms.CheckState.Checked Then
                picBanner.Image = LoadBitmapFromResource("bmp128", System.Drawing.Color.Fuchsia)
            Else
                picBanner.Image = LoadBitmapFromResource("bmp129", System.Drawing.Color.Fuchsia)
            End If
        Else
            picBanner.Image = LoadBitmapFromResource("bmp129", System.Drawing.Color.Fuchsia)
            picBanner.Enabled = False
            chkBanner.CheckState = System.Windows.Forms.CheckState.Unchecked
            chkBanner.Enabled = False
        End If

        'Add Paper TYPE
        KeyName = "Supported Printers"
        iret = GetPrivateProfileString(KeyName, DataFile, "", ModelSection, Len(ModelSection), IniFileName)

        cbxPaperSize.Items.Clear()
        cbxPaperSize.Items.Add(myManager.GetString("str14117")) ' Not Specified
        'This section of the model's ini file determines if this model supports
        'staple options. If so, the number of staple types is 2 or more.
        KeyName = "SupportsStaple"
        KeyValue = GetPrivateProfileInt(ModelSection, KeyName, 0, IniFileName)

        cbxStaple.Items.Clear()
        If KeyValue = 0 Then
            cbxStaple.Items.Add(myManager.GetString("str14117")) 'Not supported 
            picStaple.Enabled = False
            If cbxStaple.Items.Count > 0 Then
                cbxStaple.SelectedIndex = 0
            End If
            cbxStaple.Enabled = False
        Else
            KeyName = "StapleOptions"
            KeyValue = GetPrivateProfileString(ModelSection, KeyName, "", SubSection, Len(SubSection), IniFileName) 'get stapleoptions section name
            'Fills drop down list with staple types.
            CurEntry = 1
            ' Each pass adds entry N and then peeks at key N+1. The loop ends at the first key
            ' that is missing or 0, so staple keys must be numbered 1, 2, 3 without gaps. With
            ' keys 1 to 3, three entries are added and key 4 ends it. If StapleOptions is missing,
            ' KeyValue starts at 0 and nothing is added.
            Do While KeyValue <> 0
                Label = ""
                KeyName = Str(CurEntry)
                KeyValue = GetPrivateProfileInt(SubSection, KeyName, 0, IniFileName)
                Label = myManager.GetString("str" & KeyValue) 'get actual staple option name
                If Label <> "" Then
                    cbxStaple.Items.Add(Label)
                End If
                KeyName = Str(CurEntry + 1)
                KeyValue = GetPrivateProfileInt(SubSection, KeyName, 0, IniFileName)
                CurEntry = CurEntry + 1
            Loop
            picStaple.Enabled = True
            If cbxStaple.Items.Count > 1 Then
                cbxStaple.SelectedIndex = 1 '1=> Staple Corner
            End If
            cbxStaple.Enabled = True
        End If

        'Checks to see if the printer can punch holes in the document.
        KeyName = "SupportsPunch"
        KeyValue = GetPrivateProfileInt(ModelSection, KeyName, 0, IniFileName)
        If KeyValue = 0 Then
            chkPunching.Enabled = False
            gbxPunching.Enabled = False
            picPunch.Enabled = False
            picPunch.Image = LoadBitmapFromResource("bmp156", System.Drawing.Color.Fuchsia)
            chkPunching.CheckState = System.Windows.Forms.CheckState.Unchecked
        Else
            chkPunching.Enabled = True

            gbxPunching.Enabled = True
            picPunch.Enabled = True
            chkPunching.CheckState = CShort(GetSetting("Centreware Tiff Submission Tool", "Startup Values", "Punching", 0))
            If chkPunching.CheckState = System.Windows.Forms.CheckState.Checked Then
                ' The punch picture depends on locale setting 7 matching GBR, ignoring case.
                If StrComp(GetLocaleSetting(LOCALE_SABBREVCTRYNAME), GREAT_BRITAIN, CompareMethod.Text) = 0 Then
                    'Bunch of different image for Great Britan Location
                    picPunch.Image = LoadBitmapFromResource("bmp159", System.Drawing.Color.Fuchsia)
                Else
                    picPunch.Image = LoadBitmapFromResource("bmp149", System.Drawing.Color.Fuchsia)
                End If
            Else
                picPunch.Image = LoadBitmapFromResource("bmp156", System.Drawing.Color.Fuchsia)
            End If
        End If

        'Check if passwords of this printer can be longer (up to 10 digits)
        KeyName = "SupportsLongPassword"
        KeyValue = GetPrivateProfileInt(ModelSection, KeyName, 0, IniFileName)
        ' Only the value 1 turns on this flag and the two below. 0, 2 or a missing key count as
        ' off.
        If KeyValue = 1 Then
            supportsLongPassword = True
        Else
            supportsLongPassword = False
        End If

        'Check if printer supports advanced features
        KeyName = "SupportsAdvancedFeatures"
        KeyValue = GetPrivateProfileInt(ModelSection, KeyName, 0, IniFileName)
        If KeyValue = 1 Then
            supportsAdvFeatures = True
        Else
            supportsAdvFeatures = False
        End If

        'Check if it should wrap up pdf files with pjl lang.
        KeyName = "WrapPDFWithPJL"
        KeyValue = GetPrivateProfileInt(ModelSection, KeyName, 0, IniFileName)
        If KeyValue = 1 Then
            wrapPDFWithPJL = True
        Else
            wrapPDFWithPJL = False
        End If

        'This code will display the PCL Driver settings for Docucentre 3030.
        'This currently has not been implemented.  thursday may 28, 2000
        KeyName = "SupportsJobType"
        KeyValue = GetPrivateProfileInt(ModelSection, KeyName, 0, IniFileName)
        ' The current selection replaces the SupportsJobType value so it survives the Clear below.
        ' The list always holds three fixed entries, so a kept or stored index must be 0 to 2.
        KeyValue = cbxJobType.SelectedIndex
        cbxJobType.Items.Clear()
        cbxJobType.Items.Add(myManager.GetString("str4101"))
        cbxJobType.Items.Add(myManager.GetString("str4102"))
        cbxJobType.Items.Add(myManager.GetString("str4103"))
        If InitialSetup Then
            ' On initial setup the stored job type is used instead, and a negative registry value
            ' falls back to 0. Registry key names ignore case, so "CentreWare" here reaches the
            ' same key as "Centreware" above.
            KeyValue = CShort(GetSetting("CentreWare Tiff Submission Tool", "Startup Values", "JobType", 0))
            If KeyValue < 0 Then 'if corrupted registry data is found, then set jobtype = "Not Specified"
                If cbxJobType.Items.Count > 0 Then
                    cbxJobType.SelectedIndex = 0
                End If
            Else
                If cbxJobType.Items.Count > 0 Then
                    cbxJobType.SelectedIndex = KeyValue
                End If
            End If
        Else
            If cbxJobType.Items.Count > 0 Then
                cbxJobType.SelectedIndex = KeyValue
            End If
        End If

        'Add Paper Tray
        KeyName = "SupportsTrays"
        KeyValue = GetPrivateProfileInt(ModelSection, KeyName, 0, IniFileName)
        ' Support depends only on the model having a section under Supported Printers (iret read
        ' earlier), not on the SupportsTrays value.
        If iret > 0 Then 'found ini file, check number of trays
            bSupportedModel = True
            EnforceCompression = True
            Enable_Features()
        Else
            bSupportedModel = False
            EnforceCompression = False
            Disable_Features()
            If cbxPaperSize.Items.Count > 0 Then
                cbxPaperSize.SelectedIndex = 0
            End If
            cbxDuplex.Items.Clear()
            cbxDuplex.Items.Add(myManager.GetString("str14117"))
            If cbxDuplex.Items.Count > 0 Then
                cbxDuplex.SelectedIndex = 0
            End If
            SupportsDuplex = False
            ' Nothing below runs for an unsupported model. Accounting, paper sizes and output
            ' trays keep what Disable_Features left.
            Exit Sub
        End If

        KeyName = "SupportsAccounting"
        KeyValue = GetPrivateProfileInt(ModelSection, KeyName, 0, IniFileName)
        If KeyValue = 1 Then
            Enable_Acct()
            lblNote.Enabled = True
            chkUseAccounting.Enabled = True
            picAccount2.Enabled = True

        Else
            Disable_Acct()
            picAccount2.Enabled = False
            lblNote.Enabled = False
            chkUseAccounting.CheckState = System.Windows.Forms.CheckState.Unchecked ' set checkbox to off state when no supported printer is selected
            chkUseAccounting.Enabled = False

            chkRemember.Enabled = False
            chkDisplayAcctId.Enabled = False 'Also should reflect in setup window
            chkDisplayUsrId.Enabled = False

        End If

        'Check the ini file to see if this printer supports duplex

        KeyName = "SupportsDuplex"
        KeyValue = GetPrivateProfileInt(ModelSection, KeyName, 0, IniFileName)
        ' A value of 1 gives four duplex entries, 2 gives the same without str4155, and any other
        ' value gives only the not-specified entry. Every branch selects index 0.
        If KeyValue = 1 Then
            SelectedIndex = cbxDuplex.SelectedIndex
            cbxDuplex.Items.Clear()
            cbxDuplex.Items.Add(myManager.GetString("str14117"))
            cbxDuplex.Items.Add(myManager.GetString("str4154"))
            cbxDuplex.Items.Add(myManager.GetString("str4156"))
            cbxDuplex.Items.Add(myManager.GetString("str4155"))

            If cbxDuplex.Items.Count > 0 Then
                cbxDuplex.SelectedIndex = 0
            End If
            cbxDuplex.Enabled = True
            picDuplex.Enabled = True
            SupportsDuplex = True

        ElseIf KeyValue = 2 Then
            SelectedIndex = cbxDuplex.SelectedIndex
            cbxDuplex.Items.Clear()
            cbxDuplex.Items.Add(myManager.GetString("str14117"))
            cbxDuplex.Items.Add(myManager.GetString("str4154"))
            cbxDuplex.Items.Add(myManager.GetString("str4156"))
            If cbxDuplex.Items.Count > 0 Then
                cbxDuplex.SelectedIndex = 0
            End If
            cbxDuplex.Enabled = True
            picDuplex.Enabled = True
            SupportsDuplex = True

        Else
            'Disable dropdown box
            cbxDuplex.Enabled = False
            picDuplex.Enabled = False
            cbxDuplex.Items.Clear()
            cbxDuplex.Items.Add(myManager.GetString("str14117"))
            If cbxDuplex.Items.Count > 0 Then
                cbxDuplex.SelectedIndex = 0
            End If
            SupportsDuplex = False
        End If

        'Get size of the paper that this printer can do.
        '**************************************************************************************************************

        'get actual name of section, we will search with key = strLength
        KeyName = "PaperSizeSection"
        Result = GetPrivateProfileString(ModelSection, KeyName, "", SubSection, Len(SubSection), IniFileName) 'get gen section name
        'Get total number
        KeyName = "NumPaperSizes"
        ' NumPaperSizes defaults to 1, so a model without it still reads key 1.
        Result = GetPrivateProfileInt(ModelSection, KeyName, 1, IniFileName)
        'Fill
        i = 1
        Do While i <= Result
            Label = "" 'Reinitialize the label to null so that there is no leftover
            'labels from the last loop.
            KeyName = Str(i)
            ' A missing key falls back to resource 14117. Empty labels are skipped, so a combo
            ' position can differ from its key number.
            K = GetPrivateProfileInt(SubSection, KeyName, 14117, IniFileName) 'get index of selected entry
            Label = myManager.GetString("str" & K) 'get actual paper size name
            'Make sure label is not empty before it is added
            If Label <> "" Then
                cbxPaperSize.Items.Add(Label)
            End If
            i = i + 1
        Loop

        If cbxPaperSize.Items.Count > 0 Then
            'Select the current paper size from the ini file.
            KeyName = "CurrentPaperSize"
            ' CurrentPaperSize is used directly as a combo index, and index 0 is the not-specified
            ' entry. So 2 selects the second size read above. The value must be below the item
            ' count.
            SelectedIndex = GetPrivateProfileInt(ModelSection, KeyName, 0, IniFileName)
            cbxPaperSize.SelectedIndex = SelectedIndex
        End If
        'Add Paper output
        SubSection = New String(Chr(0), 256)
        KeyName = "DESTRAYSTRINGS"
        Result = GetPrivateProfileString(ModelSection, KeyName, "", SubSection, Len(SubSection), IniFileName) 'get gen section name
        'get total number
        KeyName = "NUMTRAYS"
        Result = GetPrivateProfileInt(SubSection, KeyName, 1, IniFileName)

        cbxOutput.Items.Clear()
        'load all of the entries of this tray
        i = 1
        Do While i <= Result
            Label = ""
            KeyName = Str(i)
            K = GetPrivateProfileInt(SubSection, KeyName, 14117, IniFileName) 'get index of selected entry
            Label = myManager.GetString("str" & K) 'get actual output tray name
            If Label <> "" Then
                cbxOutput.Items.Add(Label)
            End If
            i = i + 1
        Loop

        ' The output tray is remembered per printer, with the DataFile name as the registry
        ' section.
        OutBin = CInt(GetSetting("CentreWare Tiff Submission Tool", DataFile, "OutputDest", 0))

        If cbxOutput.Items.Count > 0 Then
            cbxOutput.SelectedIndex = OutBin

        End If

        ' A single tray leaves nothing to choose, so the box is disabled.
        If cbxOutput.Items.Count = 1 Then
            cbxOutput.Enabled = False
        End If
    End Sub
	
	Private Function GetDataNameFromPath(ByRef DataPath As String) As String
		
		Dim n As String
		Dim i As Short
        Dim K As Integer, j As Integer

        n = "\"
		K = InStr(1, DataPath, n, Microsoft.VisualBasic.CompareMethod.Text)
        j = K
        i = K
        While K > 0
            K = InStr(K + 1, DataPath, n, Microsoft.VisualBasic.CompareMethod.Text)
            If K > 0 Then j = K
        End While
        ' j is the last backslash, or 0 when there is none, in which case the whole text is
        ' returned. "C:\drv\abc.dat" gives "abc.dat".
        GetDataNameFromPath = VB.Right(DataPath, Len(DataPath) - j)
	End Function
	
	'************************************************************************
	'* Name: bUseAdvancedFeatures()
	'  Purpose: Check if advanced user features are to be used during a print job.
	'           This routine is used to suppress unwanted PJL statements during
	'           the generation of the completed PJL file.  It determines if the
	'           user wants any options that require the "advanced features" cfa
	'           to be called before the file is printed (i.e. Descrambling, Faxing,
	'           Copies...).
	'
	'****************************************************************************
    Private Function bUseAdvancedFeatures() As Boolean
        'If no options are selected then return false.  Printing may occur
        'using the base features (i.e. no special option call is required).
        If udCopies.Text = "1" And chkUseAccounting.CheckState = System.Windows.Forms.CheckState.Unchecked And cbxDuplex.SelectedIndex = 0 And cbxPaperSize.SelectedIndex = 0 And cbxOrientation.SelectedIndex = 0 And cbxOutput.SelectedIndex = 0 And chkBanner.CheckState = System.Windows.Forms.CheckState.Checked And cbxStaple.SelectedIndex = 1 And cbxJobType.SelectedIndex = 0 Then
            ' Reached only when every option matches the startup state AutoConfigure sets up:
            ' copies "1", accounting off, index 0 for duplex, paper size, orientation, output and
            ' job type, banner checked and staple index 1. Copies are compared as text, so "01"
            ' counts as a change and turns on the advanced features.
            bUseAdvancedFeatures = False
            'If advanced features are needed return true.  This will force any output options
            'which require the advanced features to be loaded and started.
        Else
            bUseAdvancedFeatures = True
        End If
    End Function
End Class
