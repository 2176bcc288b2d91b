' Browses a folder for TIFF and PDF files, builds a list of files to submit, and keeps the job
' option previews in step with the chosen settings. FillListViewBox shows the subfolders and the
' .tif, .tiff and .pdf files of Dir1's folder, sorted by name, with size, TIFF compression text
' and date. AddFileName copies a full path into lvSubmit unless it is already there, and the
' import and export handlers load or save lvSubmit as one path per line. Option handlers return
' early while IsInitializing is set, then swap preview bitmaps or show password controls according
' to the bDocCentre and bXPIF mode flags. Choosing a printer calls AutoConfigure and stores the
' chosen index, and cmdSubmit hands the job to one of three Process_ routines chosen by the same
' flags.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmSubmit
    Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Adds the full path of FileName, taken from Dir1's current folder, to lvSubmit, skipping it
	''' when an item with exactly the same text already exists; image index 2 marks a PDF and 1
	''' anything else.
	''' </summary>
	Private Sub AddFileName(ByRef FileName As String)
		Dim bDupe As Boolean
		Dim Y As Short
		Dim LItem As System.Windows.Forms.ListViewItem
		Dim TestFile As String
		bDupe = False
		
		' A root path such as "C:\" (three characters) already ends in a backslash, so only longer
		' paths get a separator: "C:\" + "a.tif" gives "C:\a.tif", while "C:\scans" gives
		' "C:\scans\a.tif".
		If VB.Len(Dir1.Path) > 3 Then
			TestFile = Dir1.Path & "\" & FileName
		Else
			TestFile = Dir1.Path & FileName
		End If
		' The duplicate check compares the whole path text and is case sensitive, so the same file
		' typed with different letter case counts as new.
		If lvSubmit.Items.Count > 0 Then
			For Y = 0 To lvSubmit.Items.Count - 1
				If lvSubmit.Items.Item(Y).Text = TestFile Then
					bDupe = True
				End If
			Next Y
			If Not bDupe Then
				' The extension is compared as returned, with no lowercasing here, unlike the
				' import handler.
				If GetExtension(TestFile) = "pdf" Then
					LItem = New System.Windows.Forms.ListViewItem(TestFile, 2)
				Else
					LItem = New System.Windows.Forms.ListViewItem(TestFile, 1)
				End If
			End If
        Else
            If GetExtension(TestFile) = "pdf" Then
                LItem = New System.Windows.Forms.ListViewItem(TestFile, 2)
            Else
                LItem = New System.Windows.Forms.ListViewItem(TestFile, 1)
            End If
        End If
		' LItem is only built when bDupe is False, so this guard also keeps a duplicate from
		' adding an unset item.
		If Not bDupe Then
			lvSubmit.Items.AddRange(New System.Windows.Forms.ListViewItem() {LItem})
		End If
	End Sub
	
	''' <summary>
	''' Rebuilds ListView1 for Dir1's folder: folder rows first (image 0), then the matching files
	''' sorted by name, each with size in KB, a compression description for TIFFs, and the file
	''' date; it also sets the up-folder and add-all buttons.
	''' </summary>
	Private Sub FillListViewBox()
		Dim X As Short
		Dim bBelowRoot As Boolean
		Dim I As Integer
		Dim FileSize As Integer
		Dim LItem As System.Windows.Forms.ListViewItem
		Dim X1 As Short
		Dim Y As Short
		Dim Z As Short
		Dim sFileName As String
		Dim swaptiff As String
		Dim iFile As String
		Dim bSwaptiff As Boolean
		Dim FolderName As String
		Dim iFilesCount As Short
		Dim files() As String
		Dim TiffObject As xTiffLib.cTiffFile
		Dim TiffInfo As String
		Dim CompressionId As String
		Dim Compress As Integer
		Dim SystemPath As String
		
		Dim bTiff As Boolean
		
		TiffObject = New xTiffLib.cTiffFile
		
		bTiff = False
		'get all tiff files in path
		
		ListView1.Items.Clear()
		ListView1.View = System.Windows.Forms.View.Details
		bBelowRoot = False
        ListView1.LabelEdit = False


        X = 0
        ' The array starts with 16 slots and grows by 10 whenever the count reaches the upper
        ' bound, so there is always a free slot for the next name.
        ReDim files(15)
        ToolTip1.SetToolTip(lbldirectory, Dir1.Path)
        For X = 0 To Dir1.DirListCount - 1
            ' Drops the first three characters of each subfolder path; if a backslash remains, the
            ' folder is not at the drive root, and only the text after the last backslash is
            ' shown, e.g. "C:\scans\old" gives "scans\old" then "old".
            sFileName = Microsoft.VisualBasic.Right(Dir1.DirList(X), Len(Dir1.DirList(X)) - 3)
            I = InStr(1, sFileName, "\", CompareMethod.Text)
            If I = 0 Then
                ListView1.Items.Add(sFileName, 0)
            Else
                bBelowRoot = True
                I = FindFileName(sFileName)
                FolderName = Microsoft.VisualBasic.Right(sFileName, Len(sFileName) - I)
                ListView1.Items.Add(FolderName, 0)
            End If
        Next X

        If Microsoft.VisualBasic.Right(Dir1.Path, 1) = "\" Then

            SystemPath = Dir1.Path
        Else
            SystemPath = Dir1.Path & "\"
        End If


        ' Dir with a path starts a new enumeration and each Dir() with no argument returns the
        ' next name, ending with an empty string, so nothing else may call Dir inside this loop.
        iFile = Dir(SystemPath)

        Do While iFile <> ""

            ' Extensions are lowercased before comparing, so ".TIF" and ".Pdf" match too; the
            ' stored names are lowercased as well.
            If GetExtension(LCase(iFile)) = "tif" Or GetExtension(LCase(iFile)) = "pdf" _
           Or GetExtension(LCase(iFile)) = "tiff" Then
                bTiff = True
                sFileName = LCase(iFile)
                If iFilesCount = UBound(files) Then
                    ReDim Preserve files(UBound(files) + 10)
                End If
                files(iFilesCount) = sFileName
                iFilesCount = iFilesCount + 1
            End If
            iFile = Dir()
        Loop

        ' Y is the last used index; with no matching files it is -1, the inner loop never runs,
        ' bSwaptiff stays False and the sort loop exits after one pass.
        Y = iFilesCount - 1
        X1 = Y
        Do
            bSwaptiff = False

            ' Bubble sort by binary string comparison: each pass moves the largest remaining name
            ' to the end, so X1 shrinks by one, and the loop stops after a pass with no swap.
            For Z = 0 To X1 - 1
                If StrComp(files(Z), files(Z + 1)) > 0 Then
                    swaptiff = files(Z)
                    files(Z) = files(Z + 1)
                    files(Z + 1) = swaptiff
                    bSwaptiff = True
                End If

            Next Z

            X1 = X1 - 1

        Loop While bSwaptiff

        For X = 0 To Y

            sFileName = files(X)
            If GetExtension(sFileName) = "pdf" Then
                LItem = New System.Windows.Forms.ListViewItem(sFileName, 2)
            Else
                LItem = New System.Windows.Forms.ListViewItem(sFileName, 1)
            End If
			If VB.Len(Dir1.Path) > 3 Then
				' FileLen divided by 1024 is rounded when stored in an Integer, e.g. 1536 bytes
				' gives 1.5 and then 2 KB, and 300 bytes gives 0.
				FileSize = FileLen(Dir1.Path & "\" & sFileName) / 1024
			Else
				FileSize = FileLen(Dir1.Path & sFileName) / 1024
			End If
			' Small files that round to zero are shown as 1 KB rather than 0 KB.
			If FileSize = 0 Then FileSize = 1
			LItem.SubItems.Add(CStr(FileSize) & " KB")
			'UPGRADE_WARNING: The extension of a file can be part of the file's Long name. Consider Using GetBaseName instead of "GetExtension" Click for more:
			If GetExtension(sFileName) = "tif" Or GetExtension(sFileName) = "tiff" Then
				' A new reader is created for each TIFF and released after use, so no header data
				' carries over from the previous file.
				TiffObject = New xTiffLib.cTiffFile
				If VB.Len(Dir1.Path) > 3 Then
					TiffObject.FileName = Dir1.Path & "\" & sFileName
				Else
					TiffObject.FileName = Dir1.Path & sFileName
				End If
				'UPGRADE_WARNING: Couldn't resolve default property of object TiffObject.GetEncoding. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				TiffObject.GetEncoding()
				'UPGRADE_WARNING: Couldn't resolve default property of object TiffObject.EncodingType. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				If TiffObject.EncodingType = "Intel" Then
					'UPGRADE_WARNING: Couldn't resolve default property of object TiffObject.GetIntelFileInfo. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					TiffObject.GetIntelFileInfo()
				End If
				'UPGRADE_WARNING: Couldn't resolve default property of object TiffObject.EncodingType. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				If TiffObject.EncodingType = "Motorola" Then
					'UPGRADE_WARNING: Couldn't resolve default property of object TiffObject.GetMotorolaFileInfo. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					TiffObject.GetMotorolaFileInfo()
				End If
				'UPGRADE_WARNING: Couldn't resolve default property of object TiffObject.CompressionType. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				Compress = System.Math.Abs(TiffObject.CompressionType)
				
				' Maps the absolute compression code to a resource string id; the codes 1 to 6 and
				' 32773 each have their own id, and every other value falls through to str14147.
				If Compress = 1 Then
					CompressionId = "str14141"
				Else
					If Compress = 2 Then
						CompressionId = "str14148"
					Else
						If Compress = 3 Then
							CompressionId = "str14142"
						Else
							If Compress = 4 Then
								CompressionId = "str14143"
							Else
								If Compress = 5 Then
									CompressionId = "str14145"
								Else
									If Compress = 6 Then
										CompressionId = "str14146"
									Else
										If Compress = 32773 Then
											CompressionId = "str14144"
										Else
											CompressionId = "str14147"
										End If
									End If
								End If
							End If
						End If
					End If
				End If
				
				
				TiffInfo = ""
				'UPGRADE_WARNING: Couldn't resolve default property of object myManager.GetString(). Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				TiffInfo = myManager.GetString(CompressionId)
				' The compression column is filled only when the resource lookup returns text.
				If TiffInfo <> "" Then
					LItem.SubItems.Add(TiffInfo)
				End If
				TiffObject = Nothing
			End If
			
			'UPGRADE_WARNING: The extension of a file can be part of the file's Long name. Consider Using GetBaseName instead of "GetExtension" Click for more:
			If GetExtension(sFileName) = "pdf" Then
				'UPGRADE_WARNING: Couldn't resolve default property of object LItem.SubItems.Add. Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				LItem.SubItems.Add("")
			End If
			' PDF rows get an empty placeholder column above so that the date added here lines up
			' with the column that TIFF rows use for compression.
			If VB.Len(Dir1.Path) > 3 Then
				'UPGRADE_WARNING: Couldn't resolve default property of object LItem.SubItems.Add(). Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				LItem.SubItems.Add(CStr(FileDateTime(Dir1.Path & "\" & sFileName)))
			Else
				'UPGRADE_WARNING: Couldn't resolve default property of object LItem.SubItems.Add(). Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				LItem.SubItems.Add(CStr(FileDateTime(Dir1.Path & sFileName)))
			End If
			ListView1.Items.AddRange(New System.Windows.Forms.ListViewItem() {LItem})
		Next X
		' An empty subfolder list still counts as below root when the path is longer than a drive
		' root, so the up-folder button stays usable in a leaf folder.
		If Dir1.DirListCount = 0 And VB.Len(Dir1.Path) > 3 Then
			bBelowRoot = True
		End If
		cmdUpDir.Enabled = bBelowRoot
		lbldirectory.Text = Dir1.Path
		' Keeps the drive list in step with the folder just shown.
		Drive1.Drive = Dir1.Path
        ' Add-all is enabled only when at least one .tif, .tiff or .pdf file was found.
        If bTiff Then
            cmdAddAll.Enabled = True
        Else
            cmdAddAll.Enabled = False
        End If
	End Sub
	''' <summary>
	''' Returns the 1-based position of the last backslash in FilePath, or 0 if it has none; for
	''' "a\b\c" the loop finds 2 and then 4 and returns 4.
	''' </summary>
	Function FindFileName(ByRef FilePath As String) As Integer
		Dim LastSlashPosition As Integer
		Dim SlashPosition As Integer
        Dim Search As String = "\"
		SlashPosition = InStr(1, FilePath, Search, CompareMethod.Text)
		LastSlashPosition = SlashPosition
		Do While SlashPosition > 0
			' The next search starts one character past the previous hit, so each backslash is
			' found once and the loop ends when InStr returns 0.
			SlashPosition = InStr(SlashPosition + 1, FilePath, Search, CompareMethod.Text)
			If SlashPosition > 0 Then LastSlashPosition = SlashPosition
		Loop 
		FindFileName = LastSlashPosition
	End Function
	
    Private Sub cbxJobType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbxJobType.SelectedIndexChanged

        Dim ResourceId As String
        If IsInitializing Then
            Return
        End If

        'UPGRADE_WARNING: Set property picJobType.Picture may fire PictureChanged(). Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
        picJobType.Image = Nothing
        ' In bDocCentre mode the inline password field is always hidden, and only job type 1
        ' offers the separate password dialog button; in the other mode that button is hidden and
        ' job types 1 and 2 show the inline field instead.
        If bDocCentre Then
            'doc centre
            lblJobPassword.Visible = False
            txtJobPassword.Visible = False

            Select Case cbxJobType.SelectedIndex

                Case 0
                    ResourceId = "bmp130"
                    cmdSetPassWord.Visible = False
                Case 1
                    ResourceId = "bmp132"
                    cmdSetPassWord.Visible = True
                Case 2
                    ResourceId = "bmp131"
                    cmdSetPassWord.Visible = False
            End Select

            ' Fuchsia is passed as the colour used when loading the preview bitmap for the chosen
            ' job type.
            picJobType.Image = LoadBitmapFromResource(ResourceId, Color.Fuchsia)
            picJobType.Refresh()
        Else
            cmdSetPassWord.Visible = False
            Select Case cbxJobType.SelectedIndex

                Case 0
                    ResourceId = "bmp130"
                    lblJobPassword.Visible = False
                    txtJobPassword.Visible = False

                Case 1

                    ResourceId = "bmp132"

                    lblJobPassword.Visible = True
                    txtJobPassword.Visible = True

                Case 2

                    ResourceId = "bmp131"
                    lblJobPassword.Visible = True
                    txtJobPassword.Visible = True


            End Select
            'UPGRADE_WARNING: Set property picJobType.Picture may fire PictureChanged(). Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
            picJobType.Image = LoadBitmapFromResource(ResourceId, Color.Fuchsia)

        End If

    End Sub
	
	Private Sub chkDisplayAsr_Click()
		
	End Sub
	
    Private Sub cbxPrinters_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbxPrinters.SelectedIndexChanged
        Dim printerId As Short
        Dim DataName As String

        Dim PrinterName As String
        Dim nBytes As Short

        Dim DataFileName As String

        If IsInitializing Then
            Return
        End If

        ' With the system spooler, the combo index is used directly as an index into the installed
        ' printer list, so both lists must stay in the same order.
        If UseSystemSpooler Then
            If cbxPrinters.SelectedIndex > -1 Then
                DisableTab(False)
                PrinterName = System.Drawing.Printing.PrinterSettings.InstalledPrinters.Item(cbxPrinters.SelectedIndex)
                ' A 255-character buffer of null characters is handed to GetDataFile, which
                ' returns a count; the model name is then the first nBytes characters of the name
                ' taken from that buffer.
                DataFileName = New String(CChar(vbNullChar), 255)
                nBytes = GetDataFile(PrinterName, DataFileName)
                DataName = GetDataNameFromPath(DataFileName)
                model = VB.Left(DataName, nBytes)
                AutoConfigure(model)
                printerId = cbxPrinters.SelectedIndex
                ' The selected index is saved as a startup value under "Printer" here and under
                ' "IPPrinter" in the other branch, so each printer mode remembers its own choice.
                SaveSetting("Centreware Tiff Submission Tool", "Startup Values", "Printer", CStr(MakeValidEntry(printerId)))
            End If

        Else
            If cbxPrinters.SelectedIndex > -1 Then
                DisableTab(False)
                ' In IP mode the printer family comes from ipPrinters at the same index as the
                ' combo, so that array must be filled in combo order.
                AutoConfigure(ipPrinters(cbxPrinters.SelectedIndex).printerFamily)
                printerId = cbxPrinters.SelectedIndex

                SaveSetting("Centreware Tiff Submission Tool", "Startup Values", "IPPrinter", CStr(MakeValidEntry(printerId)))
            End If

        End If


    End Sub
    Private Sub cbxStaple_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbxStaple.SelectedIndexChanged
        Dim ResourceId As String

        If IsInitializing Then
            Return
        End If

        ' Three preview tables are used: bDocCentre has fourteen entries, with indexes 4 and 5
        ' sharing one image, bXPIF uses nine, and the remaining mode uses four.
        If bDocCentre Then
            picStaple.Image = Nothing
            Select Case cbxStaple.SelectedIndex
                Case 0
                    ResourceId = "bmp146"
                Case 1
                    ResourceId = "bmp147"
                Case 2
                    ResourceId = "bmp144"
                Case 3
                    ResourceId = "bmp145"
                Case 4, 5
                    ResourceId = "bmp158"
                Case 6
                    ResourceId = "bmp141"
                Case 7
                    ResourceId = "bmp140"
                Case 8
                    ResourceId = "bmp134"
                Case 9
                    ResourceId = "bmp153"
                Case 10
                    ResourceId = "bmp151"
                Case 11
                    ResourceId = "bmp152"
                Case 12
                    ResourceId = "bmp136"
                Case 13
                    ResourceId = "bmp133"
            End Select
            picStaple.Image = LoadBitmapFromResource(ResourceId, Color.Fuchsia)
            picStaple.Refresh()
        Else

            If bXPIF Then

                picStaple.Image = Nothing
                ' Adding 6 shifts the XPIF list onto cases 6 to 14, so XPIF index 0 lands on case
                ' 6.
                Select Case cbxStaple.SelectedIndex + 6

                    Case 6
                        ResourceId = "bmp145"
                    Case 7
                        ResourceId = "bmp141"
                    Case 8
                        ResourceId = "bmp140"
                    Case 9
                        ResourceId = "bmp134"
                    Case 10
                        ResourceId = "bmp153"
                    Case 11
                        ResourceId = "bmp151"
                    Case 12
                        ResourceId = "bmp152"
                    Case 13
                        ResourceId = "bmp136"
                    Case 14
                        ResourceId = "bmp133"
                End Select
                picStaple.Image = LoadBitmapFromResource(ResourceId, Color.Fuchsia)
                picStaple.Refresh()
            Else

                picStaple.Image = Nothing
                Select Case cbxStaple.SelectedIndex

                    Case 0
                        ResourceId = "bmp133"
                    Case 1
                        ResourceId = "bmp134"
                    Case 2
                        ResourceId = "bmp135"
                    Case 3
                        ResourceId = "bmp136"
                End Select
                picStaple.Image = LoadBitmapFromResource(ResourceId, Color.Fuchsia)
                picStaple.Refresh()
            End If
        End If

    End Sub
	
	Private Sub chkBanner_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBanner.CheckStateChanged
		
        Dim ResourceId As String



        If IsInitializing Then
            Return
        End If

		'UPGRADE_WARNING: Set property picBanner.Picture may fire PictureChanged(). Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
        picBanner.Image = Nothing
        ' The banner preview shows one bitmap when checked and another when unchecked.
        If chkBanner.CheckState = System.Windows.Forms.CheckState.Checked Then

            ResourceId = "bmp128"
        Else

            ResourceId = "bmp129"
        End If
        'UPGRADE_WARNING: Set property picBanner.Picture may fire PictureChanged(). Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
        picBanner.Image = LoadBitmapFromResource(ResourceId, Color.Fuchsia)
        picBanner.Refresh()

    End Sub
	
	Private Sub chkPunching_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPunching.CheckStateChanged
		
		If IsInitializing Then
			Exit Sub
		End If
		
		'UPGRADE_WARNING: Set property picPunch.Picture may fire PictureChanged(). Click for more: 'ms-help://MS.VSCC.V90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
		picPunch.Image = Nothing
		' When checked, the image depends on whether the locale's country abbreviation is
		' GREAT_BRITAIN, compared case-insensitively.
		If chkPunching.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			picPunch.Image = LoadBitmapFromResource("bmp156", Color.Fuchsia)
		Else


            If StrComp(GetLocaleSetting(LOCALE_SABBREVCTRYNAME), GREAT_BRITAIN, CompareMethod.Text) = 0 Then
                picPunch.Image = LoadBitmapFromResource("bmp159", Color.Fuchsia)
            Else
                picPunch.Image = LoadBitmapFromResource("bmp149", Color.Fuchsia)
            End If
		End If
		' Refresh runs after either branch so the new punch preview is drawn at once.
		picPunch.Refresh()
		
	End Sub
	
	Private Sub chkSysTray_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSysTray.CheckStateChanged
		
		If IsInitializing Then Exit Sub
		' Checking the box puts the form's default instance in the tray, and unchecking removes
		' it.
		If chkSysTray.CheckState = System.Windows.Forms.CheckState.Checked Then
			AddToTray(DefInstance)
		Else
			RemoveFromTray()
		End If
	End Sub
	
	Private Sub cmdAddPrinter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddPrinter.Click
		Call dlgConfigPrinters.DefInstance.ShowDialog(Me)
		' The printer list is reloaded after the modal dialog closes; selecting index 0 then
		' raises SelectedIndexChanged, which runs AutoConfigure and saves that choice.
		PrinterListBox_Load()
        If cbxPrinters.Items.Count > 0 Then
            cbxPrinters.SelectedIndex = 0
        End If
		' The dialog's default instance is disposed after each use, so the next ShowDialog gets a
		' fresh instance.
		dlgConfigPrinters.DefInstance.Dispose()
	End Sub
	
	Private Sub cmdAdvancedPaper_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdvancedPaper.Click
		
		
		frmSelectPaper.DefInstance.ShowDialog(Me)
        frmSelectPaper.DefInstance.Dispose()
		
	End Sub
	
	
	
	Private Sub cmdExportFL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExportFL.Click
		Dim iFile As Object
		Dim TmpPath As String

        ' The dialog's start folder is saved first and restored in the catch block.
        TmpPath = CommonDialog1.InitDir
        CommonDialog1.Filter = "exp files (*.exp)|*.exp|All files (*.*)|*.*"
		CommonDialog1.InitDir = Dir1.Path
        CommonDialog1.Flags = &H200002

        ' With CancelError set, pressing Cancel raises an exception, which skips the write and
        ' goes to the catch block.
        CommonDialog1.CancelError = True
        Try
            CommonDialog1.ShowSave()


            If Not CommonDialog1.FileName = "" Then
                ' Writes each lvSubmit path on its own line through file number 1, the format the
                ' import handler reads back.
                FileOpen(1, CommonDialog1.FileName, OpenMode.Output)
                For iFile = 0 To lvSubmit.Items.Count - 1
                    PrintLine(1, lvSubmit.Items(iFile).Text)
                Next iFile
                FileClose(1)
            End If
		Catch e As Exception
			' Closes file number 1 so a failed write does not leave the file open.
			FileClose(1)
			' Cancel raises a COMException; any other error is a failed write.
			If Not TypeOf e Is System.Runtime.InteropServices.COMException Then MsgBox(e.Message, MsgBoxStyle.Critical)
			CommonDialog1.InitDir = TmpPath
		End Try
	End Sub
	
	Private Sub cmdImportFL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdImportFL.Click
		Dim sFileName As String
		Dim TmpPath As String
		
		TmpPath = CommonDialog1.InitDir
        CommonDialog1.Filter = "exp files (*.exp)|*.exp|All files (*.*)|*.*"
		
		CommonDialog1.InitDir = Dir1.Path
		CommonDialog1.Flags = &H200000
        CommonDialog1.CancelError = True
        Try
            CommonDialog1.ShowOpen()

            If Not CommonDialog1.FileName = "" Then
                ' The current submit list is cleared only after a file has been chosen, so
                ' cancelling keeps the existing entries.
                FileOpen(1, CommonDialog1.FileName, OpenMode.Input)
                lvSubmit.Items.Clear()
                Do While Not EOF(1)
                    sFileName = LineInput(1)
                    ' Imported lines are added as they are, with no duplicate check; the extension
                    ' is lowercased to pick the PDF image.
                    If LCase(GetExtension(sFileName)) = "pdf" Then
                        lvSubmit.Items.Add(sFileName, 2)
                    Else
                        lvSubmit.Items.Add(sFileName, 1)
                    End If
                Loop
                FileClose(1)
                ' After an import, the add and remove buttons are set for a list that is no longer
                ' empty.
                cmdAddToList.Enabled = False
                cmdRemoveAll.Enabled = True
                cmdExportFL.Enabled = True
            End If
        Catch e As Exception
            FileClose(1)
            ' Cancel raises a COMException; any other error is a failed read.
            If Not TypeOf e Is System.Runtime.InteropServices.COMException Then MsgBox(e.Message, MsgBoxStyle.Critical)
            CommonDialog1.InitDir = TmpPath
        End Try
	End Sub
	
	Private Sub cmdPrinterTrouble_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrinterTrouble.Click
		
		' Shows the printer troubleshooting text from the resource manager as an information box.
		MsgBox(myManager.GetString("str14149"), MsgBoxStyle.Information)
	End Sub
	
	Private Sub cmdSetPassWord_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetPassWord.Click
		
		frmPassWord.DefInstance.ShowDialog(Me)
        frmPassWord.DefInstance.Dispose()
		
	End Sub
	
	Private Sub Command1_Click()
		
		frmSelectPaper.DefInstance.ShowDialog(Me)
        frmSelectPaper.DefInstance.Dispose()
		
	End Sub
	
	Private Sub Command1_MouseUp(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
		
	End Sub
	
	Private Sub Command3_Click()
		Dim TestString As String
		Dim TestInt As Short
		
		TestString = New String(Chr(0), 5)
		TestInt = EncryptPassword("1111", TestString)
		
	End Sub
	
	
	
	
	
	''' <summary>
	''' bDocCentre takes precedence over bXPIF, and Process_NSeries runs when neither flag is set.
	''' </summary>
	Private Sub cmdSubmit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSubmit.Click
		
		If bDocCentre Then
			
			Process_DocCentre()
			
		Else
			If bXPIF Then
				
				Process_XPIF()
				
			Else
				
				Process_NSeries()
			End If
		End If
		
		
	End Sub
End Class
