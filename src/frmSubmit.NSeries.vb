Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmSubmit
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Sends every file in lvSubmit to the selected printer. The printer list and file list must
	''' not be empty, and proof or secure jobs need a valid password. Each pdf or tif file is either
	''' spooled as it is or sent with a PJL header built in a temp file. The submit list is cleared
	''' when the loop finishes.
	''' </summary>
	Private Sub Process_NSeries()
		Dim DatNam As String
		Dim FileExtension As String
		' FileCounter is Short, so the submit loop can index at most 32767 files.
		Dim FileCounter As Short
		Dim InitLen As Integer
		Dim PrinterIndex As Short
		Dim PrinterStr As String
		Dim Initstr As String = New String(Chr(0), 255)
		Dim OutputCommand As String
		Dim OutputString As String
        'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="9B7D5ADD-D8FE-4819-A36C-6DDA1D92FDA3"'
		Dim PaperCommand As String = New String(Chr(0), 255)
		' These are fixed-length NUL buffers that the API fills in. Len gives their capacity of
		' 255 characters, and the return value gives the used length.
		Dim PaperTemp As String = New String(Chr(0), 255)
		Dim OutputConstant As String
		Dim PaperSizeStr As String
        'UPGRADE_WARNING: Dim has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="9B7D5ADD-D8FE-4819-A36C-6DDA1D92FDA3"'
		Dim PaperString As String = New String(Chr(0), 255)
		Dim rc As Boolean
		Dim tmpstr As String = New String(Chr(0), 255)
		Dim TempFileName As String = New String(Chr(0), 255)
		
		FileCounter = 0
		
		' This one index is used with either the installed-printer list or ipPrinters. The combo
		' box order must match whichever source is active.
		PrinterIndex = cbxPrinters.SelectedIndex
		' if the user doesn't know what printer to submit to
		If cbxPrinters.Items.Count = 0 Then
            MsgBox(myManager.GetString("str14121"), MsgBoxStyle.Exclamation, myManager.GetString("str2733"))
		Else
			' tell the user that they didn't select a file
			If lvSubmit.Items.Count = 0 Then
                MsgBox(myManager.GetString("str14118"), MsgBoxStyle.Exclamation, myManager.GetString("str2733"))
			Else
				' Job types 1 (proof) and 2 (secure) both write the job password into the header,
				' so it is checked before anything is sent.
				If cbxJobType.SelectedIndex > 0 Then
                    If Not ValidNSeriesPassword() Then
                        MsgBox(myManager.GetString("str2604"), MsgBoxStyle.Information, myManager.GetString("str2602"))
                        ' The tab is selected first because a control on a hidden tab page cannot
                        ' take focus.
                        SSTab1.SelectedIndex = 1
                        'UPGRADE_WARNING: Couldn't resolve default property of object txtJobPassword.SetFocus. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                        txtJobPassword.Focus()
                        ' Leaving here, before cmdSubmit is disabled, keeps the button usable for
                        ' a retry.
                        Exit Sub
                    End If
                End If
                ' disable the Command1 button to prevent the user from submitting twice.
                'UPGRADE_WARNING: Couldn't resolve default property of object cmdSubmit.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                cmdSubmit.Enabled = False
				
				' use the appropriate printer depending on the spooler settings
                If UseSystemSpooler = True Then
                    PrinterStr = System.Drawing.Printing.PrinterSettings.InstalledPrinters.Item(PrinterIndex)
                Else
                    ' Address, port and queue are packed into one string, separated by NUL
                    ' characters. None of the three parts may contain a NUL.
                    PrinterStr = ipPrinters(PrinterIndex).printerAddress & Chr(0) & ipPrinters(PrinterIndex).printerPort & Chr(0) & ipPrinters(PrinterIndex).printerQueue
                End If
				
				' loop until you reach the end of tall of the selected files
                For FileCounter = 0 To lvSubmit.Items.Count - 1
                    ' Files with other extensions are not sent. They are still removed by the
                    ' Clear after the loop.
                    FileExtension = LCase(GetExtension(lvSubmit.Items.Item(FileCounter).Text))
					
					Select Case FileExtension
                        'UPGRADE_WARNING: Couldn't resolve default property of object lvsubmit.ListItems().Key. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                        'UPGRADE_WARNING: Couldn't resolve default property of object lvsubmit.ListItems(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                        Case "pdf", "tif", "tiff"

							' Without advanced features the file is spooled as it is, with no PJL
							' header.
							If Not bUseAdvancedFeatures() Then
                                ' determine whether or not the user wants to print from the system queue
                                ' or from local print queues

                                If UseSystemSpooler = True Then
                                    ' printMethod codes are 0 for the system spooler, 1 for direct
                                    ' printing (printMode 1, raw) and 2 for the line printer daemon (printMode 0).
                                    ' They are passed through Str, so 1 arrives as " 1".
                                    printMethod = 0
                                Else
                                ' print to the printer address, port and queue
                                    PrinterStr = ipPrinters(cbxPrinters.SelectedIndex).printerAddress _
                                    & Chr(0) _
                                    & ipPrinters(cbxPrinters.SelectedIndex).printerPort _
                                    & Chr(0) _
                                    & ipPrinters(cbxPrinters.SelectedIndex).printerQueue

                                    ' determine whether the user wants to print directly or through a
                                    ' line printer daemon
                                    If ipPrinters(cbxPrinters.SelectedIndex).printMode = 1 Then
                                        printMethod = 1
                                    Else
                                        printMethod = 2
                                    End If
                                End If
								
                                'UPGRADE_WARNING: Couldn't resolve default property of object frmSubmit.lvsubmit.ListItems().tag. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                                rc = Module1.SpoolJob(PrinterStr, lvSubmit.Items.Item(FileCounter).Text, Str(printMethod))
								' enable the Command1 button 
                                'UPGRADE_WARNING: Couldn't resolve default property of object cmdSubmit.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                                cmdSubmit.Enabled = True
							Else
								' spit out PJL information 
								' The PJL info contains requests for printing in duplex, landscape, # of copies... etc   
									
								' create a temporary file and get the temporary file name
								TempFileName = GetTemporaryFileName
								
								' open the temp file
                                FileOpen(1, TempFileName, OpenMode.Output)
								
								' make sure we are in PJL language
								OutputCommand = Chr(27) & "%-12345X@PJL COMMENT Obrefen Corp."
								' The header file opens with the Universal Exit Language escape
								' followed by a PJL command. This switches the printer into PJL
								' before any of the SET lines that follow.
								PrintLine(1, OutputCommand)
								' OutputCommand now holds only the Universal Exit Language escape.
								' It is passed to SpoolJobandHeader further down, so it must keep
								' this value until that call.
								OutputCommand = Chr(27) & "%-12345X"
								
								' Every option line below must sit between XRXbegin and the XRXend
								' comment written after the job name.
								PrintLine(1, "@PJL COMMENT XRXbegin")
								
								' specify the number of copies 
                                If udCopies.Text <> "1" Then
                                    ' The copies text is compared and written as text, so anything
                                    ' other than exactly "1" produces a QTY line.
                                    PrintLine(1, "@PJL SET QTY =  " & udCopies.Text)
                                End If
								
								' write output bin command 
                                If cbxOutput.SelectedIndex > 0 Then
                                    OutputConstant = New String(Chr(0), 256)
                                    ' Str adds a leading space to non-negative numbers, so index 2
                                    ' becomes the INI key " 2".
                                    OutputString = Str(cbxOutput.SelectedIndex)
                                    ' the selected model, for spooler and IP printers alike
                                    DatNam = model
                                    Debug.WriteLine("DataFileName = " & DatNam)
                                    ' get the output command information
                                    InitLen = GetPrivateProfileString("Supported Printers", DatNam, "", PaperString, Len(PaperString), IniFileName)
                                    InitLen = GetPrivateProfileString(PaperString, "DestOptions", "", PaperCommand, Len(PaperCommand), IniFileName)
                                    Debug.WriteLine("OutputStrings = " & PaperCommand)

                                    ' print the output bin information to the temp file
                                    InitLen = GetPrivateProfileString(PaperCommand, OutputString, "", OutputConstant, Len(OutputConstant), IniFileName)
                                    ' The API returns the number of characters copied, so this
                                    ' cuts off the NUL padding. For a value "3", InitLen is 1.
                                    ' When the key is missing, InitLen is 0 and OUTBIN is written
                                    ' with an empty value.
                                    OutputConstant = VB.Left(OutputConstant, InitLen)

                                    PrintLine(1, "@PJL SET OUTBIN =  " & OutputConstant)
                                End If
								
								' write duplex command 
                                If cbxDuplex.SelectedIndex = 1 Then
                                    ' Duplex index 0 writes nothing and leaves the printer
                                    ' default. 1 turns duplex off, 2 binds on the long edge and 3
                                    ' on the short edge.
                                    PrintLine(1, "@PJL SET DUPLEX = OFF")
                                End If
                                If cbxDuplex.SelectedIndex = 2 Then
                                    ' duplex
                                    PrintLine(1, "@PJL SET DUPLEX = ON")
                                    PrintLine(1, "@PJL SET BINDING = LONGEDGE ")
                                End If
                                If cbxDuplex.SelectedIndex = 3 Then
                                    ' duplex
                                    PrintLine(1, "@PJL SET DUPLEX = ON")
                                    PrintLine(1, "@PJL SET BINDING = SHORTEDGE ")
                                End If
								
								' the following are the proof and print commands
									
								' indicate that you are printing a proof of this job
                                If cbxJobType.SelectedIndex = 1 Then
                                    ' The password text is written verbatim into the temp header
                                    ' file. That file is deleted after spooling.
                                    PrintLine(1, "@PJL XPROOFJOB")
                                    PrintLine(1, "@PJL XJOBPASSWORD = " & txtJobPassword.Text)
                                End If
								
								' indicate that you are printing a private copy of this job
                                If cbxJobType.SelectedIndex = 2 Then
                                    PrintLine(1, "@PJL XSECUREJOB")
                                    PrintLine(1, "@PJL XJOBPASSWORD = " & txtJobPassword.Text)
                                End If
								
								' specify that the job should be punched
                                If chkPunching.CheckState = System.Windows.Forms.CheckState.Checked Then
                                    PrintLine(1, "@PJL SET XPUNCH = PUNCH")
                                End If
								
								'the following are the stanle PJL commands
                                Select Case cbxStaple.SelectedIndex
                                    ' Unlike the other options, staple index 0 writes an explicit
                                    ' NONE. Indexes above 3 write nothing.
                                    Case 0
                                        PrintLine(1, "@PJL SET FINISH = NONE")
                                    Case 1
                                        PrintLine(1, "@PJL SET FINISH = STAPLEFRONT")
                                    Case 2
                                        PrintLine(1, "@PJL SET FINISH = STAPLEREAR")
                                    Case 3
                                        PrintLine(1, "@PJL SET FINISH = STAPLEDUAL")
                                End Select

                                ' Get the printer information
                                PaperSizeStr = Str(cbxPaperSize.SelectedIndex)

                                ' the selected model, for spooler and IP printers alike
                                DatNam = model

                                ' retrieve the required information
                                InitLen = GetPrivateProfileString("Supported Printers", DatNam, "", PaperString, Len(PaperString), IniFileName)
                                InitLen = GetPrivateProfileString(PaperString, "PDLStrings", "", PaperCommand, Len(PaperCommand), IniFileName)
                                InitLen = GetPrivateProfileString(PaperString, "PJLStrings", "", tmpstr, Len(tmpstr), IniFileName)
                                InitLen = GetPrivateProfileString(PaperString, "PJLStrings", "", Initstr, Len(tmpstr), IniFileName)

                                ' get the constant
                                PaperTemp = New String(Chr(0), 255)
                                InitLen = GetPrivateProfileString(PaperCommand, PaperSizeStr, "", PaperTemp, Len(PaperTemp), IniFileName)
                                ' Trim to the copied length, as for the output bin. A missing key
                                ' gives an empty string here.
                                PaperTemp = VB.Left(PaperTemp, InitLen)

                                ' write the paper size information
                                If CDbl(PaperSizeStr) > 0 Then
                                    PrintLine(1, "@PJL SET PAPER =  " & PaperTemp)
                                End If

                                ' write orientation information
                                If cbxOrientation.SelectedIndex = 1 Then
                                    ' Orientation index 0 writes nothing, leaving the printer
                                    ' default.
                                    PrintLine(1, "@PJL SET ORIENTATION = PORTRAIT")
                                End If
                                If cbxOrientation.SelectedIndex = 2 Then
                                    PrintLine(1, "@PJL SET ORIENTATION = LANDSCAPE")
                                End If
								
								' write out the job name
                                'UPGRADE_WARNING: Couldn't resolve default property of object frmSubmit.lvsubmit.ListItems().Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                                PrintLine(1, "@PJL JOB NAME = " & Chr(34) & lvSubmit.Items.Item(FileCounter).Text & Chr(34))
								
								' Tag the end of the XRX header
								PrintLine(1, "@PJL COMMENT XRXend")
								
								' Indicate that the following document is in TIFF format
								'UPGRADE_WARNING: lvsubmit.ListItems() has a new default property lvsubmit.ListItems().Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                                If FileExtension = "tif" Or FileExtension = "tiff" Then
                                    ' ENTER LANGUAGE must be the last PJL line, because the
                                    ' document data follows directly after the header. Only tif
                                    ' and tiff files get it; a pdf header ends at XRXend.
                                    PrintLine(1, "@PJL ENTER LANGUAGE = TIFF")
                                End If

                                ' The file is closed before spooling so its contents are flushed
                                ' and handle 1 is free. File number 1 is hard-coded, so no other
                                ' file may use handle 1 while a job is being built.
                                FileClose(1)
								
								' determine whether or not the user wants to print from the system queue
								' or from local print queues
								
                                If UseSystemSpooler = True Then
                                    ' This rebuilds the same address, port and queue string as
                                    ' before the loop, and picks the method from the printer's
                                    ' printMode.
                                    printMethod = 0
                                Else
                                    ' print to the printer address, port and queue
                                    PrinterStr = ipPrinters(cbxPrinters.SelectedIndex).printerAddress _
                                    & Chr(0) _
                                    & ipPrinters(cbxPrinters.SelectedIndex).printerPort _
                                    & Chr(0) _
                                    & ipPrinters(cbxPrinters.SelectedIndex).printerQueue

                                    ' determine whether the user wants to print directly or through a
                                    ' line printer daemon
                                    If ipPrinters(cbxPrinters.SelectedIndex).printMode = 1 Then
                                        printMethod = 1
                                    Else
                                        printMethod = 2
                                    End If
                                End If
								
								' print the header and the file to the selected printer
                                'UPGRADE_WARNING: Couldn't resolve default property of object frmSubmit.lvsubmit.ListItems().Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                                rc = Module1.SpoolJobandHeader(PrinterStr, lvSubmit.Items.Item(FileCounter).Text, TempFileName, OutputCommand, Str(printMethod))

                                ' kill the temporary file
                                Kill(TempFileName)
                                End If
                        End Select
					
                Next FileCounter
                ' remove all of the items submitted
                lvSubmit.Items.Clear()
                ' enable the Command1 button
                'UPGRADE_WARNING: Couldn't resolve default property of object cmdSubmit.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                cmdSubmit.Enabled = True
            End If
            ' change the directory back to the path in the first dir control
            ChDir(Dir1.Path)
        End If
    End Sub
	Private Sub frmSubmit_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' MouseButtons.Left is &H100000 and Right is &H200000, so this division gives 1 and 2.
        ' ModifierKeys Shift, Control and Alt are &H10000, &H20000 and &H40000, which gives 1, 2
        ' and 4.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		
		If Button = 2 Then
		End If
	End Sub
	''' <summary>
	''' Clearing the other option raises its CheckedChanged with Checked false, which that handler
	''' ignores. Only the newly checked option runs this body.
	''' </summary>
	Private Sub optDirectPrinting_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDirectPrinting.CheckedChanged
		' These events fire while the form sets its initial values. The guard keeps that from
		' saving settings or reloading the printer list.
		If IsInitializing Then
			Exit Sub
		End If
		
		' set the use linuxprinterdaemon to false
        'UPGRADE_WARNING: Couldn't resolve default property of object optDirectPrinting().Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        If eventSender.Checked Then
            'UPGRADE_WARNING: Couldn't resolve default property of object optDirectPrinting.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            If optDirectPrinting.Checked = True Then
                ' The saved index belongs to the system printer list still on screen, so it is
                ' stored under "Printer". It must be saved before the Clear below, which drops the
                ' selection.
                UseSystemSpooler = False
                'UPGRADE_WARNING: Couldn't resolve default property of object optDirectPrinting.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                optSystemSpooler.Checked = False
                'UPGRADE_WARNING: Couldn't resolve default property of object cmdAddPrinter.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                cmdAddPrinter.Visible = True
				'UPGRADE_WARNING: Empty variant is convertible to punctual zero. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
                SaveSetting("Centreware Tiff Submission Tool", "Startup Values", "Printer", CStr(MakeValidEntry((cbxPrinters.SelectedIndex))))
                ' clear the listbox
                cbxPrinters.Items.Clear()
            End If

            ' Refills cbxPrinters for the newly chosen mode.
            PrinterListBox_Load()
		End If
	End Sub
	''' <summary>
	''' This mirrors optDirectPrinting. The index of the direct-printer list still on screen is
	''' saved under "IPPrinter" before the list is cleared.
	''' </summary>
	Private Sub optSystemSpooler_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSystemSpooler.CheckedChanged
		If IsInitializing Then
			Exit Sub
		End If
		
        'UPGRADE_WARNING: Couldn't resolve default property of object optSystemSpooler().Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        If eventSender.Checked Then
            'UPGRADE_WARNING: Couldn't resolve default property of object optSystemSpooler.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            If optSystemSpooler.Checked = True Then
                ' make the useSystemSpooler variable true
                UseSystemSpooler = True
                'UPGRADE_WARNING: Couldn't resolve default property of object optSystemSpooler.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                optDirectPrinting.Checked = False
                'UPGRADE_WARNING: Couldn't resolve default property of object cmdAddPrinter.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                cmdAddPrinter.Visible = False
                ' save for future reference
				'UPGRADE_WARNING: Empty variant is convertible to punctual zero. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
                SaveSetting("Centreware Tiff Submission Tool", "Startup Values", "IPPrinter", CStr(MakeValidEntry((cbxPrinters.SelectedIndex))))
                ' clear the listbox
                cbxPrinters.Items.Clear()
            End If

            ' Refills cbxPrinters with the system printers.
            PrinterListBox_Load()
        End If
	End Sub
	
	
	Private Sub picBanner_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picBanner.MouseDown
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		
		
        ' The banner picture acts as a toggle for chkBanner only in this mode, and only for the
        ' left button (1).
        If bDocCentre Then

            If Button = 1 Then

                If Me.chkBanner.CheckState = System.Windows.Forms.CheckState.Checked Then

                    'UPGRADE_WARNING: Couldn't resolve default property of object picBanner.MouseIcon. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                    picBanner.Cursor = fingerd
                    Me.chkBanner.CheckState = System.Windows.Forms.CheckState.Unchecked
                    picBanner.Image = Nothing
                    picBanner.Image = LoadBitmapFromResource("bmp129", System.Drawing.Color.Fuchsia)
                    'UPGRADE_WARNING: Couldn't resolve default property of object picBanner.Refresh. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                    picBanner.Refresh()

                Else
                    'UPGRADE_WARNING: Couldn't resolve default property of object picBanner.MouseIcon. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                    picBanner.Cursor = fingerd
                    Me.chkBanner.CheckState = System.Windows.Forms.CheckState.Checked
                    picBanner.Image = Nothing
                    picBanner.Image = LoadBitmapFromResource("bmp128", System.Drawing.Color.Fuchsia)
                    'UPGRADE_WARNING: Couldn't resolve default property of object picBanner.Refresh. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                    picBanner.Refresh()
                End If
            End If
        End If
	End Sub
	''' <summary>
	''' Puts back the normal cursor after the pressed-state cursor set on MouseDown.
	''' </summary>
	Private Sub picBanner_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picBanner.MouseUp
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000

        'UPGRADE_WARNING: Couldn't resolve default property of object picBanner.MouseIcon. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        picBanner.Cursor = finger
	End Sub
	
	''' <summary>
	''' Adds every pdf, tif or tiff in ListView1 to the submit list. TIFF files whose compression is
	''' not supported are reported and left out.
	''' </summary>
	Private Sub cmdAddAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddAll.Click
		Dim ListCounter As Integer
		Dim FileExtension As String
		
		' if there aren't selections tell the user to make them
        If ListView1.Items.Count = 0 Then
            ' With an empty list the method returns before cmdAddToList is disabled.
            Exit Sub
        End If
		
		' The upper bound is read once when the loop starts. Skipped items are handled by moving
		' ListCounter forward inside the body.
		For ListCounter = 0 To ListView1.Items.Count - 1
NextFile:
            FileExtension = LCase(GetExtension(ListView1.Items.Item(ListCounter).Text))
			
			Select Case FileExtension
                Case "tif", "pdf", "tiff"
					' if the file is an unsupported tiff then don't add it to the submit list
                    If FileExtension = "tif" Or FileExtension = "tiff" Then
                        'UPGRADE_WARNING: Couldn't resolve default property of object itmfilelist. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                        If SupportedCompressType(ListView1.Items.Item(ListCounter).Text) = False Then
                            MsgBox(myManager.GetString("str14150"), MsgBoxStyle.Exclamation, ListView1.Items.Item(ListCounter).Text)
                            ' Example: with items 0 to 4 and item 2 unsupported, the counter
                            ' becomes 3. The jump then processes item 3 in the same pass, and Next
                            ' moves on to 4. An unsupported last item ends the loop.
                            ListCounter = ListCounter + 1
                            ' the exit loop test checks for the last item in the list
                            If ListCounter >= ListView1.Items.Count Then
                                Exit For
                            End If
                            GoTo NextFile
                        End If
                    End If
					
					' read the information
                    'UPGRADE_WARNING: Couldn't resolve default property of object ListView1.ListItems(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                    AddFileName((ListView1.Items.Item(ListCounter).Text))
					
                    'UPGRADE_WARNING: Couldn't resolve default property of object itmfilelist2.Selected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
					'UPGRADE_WARNING: ListViewItem method itmfilelist2.Selected has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                    ListView1.Items.Item(ListCounter).Selected = False
                    'UPGRADE_WARNING: Couldn't resolve default property of object cmdRemoveAll.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                    cmdRemoveAll.Enabled = True
                    'UPGRADE_WARNING: Couldn't resolve default property of object cmdExportFL.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                    cmdExportFL.Enabled = True
			End Select
			
		Next ListCounter
        'UPGRADE_WARNING: Couldn't resolve default property of object cmdAddToList.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
		cmdAddToList.Enabled = False
	End Sub
	
	''' <summary>
	''' With the submit list empty, the buttons that act on it are disabled.
	''' </summary>
	Private Sub cmdRemoveAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemoveAll.Click
        lvSubmit.Items.Clear()
        'UPGRADE_WARNING: Couldn't resolve default property of object cmdRemoveAll.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        cmdRemoveAll.Enabled = False
        'UPGRADE_WARNING: Couldn't resolve default property of object cmdRemoveFromList.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        cmdRemoveFromList.Enabled = False
        'UPGRADE_WARNING: Couldn't resolve default property of object cmdExportFL.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        cmdExportFL.Enabled = False
	End Sub
	
	Private Sub chkDisplayAcctId_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDisplayAcctId.CheckStateChanged
		If IsInitializing Then
			Exit Sub
		End If
		
        If chkDisplayAcctId.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Unchecked shows the text as typed, because Chr(0) turns masking off. Checked masks
            ' it with "*".
            txtPassword.PasswordChar = Chr(0)
        Else
            txtPassword.PasswordChar = Chr(42)
        End If
	End Sub
	
	Private Sub chkDisplayUsrId_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDisplayUsrId.CheckStateChanged
		If IsInitializing Then
			Exit Sub
		End If
        If chkDisplayUsrId.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            txtUserId.PasswordChar = Chr(0)
        Else
            txtUserId.PasswordChar = Chr(42)
        End If
    End Sub

	Private Sub chkUseAccounting_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkUseAccounting.CheckStateChanged
        If IsInitializing Then
            Exit Sub
        End If


        ' get the user information
        If chkUseAccounting.CheckState = System.Windows.Forms.CheckState.Checked Then
            Enable_Acct()
        Else
            Disable_Acct()
        End If
    End Sub
	
	''' <summary>
	''' Reads chkUseAccounting itself, so it behaves correctly whichever state the box is in.
	''' </summary>
	Private Sub Enable_Acct()
		picAccount2.Image = Nothing
        If chkUseAccounting.CheckState = System.Windows.Forms.CheckState.Checked Then
            'UPGRADE_WARNING: Couldn't resolve default property of object chkDisplayAcctId.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            chkDisplayAcctId.Enabled = True
            'UPGRADE_WARNING: Couldn't resolve default property of object chkDisplayUsrId.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            chkDisplayUsrId.Enabled = True
            'UPGRADE_WARNING: Couldn't resolve default property of object chkRemember.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            chkRemember.Enabled = True
            'UPGRADE_WARNING: Couldn't resolve default property of object lblNote.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            lblNote.Visible = True
            picAccount2.Image = LoadBitmapFromResource("bmp122", System.Drawing.Color.Fuchsia)
        Else
            'UPGRADE_WARNING: Couldn't resolve default property of object chkRemember.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            chkRemember.Enabled = False
            'UPGRADE_WARNING: Couldn't resolve default property of object chkDisplayAcctId.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            chkDisplayAcctId.Enabled = False
            'UPGRADE_WARNING: Couldn't resolve default property of object chkDisplayUsrId.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            chkDisplayUsrId.Enabled = False
            'UPGRADE_WARNING: Couldn't resolve default property of object lblNote.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            lblNote.Visible = False
            picAccount2.Image = LoadBitmapFromResource("bmp125", System.Drawing.Color.Fuchsia)
        End If
        'UPGRADE_WARNING: Couldn't resolve default property of object picAccount2.Refresh. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        picAccount2.Refresh()
        If chkUseAccounting.CheckState = System.Windows.Forms.CheckState.Checked Then
            'UPGRADE_WARNING: Couldn't resolve default property of object frameAccounting.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            frameAccounting.Visible = True
            'UPGRADE_WARNING: Couldn't resolve default property of object txtUserId.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            txtUserId.Visible = True
            'UPGRADE_WARNING: Couldn't resolve default property of object txtPassword.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            txtPassword.Visible = True
            'UPGRADE_WARNING: Couldn't resolve default property of object lblUserId.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            lblUserId.Visible = True
            'UPGRADE_WARNING: Couldn't resolve default property of object lblPassword.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            lblPassword.Visible = True
            ' 2408.33 twips is about 160.6 pixels at 96 DPI (15 twips per pixel). The list shrinks
            ' to make room for the accounting fields.
            lvSubmit.Height = VB6.TwipsToPixelsY(2408.3333333333335)
            ' GetSetting returns "" when nothing has been saved. Re-enabling accounting reloads
            ' the stored ID and password every time.
            txtUserId.Text = GetSetting("Centreware Tiff Submission Tool", "Startup Values", "Accounting ID")
            txtPassword.Text = GetSetting("Centreware Tiff Submission Tool", "Startup Values", "Accounting Password")
            'UPGRADE_WARNING: Couldn't resolve default property of object picAccounting.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
            picAccounting.Visible = True
        End If
    End Sub
	
	Private Sub Disable_Acct()
		picAccount2.Image = Nothing
		picAccount2.Image = LoadBitmapFromResource("bmp125", System.Drawing.Color.Fuchsia)
        'UPGRADE_WARNING: Couldn't resolve default property of object picAccount2.Refresh. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        picAccount2.Refresh()
        'UPGRADE_WARNING: Couldn't resolve default property of object picAccounting.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        picAccounting.Visible = False
        ' 4335 twips is 289 pixels at 96 DPI, which restores the full list height.
        lvSubmit.Height = VB6.TwipsToPixelsY(4335)
        'UPGRADE_WARNING: Couldn't resolve default property of object txtUserId.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        txtUserId.Visible = False
        'UPGRADE_WARNING: Couldn't resolve default property of object txtPassword.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        txtPassword.Visible = False
        'UPGRADE_WARNING: Couldn't resolve default property of object lblUserId.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        lblUserId.Visible = False
        'UPGRADE_WARNING: Couldn't resolve default property of object lblPassword.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        lblPassword.Visible = False
        ' Only the text boxes are cleared here. The stored registry values stay, and come back
        ' when accounting is enabled again.
        txtUserId.Text = ""
        txtPassword.Text = ""
        'UPGRADE_WARNING: Couldn't resolve default property of object picAccounting.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        picAccounting.Visible = False
        'UPGRADE_WARNING: Couldn't resolve default property of object chkRemember.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        chkRemember.Enabled = False
        'UPGRADE_WARNING: Couldn't resolve default property of object chkDisplayAcctId.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        chkDisplayAcctId.Enabled = False
        'UPGRADE_WARNING: Couldn't resolve default property of object chkDisplayUsrId.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        chkDisplayUsrId.Enabled = False
        'UPGRADE_WARNING: Couldn't resolve default property of object lblNote.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        lblNote.Visible = False
        'UPGRADE_WARNING: Couldn't resolve default property of object frameAccounting.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        frameAccounting.Visible = False
	End Sub
	
	''' <summary>
	''' Adds only the selected pdf, tif or tiff files. It uses the same skip for unsupported TIFF
	''' compression as cmdAddAll.
	''' </summary>
	Private Sub cmdAddToList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddToList.Click
		Dim ListCounter As Integer
		Dim FileExtension As String

        If ListView1.Items.Count = 0 Then
            Exit Sub
        End If

		For ListCounter = 0 To ListView1.Items.Count - 1
NextFile:
            ' if the item is selected
            If ListView1.Items.Item(ListCounter).Selected = True Then
			
                FileExtension = LCase(GetExtension(ListView1.Items.Item(ListCounter).Text))
				
				Select Case FileExtension
                    Case "tif", "pdf", "tiff"
                        ' if the file is an unsupported tiff then don't add it to the submit list
                        If FileExtension = "tif" Or FileExtension = "tiff" Then
                            If SupportedCompressType(ListView1.Items.Item(ListCounter).Text) = False Then
                                MsgBox(myManager.GetString("str14150"), MsgBoxStyle.Exclamation, ListView1.Items.Item(ListCounter).Text)
                                ' Same skipping as in cmdAddAll, but the jump target checks
                                ' Selected again, so an unselected next item is passed over.
                                ListCounter = ListCounter + 1
                                ' the exit loop test checks for the last item in the list
                                If ListCounter >= ListView1.Items.Count Then
                                    Exit For
                                End If
                                GoTo NextFile
                            End If
                        End If

                        ' read the information
                        AddFileName((ListView1.Items.Item(ListCounter).Text))

                        'UPGRADE_WARNING: ListViewItem method itmfilelist2.Selected has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                        ListView1.Items.Item(ListCounter).Selected = False
                        'UPGRADE_WARNING: Couldn't resolve default property of object cmdAddToList.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                        cmdAddToList.Enabled = False
                        'UPGRADE_WARNING: Couldn't resolve default property of object cmdRemoveAll.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                        cmdRemoveAll.Enabled = True
                        'UPGRADE_WARNING: Couldn't resolve default property of object cmdExportFL.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                        cmdExportFL.Enabled = True
                End Select
                
            End If
		Next ListCounter
        'UPGRADE_WARNING: Couldn't resolve default property of object cmdAddToList.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        cmdAddToList.Enabled = False
	End Sub
	
	''' <summary>
	''' Each combo box is checked for items first, because setting SelectedIndex 0 on an empty combo
	''' box throws. In this mode stapling defaults to index 1 and the banner to checked.
	''' </summary>
	Private Sub cmdDefaultAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDefaultAll.Click
		
		iPaperColor = 0
		iPaperType = 0
		iPaperSize = 0
        iPaperTray = 0

        If cbxJobType.Items.Count > 0 Then
            cbxJobType.SelectedIndex = 0
        End If
        If cbxOutput.Items.Count > 0 Then
            cbxOutput.SelectedIndex = 0
        End If
		udCopies.Value = 1
        If cbxDuplex.Items.Count > 0 Then
            cbxDuplex.SelectedIndex = 0
        End If
        If cbxPaperSize.Items.Count > 0 Then
            cbxPaperSize.SelectedIndex = 0
        End If
        If cbxOrientation.Items.Count > 0 Then
            cbxOrientation.SelectedIndex = 0
        End If

        txtPassword.Text = ""
        txtUserId.Text = ""

		chkPunching.CheckState = System.Windows.Forms.CheckState.Unchecked
        If bDocCentre = True Then
            chkBanner.CheckState = System.Windows.Forms.CheckState.Checked
            If cbxStaple.Items.Count > 1 Then
                cbxStaple.SelectedIndex = 1
            End If
        Else
            chkBanner.CheckState = System.Windows.Forms.CheckState.Unchecked
            If cbxStaple.Items.Count > 0 Then
                cbxStaple.SelectedIndex = 0
            End If
        End If
		
	End Sub
	
	''' <summary>
	''' Resets only the copy count and the accounting fields. Other job options stay as they are.
	''' </summary>
	Private Sub cmdDefaults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDefaults.Click
        udCopies.Value = 1
        txtPassword.Text = ""
        txtUserId.Text = ""
	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		WinHelp(GetActiveWindow(), HelpFilePath, HELP_INDEX, 0)
	End Sub
	
	Private Sub cmdNetConnection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNetConnection.Click
		Dim rc As Integer
		
		rc = GetActiveWindow
		' RESOURCETYPE_DISK opens the drive-mapping dialog. Drive1 is refreshed so a newly mapped
		' drive letter shows up.
		rc = WNetConnectionDialog(rc, RESOURCETYPE_DISK)
		
		' refresh the drive information
		Drive1.Refresh()
    End Sub
    
End Class
