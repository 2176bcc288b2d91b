Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
'Printer list, resources and the DocCentre and XPIF submissions.
Partial Friend Class frmSubmit
	Inherits System.Windows.Forms.Form

	' Writes one family's option lines into the open header file (file number 1); JobPassword as
	' SubmitList checked it.
	Private Delegate Sub HeaderWriter(ByVal FileName As String, ByVal JobPassword As String)

	' Finishing for each staple entry of the DocCentre list; the XPIF list starts at index 6.
	Private ReadOnly FinishNames() As String = {"NONE", "STAPLE", "STAPLETOPLEFT", "STAPLETOPRIGHT", "PUNCH2", "PUNCH3", "STAPLEBOTTOMLEFT", "STAPLEBOTTOMRIGHT", "DUALSTAPLELEFT", "DUALSTAPLETOP", "DUALSTAPLERIGHT", "DUALSTAPLEBOTTOM", "BOOKLET", "FOLD", "COVER"}
	' The IPP finishings values of the same entries.
	Private ReadOnly FinishValues() As Short = {3, 4, 20, 22, 5, 5, 21, 23, 28, 29, 30, 31, 13, 10, 6}

	Private Sub frmSubmit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim SavedPath As String

		myAssembly = System.Reflection.Assembly.GetExecutingAssembly()
		myManager = New Resources.ResourceManager("xtifsbmt.xtifsbmt", myAssembly)
		' Also sets Dir1.Path, AppPath and IniFileName.
		HelpFilePath = getAppPath()
		finger = System.Windows.Forms.Cursors.Hand
		fingerd = System.Windows.Forms.Cursors.Hand

		DefInstance.Text = myManager.GetString("str16000")
		cmdDefaultAll.Text = myManager.GetString("str16001")
		cmdSubmit.Text = myManager.GetString("str16002")
		cmdExit.Text = myManager.GetString("str16003")
		cmdHelp.Text = myManager.GetString("str6404")
		_SSTab1_TabPage0.Text = myManager.GetString("str16004")
		lblCopies.Text = myManager.GetString("str16005")
		Label1.Text = myManager.GetString("str16006")
		lblLookIn.Text = myManager.GetString("str16007")
		lblToSubmit.Text = myManager.GetString("str16008")
		frameAccounting.Text = myManager.GetString("str16009")
		lblUserId.Text = myManager.GetString("str16010")
		lblPassword.Text = myManager.GetString("str16011")
		cmdDefaults.Text = myManager.GetString("str6403")
		cmdRemoveFromList.Text = myManager.GetString("str16012")
		cmdAddToList.Text = myManager.GetString("str16013")
		cmdAddAll.Text = myManager.GetString("str16014")
		cmdRemoveAll.Text = myManager.GetString("str16015")
		cmdAddPrinter.Text = myManager.GetString("str16016")
		cmdImportFL.Text = myManager.GetString("str16017")
		cmdExportFL.Text = myManager.GetString("str16018")
		_SSTab1_TabPage1.Text = myManager.GetString("str16019")
		gbxPunching.Text = myManager.GetString("str16020")
		chkPunching.Text = myManager.GetString("str16021")
		cmdAdvancedPaper.Text = myManager.GetString("str16022")
		cmdSelectPaper.Text = myManager.GetString("str16022")
		gbxDestination.Text = myManager.GetString("str16023")
		gbxPaperSummary.Text = myManager.GetString("str6325")
		gbxJobType.Text = myManager.GetString("str16024")
		cmdSetPassWord.Text = myManager.GetString("str16025")
		gbxBanner.Text = myManager.GetString("str16026")
		chkBanner.Text = myManager.GetString("str16027")
		gbxStaple.Text = myManager.GetString("str16028")
		cmdPoutDefaults.Text = myManager.GetString("str6403")
		gbxPaperSize.Text = myManager.GetString("str16029")
		lblPaperSize.Text = myManager.GetString("str16029")
		gbxDuplex.Text = myManager.GetString("str16030")
		lblDuplex.Text = myManager.GetString("str16030")
		gbxOrient.Text = myManager.GetString("str16031")
		lblOrientation.Text = myManager.GetString("str16031")
		lblalert.Text = myManager.GetString("str16032")
		lblPdfNote.Text = myManager.GetString("str16033")
		_SSTab1_TabPage2.Text = myManager.GetString("str16034")
		gbxAccounting.Text = myManager.GetString("str16035")
		chkDisplayUsrId.Text = myManager.GetString("str16036")
		chkDisplayAcctId.Text = myManager.GetString("str16037")
		chkRemember.Text = myManager.GetString("str16038")
		chkUseAccounting.Text = myManager.GetString("str16039")
		lblNote.Text = myManager.GetString("str16040")
		frameDocmon.Text = myManager.GetString("str16041")
		chkDocmon.Text = myManager.GetString("str16042")
		gbxPerformance.Text = myManager.GetString("str16043")
		optSystemSpooler.Text = myManager.GetString("str16049")
		optDirectPrinting.Text = myManager.GetString("str16050")
		_SSTab1_TabPage3.Text = myManager.GetString("str16044")
		lblTitle.Text = myManager.GetString("str16000")
		lblVersion.Text = myManager.GetString("str16045") & " " & myAssembly.GetName().Version.ToString()
		lblCopyRight.Text = myManager.GetString("str16046")
		lblWinVer.Text = myManager.GetString("str16047")
		lblAdobe.Text = myManager.GetString("str16048")

		' The columns that FillListViewBox fills.
		ListView1.Columns.Add(myManager.GetString("str16054"), 120)
		ListView1.Columns.Add(myManager.GetString("str16055"), 60)
		ListView1.Columns.Add(myManager.GetString("str16056"), 80)
		ListView1.Columns.Add(myManager.GetString("str16057"), 120)
		cbxOrientation.Items.Add(myManager.GetString("str14117"))
		cbxOrientation.Items.Add(myManager.GetString("str16052"))
		cbxOrientation.Items.Add(myManager.GetString("str16053"))
		cbxOrientation.SelectedIndex = 0

		' frmUnsupported saves False once the user asks not to see it again.
		ShowUnsupportedWarning = CBool(GetSetting("CentreWare TIFF Submission Tool", "Startup Values", "ShowWarning", CStr(True)))

		UseSystemSpooler = optSystemSpooler.Checked
		cmdAddPrinter.Visible = Not UseSystemSpooler
		' While the saved printer is selected, AutoConfigure restores the saved job type.
		InitialSetup = True
		PrinterListBox_Load()
		InitialSetup = False
		FillPaperSummary()

		' Each new Dir1 path (getAppPath's above, this one) fills the file pane through Dir1_Change.
		SavedPath = GetSetting("Centreware Tiff Submission Tool", "Startup Values", "Path", "")
		If SavedPath <> "" AndAlso System.IO.Directory.Exists(SavedPath) Then
			Dir1.Path = SavedPath
		End If
	End Sub

	''' <summary>
	''' Saves what AutoConfigure and Enable_Acct read back at the next start, under the very names
	''' they read.
	''' </summary>
	Private Sub frmSubmit_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		SaveSetting("Centreware Tiff Submission Tool", "Startup Values", "Banner", CStr(chkBanner.CheckState))
		SaveSetting("Centreware Tiff Submission Tool", "Startup Values", "Punching", CStr(chkPunching.CheckState))
		SaveSetting("CentreWare Tiff Submission Tool", "Startup Values", "JobType", CStr(cbxJobType.SelectedIndex))
		If model <> "" Then
			SaveSetting("CentreWare Tiff Submission Tool", model, "OutputDest", CStr(cbxOutput.SelectedIndex))
		End If
		SaveAccounting()
	End Sub

	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Returns the bitmap ResourceName from the program's resources with TransparentColor made
	''' transparent. Each call gets its own copy, so one picture box never changes another's.
	''' </summary>
	Public Function LoadBitmapFromResource(ByVal ResourceName As String, ByVal TransparentColor As System.Drawing.Color) As System.Drawing.Bitmap
		Dim Picture As System.Drawing.Image
		Picture = myManager.GetObject(ResourceName)
		If Picture Is Nothing Then Return Nothing
		LoadBitmapFromResource = New System.Drawing.Bitmap(Picture)
		LoadBitmapFromResource.MakeTransparent(TransparentColor)
	End Function

	' The user's locale value LCType, e.g. LOCALE_SABBREVCTRYNAME (7) gives "GBR".
	Private Function GetLocaleSetting(ByVal LCType As Integer) As String
		Dim Buffer As String = New String(Chr(0), 256)
		Dim Length As Integer
		Length = GetLocaleInfo(LOCALE_USER_DEFAULT, LCType, Buffer, Len(Buffer))
		' The count includes the terminating NUL.
		If Length > 0 Then
			GetLocaleSetting = VB.Left(Buffer, Length - 1)
		Else
			GetLocaleSetting = ""
		End If
	End Function

	''' <summary>
	''' Without a printer the job options cannot apply, so the Paper/Output tab is disabled. The
	''' Setup tab stays usable, since it holds Add Printer.
	''' </summary>
	Public Sub DisableTab(ByVal bDisable As Boolean)
		_SSTab1_TabPage1.Enabled = Not bDisable
	End Sub

	''' <summary>
	''' Fills cbxPrinters for the current printing method, in the order that GetFamily and the
	''' Process_ subs index: InstalledPrinters, or ipPrinters as dlgConfigPrinters stored them. The
	''' saved selection is restored, which configures the options for that printer.
	''' </summary>
	Private Sub PrinterListBox_Load()
		Dim num As Short
		Dim cnt As Short
		Dim printerId As Short
		Dim printerobject As String

		cbxPrinters.Items.Clear()
		If UseSystemSpooler Then
			' Mono orders InstalledPrinters one way on its first reading and another on every later
			' one, which the other callers get; a first reading settles it.
			cnt = System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count
			For Each printerobject In System.Drawing.Printing.PrinterSettings.InstalledPrinters
				cbxPrinters.Items.Add(printerobject)
			Next printerobject
			printerId = CShort(GetSetting("Centreware Tiff Submission Tool", "Startup Values", "Printer", "0"))
		Else
			cnt = CShort(GetSetting("Solvivo Tiff Submission Tool", "Startup Values", "PrinterAddressArrayCnt", "0"))
			ReDim ipPrinters(cnt)
			For num = 0 To cnt - 1
				ipPrinters(num).printerAddress = GetSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrinterAddress" & Str(num), "")
				ipPrinters(num).printerPort = GetSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrinterPort" & Str(num), "")
				ipPrinters(num).printerQueue = GetSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrinterQueue" & Str(num), "")
				ipPrinters(num).printMode = GetSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrintMode" & Str(num), "")
				ipPrinters(num).printerFamily = GetSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrinterFamily" & Str(num), "")
				printerobject = ipPrinters(num).printerAddress & " " & myManager.GetString("str15013") & " " & ipPrinters(num).printerPort
				If CDbl(ipPrinters(num).printMode) = 0 Then
					printerobject = printerobject & " " & myManager.GetString("str15014") & " " & ipPrinters(num).printerQueue
				End If
				cbxPrinters.Items.Add(printerobject)
			Next num
			printerId = CShort(GetSetting("Centreware Tiff Submission Tool", "Startup Values", "IPPrinter", "0"))
		End If

		If cbxPrinters.Items.Count = 0 Then
			DisableTab(True)
			Exit Sub
		End If
		If printerId < 0 Or printerId >= cbxPrinters.Items.Count Then printerId = 0
		cbxPrinters.SelectedIndex = printerId
	End Sub

	' Remembers the folder for the next start and returns it as the new path.
	Private Function StorePath(ByVal Drive As String, ByVal Path As String) As String
		SaveSetting("Centreware Tiff Submission Tool", "Startup Values", "Path", Path)
		StorePath = Path
	End Function

	' The full name of a new, empty, uniquely named file in the temporary folder.
	Private Function GetTemporaryFileName() As String
		Dim TempPath As String = New String(Chr(0), 260)
		Dim TempFile As String = New String(Chr(0), 260)
		Dim Length As Integer
		Length = GetTempPath(Len(TempPath), TempPath)
		GetTempFileName(VB.Left(TempPath, Length), "xts", 0, TempFile)
		GetTemporaryFileName = VB.Left(TempFile, InStr(TempFile, Chr(0)) - 1)
	End Function

	' The value under key Str(Index) of the section that the model's SectionKey names.
	Private Function ModelIniValue(ByVal SectionKey As String, ByVal Index As Integer) As String
		Dim ModelSection As String = New String(Chr(0), 255)
		Dim Section As String = New String(Chr(0), 255)
		Dim Value As String = New String(Chr(0), 255)
		Dim Length As Integer
		Length = GetPrivateProfileString("Supported Printers", model, "", ModelSection, Len(ModelSection), IniFileName)
		Length = GetPrivateProfileString(VB.Left(ModelSection, Length), SectionKey, "", Section, Len(Section), IniFileName)
		Length = GetPrivateProfileString(VB.Left(Section, Length), Str(Index), "", Value, Len(Value), IniFileName)
		ModelIniValue = VB.Left(Value, Length)
	End Function

	''' <summary>
	''' The submission flow of Process_NSeries for the other families: the same refusals, then
	''' each pdf and tif file in turn, as it is when no option differs from the start state (or for
	''' a PDF that the model does not wrap), otherwise behind a header from WriteHeader.
	''' JobPassword is the password that the chosen job type needs, or Nothing when it needs none.
	''' </summary>
	Private Sub SubmitList(ByVal WriteHeader As HeaderWriter, ByVal JobPassword As String)
		Dim PrinterStr As String
		Dim FileName As String
		Dim FileExtension As String
		Dim TempFileName As String
		Dim Counter As Short
		Dim rc As Boolean

		If cbxPrinters.Items.Count = 0 Then
			MsgBox(myManager.GetString("str14121"), MsgBoxStyle.Exclamation, myManager.GetString("str2733"))
			Exit Sub
		End If
		If lvSubmit.Items.Count = 0 Then
			MsgBox(myManager.GetString("str14118"), MsgBoxStyle.Exclamation, myManager.GetString("str2733"))
			Exit Sub
		End If
		If Not JobPassword Is Nothing And Len(JobPassword) < 4 Then
			MsgBox(myManager.GetString("str2604"), MsgBoxStyle.Information, myManager.GetString("str2602"))
			SSTab1.SelectedIndex = 1
			Exit Sub
		End If
		cmdSubmit.Enabled = False

		If UseSystemSpooler Then
			PrinterStr = System.Drawing.Printing.PrinterSettings.InstalledPrinters.Item(cbxPrinters.SelectedIndex)
			printMethod = 0
		Else
			With ipPrinters(cbxPrinters.SelectedIndex)
				PrinterStr = .printerAddress & Chr(0) & .printerPort & Chr(0) & .printerQueue
				If CDbl(.printMode) = 1 Then
					printMethod = 1
				Else
					printMethod = 2
				End If
			End With
		End If

		For Counter = 0 To lvSubmit.Items.Count - 1
			FileName = lvSubmit.Items.Item(Counter).Text
			FileExtension = LCase(GetExtension(FileName))
			If FileExtension = "pdf" Or FileExtension = "tif" Or FileExtension = "tiff" Then
				If Not bUseAdvancedFeatures() Or (FileExtension = "pdf" And Not wrapPDFWithPJL) Then
					rc = SpoolJob(PrinterStr, FileName, Str(printMethod))
				Else
					TempFileName = GetTemporaryFileName()
					FileOpen(1, TempFileName, OpenMode.Output)
					PrintLine(1, Chr(27) & "%-12345X@PJL COMMENT Obrefen Corp.")
					WriteHeader(FileName, JobPassword)
					If FileExtension = "tif" Or FileExtension = "tiff" Then
						PrintLine(1, "@PJL ENTER LANGUAGE = TIFF")
					End If
					FileClose(1)
					rc = SpoolJobandHeader(PrinterStr, FileName, TempFileName, Chr(27) & "%-12345X", Str(printMethod))
					Kill(TempFileName)
				End If
			End If
		Next Counter
		lvSubmit.Items.Clear()
		cmdSubmit.Enabled = True
	End Sub

	''' <summary>
	''' Job type 1 is a secure print with the ID saved by Secure Print Setup, job type 2 a proof.
	''' </summary>
	Private Sub Process_DocCentre()
		Dim SecurePassword As String = Nothing
		If cbxJobType.SelectedIndex = 1 Then
			SecurePassword = GetSetting("CentreWare TIFF Submission Tool", "Startup Values", "SecurePassword", "")
		End If
		SubmitList(AddressOf WriteDocCentreHeader, SecurePassword)
	End Sub

	Private Sub WriteDocCentreHeader(ByVal FileName As String, ByVal JobPassword As String)
		PrintLine(1, "@PJL COMMENT XRXbegin")
		If udCopies.Text <> "1" Then PrintLine(1, "@PJL SET QTY =  " & udCopies.Text)
		If cbxOutput.SelectedIndex > 0 Then PrintLine(1, "@PJL SET OUTBIN =  " & ModelIniValue("DestOptions", cbxOutput.SelectedIndex))
		Select Case cbxDuplex.SelectedIndex
			Case 1
				PrintLine(1, "@PJL SET DUPLEX = OFF")
			Case 2
				PrintLine(1, "@PJL SET DUPLEX = ON")
				PrintLine(1, "@PJL SET BINDING = LONGEDGE ")
			Case 3
				PrintLine(1, "@PJL SET DUPLEX = ON")
				PrintLine(1, "@PJL SET BINDING = SHORTEDGE ")
		End Select
		Select Case cbxJobType.SelectedIndex
			Case 1
				PrintLine(1, "@PJL XSECUREJOB")
				PrintLine(1, "@PJL XJOBPASSWORD = " & JobPassword)
			Case 2
				PrintLine(1, "@PJL XPROOFJOB")
		End Select
		If chkPunching.CheckState = System.Windows.Forms.CheckState.Checked Then PrintLine(1, "@PJL SET XPUNCH = PUNCH")
		If cbxStaple.SelectedIndex >= 0 Then PrintLine(1, "@PJL SET FINISH = " & FinishNames(cbxStaple.SelectedIndex))
		If chkBanner.CheckState = System.Windows.Forms.CheckState.Checked Then
			PrintLine(1, "@PJL SET BANNERSHEET = ON")
		Else
			PrintLine(1, "@PJL SET BANNERSHEET = OFF")
		End If
		If cbxPaperSize.SelectedIndex > 0 Then PrintLine(1, "@PJL SET PAPER =  " & ModelIniValue("PDLStrings", cbxPaperSize.SelectedIndex))
		If cbxOrientation.SelectedIndex = 1 Then PrintLine(1, "@PJL SET ORIENTATION = PORTRAIT")
		If cbxOrientation.SelectedIndex = 2 Then PrintLine(1, "@PJL SET ORIENTATION = LANDSCAPE")
		If chkUseAccounting.CheckState = System.Windows.Forms.CheckState.Checked Then
			PrintLine(1, "@PJL SET USERID = " & Chr(34) & txtUserId.Text & Chr(34))
			PrintLine(1, "@PJL SET ACCOUNTID = " & Chr(34) & txtPassword.Text & Chr(34))
			SaveAccounting()
		End If
		PrintLine(1, "@PJL JOB NAME = " & Chr(34) & FileName & Chr(34))
		PrintLine(1, "@PJL COMMENT XRXend")
	End Sub

	''' <summary>
	''' The options travel as an XPIF job ticket, one XML line behind each @PJL XCPT. Job types 1
	''' and 2 carry the job password typed on the Paper/Output tab.
	''' </summary>
	Private Sub Process_XPIF()
		Dim JobPassword As String = Nothing
		If cbxJobType.SelectedIndex > 0 Then JobPassword = txtJobPassword.Text
		SubmitList(AddressOf WriteXPIFHeader, JobPassword)
	End Sub

	Private Sub WriteXPIFHeader(ByVal FileName As String, ByVal JobPassword As String)
		Dim Sides() As String = {"", "one-sided", "two-sided-long-edge", "two-sided-short-edge"}
		PrintLine(1, "@PJL XCPT <?xml version=""1.0"" encoding=""UTF-8""?>")
		PrintLine(1, "@PJL XCPT <xpif version=""1.0"" xml:lang=""en"">")
		PrintLine(1, "@PJL XCPT <job-template>")
		If udCopies.Text <> "1" Then WriteXPIF("copies", "integer", udCopies.Text)
		If cbxDuplex.SelectedIndex > 0 Then WriteXPIF("sides", "keyword", Sides(cbxDuplex.SelectedIndex))
		' IPP orientation-requested: 3 portrait, 4 landscape.
		If cbxOrientation.SelectedIndex > 0 Then WriteXPIF("orientation-requested", "enum", CStr(cbxOrientation.SelectedIndex + 2))
		If cbxPaperSize.SelectedIndex > 0 Then WriteXPIF("media", "keyword", ModelIniValue("PDLStrings", cbxPaperSize.SelectedIndex))
		If cbxOutput.SelectedIndex > 0 Then WriteXPIF("output-bin", "keyword", ModelIniValue("DestOptions", cbxOutput.SelectedIndex))
		PrintLine(1, "@PJL XCPT <finishings syntax=""1setOf"">")
		If cbxStaple.SelectedIndex >= 0 Then WriteXPIF("value", "enum", CStr(FinishValues(cbxStaple.SelectedIndex + 6)))
		If chkPunching.CheckState = System.Windows.Forms.CheckState.Checked Then WriteXPIF("value", "enum", "5")
		PrintLine(1, "@PJL XCPT </finishings>")
		If cbxJobType.SelectedIndex > 0 Then
			WriteXPIF("job-password", "octetString", JobPassword)
			WriteXPIF("job-password-encryption", "keyword", "none")
		End If
		If chkUseAccounting.CheckState = System.Windows.Forms.CheckState.Checked Then
			PrintLine(1, "@PJL XCPT <job-accounting-user-id syntax=""name"" xml:space=""preserve"">" & XmlText(txtUserId.Text) & "</job-accounting-user-id>")
			PrintLine(1, "@PJL XCPT <job-accounting-id syntax=""name"" xml:space=""preserve"">" & XmlText(txtPassword.Text) & "</job-accounting-id>")
			SaveAccounting()
		End If
		PrintLine(1, "@PJL XCPT </job-template>")
		PrintLine(1, "@PJL XCPT <job-attributes>")
		PrintLine(1, "@PJL XCPT <job-name syntax=""name"" xml:space=""preserve"">" & XmlText(FileName) & "</job-name>")
		PrintLine(1, "@PJL XCPT </job-attributes>")
		PrintLine(1, "@PJL XCPT </xpif>")
	End Sub

	Private Sub WriteXPIF(ByVal Name As String, ByVal Syntax As String, ByVal Value As String)
		PrintLine(1, "@PJL XCPT <" & Name & " syntax=""" & Syntax & """>" & XmlText(Value) & "</" & Name & ">")
	End Sub

	Private Function XmlText(ByVal Text As String) As String
		XmlText = System.Security.SecurityElement.Escape(Text)
	End Function

	' Remembered accounting IDs come back through Enable_Acct.
	Private Sub SaveAccounting()
		If chkRemember.CheckState = System.Windows.Forms.CheckState.Checked Then
			SaveSetting("Centreware Tiff Submission Tool", "Startup Values", "Accounting ID", txtUserId.Text)
			SaveSetting("Centreware Tiff Submission Tool", "Startup Values", "Accounting Password", txtPassword.Text)
		End If
	End Sub
End Class
