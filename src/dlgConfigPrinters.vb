Option Strict Off
Option Explicit On
Friend Class dlgConfigPrinters
	Inherits System.Windows.Forms.Form
	' holds the received ip addresses
	Private ipPrinters() As ipPrinter
	' holds the printer object to display in the list
	Private printerobject As String
	''' <summary>
	''' This is a scratch value. Every handler rereads it from the registry rather than relying on
	''' its last value.
	''' </summary>
	Private cnt As Short
	' printer characteristics to be stored in printer array
	Public ipPrinterAddress As String
	Public ipPrinterPort As String
	Public ipPrinterQueue As String
	Public ipPrinterFamily As String
	Public ipPrinterFamilyIndex As Short
	Public ipPrinterPrintMode As Short
	' signalizes if a new printer shall be created or an old one modified
    Public ipPrinterAddPrinter As Boolean
    ''' <summary>
    ''' Edit sets this to True and Add sets it to False before showing frmAddIPPrinter.
    ''' </summary>
    Public ipPrinterEditMode As Boolean
    ' Set by OK just before it closes, so that closing does not save a second time.
    Private bSaved As Boolean
    Dim m_IsInitializing As Boolean
    Private Property IsInitializing() As Boolean
        Get
            Return m_IsInitializing
        End Get
        Set(ByVal Value As Boolean)
            m_IsInitializing = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        IsInitializing = True
        ' An instance becomes the default either when DefInstance creates it or, failing that,
        ' when this form is the entry point's type. Otherwise a plain New leaves the existing
        ' default alone.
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

	Private Sub dlgConfigPrinters_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The title is set on the default instance. That is Me only when the dialog was opened
        ' through DefInstance.
        DefInstance.text = frmSubmit.DefInstance.myManager.GetString("str15007") ' "Configure Printers"
        lblAvailPrinters.text = frmSubmit.DefInstance.myManager.GetString("str15024") ' "Available Printers:"
        ' this is necessary for the screenreader soft- and hardware
        Me.lstPrinters.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str15024")
        cmdOK.text = frmSubmit.DefInstance.myManager.GetString("str6401") ' "OK"
        ' this is necessary for the screenreader soft- and hardware
        Me.cmdOK.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str6401")
        cmdAdd.text = frmSubmit.DefInstance.myManager.GetString("str15016") ' "Add ..."
        ' this is necessary for the screenreader soft- and hardware
        Me.cmdAdd.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str15016")
        cmdEdit.text = frmSubmit.DefInstance.myManager.GetString("str15018") ' "Edit ..."
        ' this is necessary for the screenreader soft- and hardware
        Me.cmdEdit.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str15018")
        cmdRemove.text = frmSubmit.DefInstance.myManager.GetString("str15020") ' "Remove"
        ' this is necessary for the screenreader soft- and hardware
        Me.cmdRemove.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str15020")
        'retrieve and display the available IP printers
        lstPrinters.Items.Clear()
        ' If no count is stored, the default of "0" gives an empty list. A non-numeric stored
        ' value makes CShort throw.
        cnt = CShort(GetSetting("Solvivo Tiff Submission Tool", "Startup Values", "PrinterAddressArrayCnt", "0"))

        ' retrieve number of printers
        If cnt > 0 Then
            ' ReDim with the count as upper bound gives count + 1 slots, one more than needed;
            ' only 0..count-1 are filled. For example, a stored count of 3 gives indices 0..3 and
            ' fills 0..2.
            ReDim ipPrinters(cnt)
            cnt = cnt - 1
            Dim num As Short
            For num = 0 To cnt
                ' retrieve printer characteristics
                ipPrinters(num).printerAddress = GetSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrinterAddress" & Str(num), "")
                ipPrinters(num).printerPort = GetSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrinterPort" & Str(num), "")
                ipPrinters(num).printerQueue = GetSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrinterQueue" & Str(num), "")
                ipPrinters(num).printMode = GetSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrintMode" & Str(num), "")
                ipPrinters(num).printerFamily = GetSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrinterFamily" & Str(num), "")
                ' Each stored entry needs a numeric family index. CShort of the empty default
                ' throws, so a missing value stops the load.
                ipPrinters(num).printerFamilyIndex = CShort(GetSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrinterFamilyIndex" & Str(num), ""))
                ' create printer object
                If CDbl(ipPrinters(num).printMode) = 0 Then
                    ' LPR mode (with queue)
                    printerobject = ipPrinters(num).printerAddress & " " & frmSubmit.DefInstance.myManager.GetString("str15013") & " " & ipPrinters(num).printerPort & " " & frmSubmit.DefInstance.myManager.GetString("str15014") & " " & ipPrinters(num).printerQueue
                Else
                    ' RAW mode
                    printerobject = ipPrinters(num).printerAddress & " " & frmSubmit.DefInstance.myManager.GetString("str15013") & " " & ipPrinters(num).printerPort
                End If
                ' add printer object to the ipprinter list
                lstPrinters.Items.Add(printerobject)
            Next num
            lstPrinters.Refresh()
        End If
        ' Edit and Remove stay disabled until the user selects a row. They are disabled again
        ' after every action, so a row must be reselected each time.
        cmdEdit.Enabled = False
        cmdRemove.Enabled = False
	End Sub
	
	Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
        ' this is a new printer - set edit mode to false
        ipPrinterEditMode = False
		'show the "add IP Printer" dialog
		frmAddIPPrinter.DefInstance.ShowDialog(Me)
		' check if a printer shall be added at all
		If ipPrinterAddPrinter = True Then
			' yes
			' text boxes not empty ? - otherwise ignore
			If Len(ipPrinterAddress) > 0 Then
				' add the new printer but only it all text boxes have been filled
				' get number of stored printers
				cnt = CShort(GetSetting("Solvivo Tiff Submission Tool", "Startup Values", "PrinterAddressArrayCnt", "0"))
				' increment by one since we are going to add a new one
				cnt = cnt + 1
				' and save it since strictly speaking it doesnt exist yet
				SaveSetting("Solvivo Tiff Submission Tool", "Startup Values", "PrinterAddressArrayCnt", CStr(cnt))
				' Preserve keeps the entries already loaded. The count was already raised, so the
				' new printer goes into the old count's index. For example, 2 stored: the count is
				' saved as 3, the array becomes 0..3 and the new printer lands in 2.
				ReDim Preserve ipPrinters(cnt)
				cnt = cnt - 1
				' save printer characteristics
				ipPrinters(cnt).printerAddress = ipPrinterAddress
				ipPrinters(cnt).printerPort = ipPrinterPort
				ipPrinters(cnt).printerQueue = ipPrinterQueue
				ipPrinters(cnt).printMode = CStr(ipPrinterPrintMode)
				ipPrinters(cnt).printerFamily = ipPrinterFamily
				ipPrinters(cnt).printerFamilyIndex = ipPrinterFamilyIndex
				' create printer object
				If CDbl(ipPrinters(cnt).printMode) = 0 Then
					' LPR mode (with queue)
					printerobject = ipPrinterAddress & " " & frmSubmit.DefInstance.myManager.GetString("str15013") & " " & ipPrinterPort & " " & frmSubmit.DefInstance.myManager.GetString("str15014") & " " & ipPrinterQueue
				Else
					' RAW mode
					printerobject = ipPrinterAddress & " " & frmSubmit.DefInstance.myManager.GetString("str15013") & " " & ipPrinterPort
				End If
				' add printer object to the ipprinter list
				lstPrinters.Items.Add(printerobject)
				lstPrinters.Refresh()
			End If
		End If
		cmdEdit.Enabled = False
		cmdRemove.Enabled = False
        ' release handle of add printer dialog
        frmAddIPPrinter.DefInstance.Dispose()
	End Sub
	
	' edit printer when the edit... button has been pressed
	Private Sub cmdEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEdit.Click
		' set edit mode = true
        ipPrinterEditMode = True
		' get selected index
		Dim selIndex As Short
		' List rows and array slots share one index because both are filled in the same order.
		' Edit and Remove are enabled only while a row is selected, so SelectedIndex is not -1
		' here.
		selIndex = lstPrinters.SelectedIndex
		' preset the text boxes
		ipPrinterAddress = ipPrinters(selIndex).printerAddress
		ipPrinterPort = ipPrinters(selIndex).printerPort
		ipPrinterQueue = ipPrinters(selIndex).printerQueue
		ipPrinterPrintMode = CShort(ipPrinters(selIndex).printMode)
		ipPrinterFamily = ipPrinters(selIndex).printerFamily
		ipPrinterFamilyIndex = ipPrinters(selIndex).printerFamilyIndex
		'show the "add IP Printer" dialog for modification and wait until it has terminated
		frmAddIPPrinter.DefInstance.ShowDialog(Me)
		' check if a printer shall be added or modified
		If ipPrinterAddPrinter = True Then
			' modify printer
			ipPrinters(selIndex).printerAddress = ipPrinterAddress
			ipPrinters(selIndex).printerPort = ipPrinterPort
			ipPrinters(selIndex).printerQueue = ipPrinterQueue
			ipPrinters(selIndex).printMode = CStr(ipPrinterPrintMode)
			ipPrinters(selIndex).printerFamily = ipPrinterFamily
			ipPrinters(selIndex).printerFamilyIndex = ipPrinterFamilyIndex
			' create printer object 
			If ipPrinterPrintMode = 0 Then
				' LPR mode (with queue)
				printerobject = ipPrinterAddress & " " & frmSubmit.DefInstance.myManager.GetString("str15013") & " " & ipPrinterPort & " " & frmSubmit.DefInstance.myManager.GetString("str15014") & " " & ipPrinterQueue
			Else
				' RAW mode
				printerobject = ipPrinterAddress & " " & frmSubmit.DefInstance.myManager.GetString("str15013") & " " & ipPrinterPort
			End If
			' modify printer object 
			lstPrinters.Items.RemoveAt(selIndex)
			lstPrinters.Items.Insert(selIndex, printerobject)
			lstPrinters.Refresh()
		End If
		cmdEdit.Enabled = False
		cmdRemove.Enabled = False
        ' release handle of add printer dialog
        frmAddIPPrinter.DefInstance.Dispose()
	End Sub
	
	Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click
		Dim selIndex As Short
		Dim checkreg As String
		' remove the item from the list
        selIndex = lstPrinters.SelectedIndex
		lstPrinters.Items.RemoveAt(selIndex)
		' also delete registry entries
        'First get the number of ipprinters
		cnt = CShort(GetSetting("Solvivo Tiff Submission Tool", "Startup Values", "PrinterAddressArrayCnt", "0"))
		' now copy the array while leaving out the item
        Dim tmpipPrinters() As ipPrinter ' temporary array
        Dim cnt2, cnt3 As Short ' count variables
        cnt2 = 0 ' count variable
        ' After this, cnt is the last old index and cnt3 the last new one. For example, 3 stored
        ' with row 1 removed: cnt = 2, cnt3 = 1, and rows 0 and 2 are copied to 0 and 1.
        cnt = cnt - 1 ' x items means 0..x-1
        cnt3 = cnt - 1 ' set temporary cnt variable
        ' cnt > 0 means at least two printers were stored before the removal. With only one, the
        ' count becomes 0 and the array is left as it is.
        If cnt > 0 Then
            ' more than 1 entry - go for the copy function
            ReDim tmpipPrinters(cnt)
            Dim num As Short
            For num = 0 To cnt
                ' only copy if not the same as the selected name
                If num <> selIndex Then
                    tmpipPrinters(cnt2).printerAddress = ipPrinters(num).printerAddress
                    tmpipPrinters(cnt2).printerFamily = ipPrinters(num).printerFamily
                    tmpipPrinters(cnt2).printerFamilyIndex = ipPrinters(num).printerFamilyIndex
                    tmpipPrinters(cnt2).printerPort = ipPrinters(num).printerPort
                    tmpipPrinters(cnt2).printerQueue = ipPrinters(num).printerQueue
                    tmpipPrinters(cnt2).printMode = ipPrinters(num).printMode
                    cnt2 = cnt2 + 1
                End If
            Next num
            ' now copy back from temporary array while 1 < cnt
            ReDim ipPrinters(cnt)
            For num = 0 To cnt3
                ipPrinters(num).printerAddress = tmpipPrinters(num).printerAddress
                ipPrinters(num).printerFamily = tmpipPrinters(num).printerFamily
                ipPrinters(num).printerFamilyIndex = tmpipPrinters(num).printerFamilyIndex
                ipPrinters(num).printerPort = tmpipPrinters(num).printerPort
                ipPrinters(num).printerQueue = tmpipPrinters(num).printerQueue
                ipPrinters(num).printMode = tmpipPrinters(num).printMode
            Next num
        Else
            ' only 1 entry - set count to 0
            cnt = 0
        End If
        ' save cnt
        SaveSetting("Solvivo Tiff Submission Tool", "Startup Values", "PrinterAddressArrayCnt", CStr(cnt))
        ' delete registry area if printerAddress 0
        checkreg = GetSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrinterAddress" & Str(0), "")
        If checkreg <> "" Then
            ' With no key given, DeleteSetting removes the whole "IP Printers" section. cmdOK then
            ' writes back entries 0..count-1 from the array, so no higher-numbered entries remain.
            DeleteSetting("Solvivo Tiff Submission Tool", "IP Printers")
        End If
		lstPrinters.Refresh()
		cmdEdit.Enabled = False
		cmdRemove.Enabled = False
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim num As Short
		' save UNC path array and count variable
		cnt = CShort(GetSetting("Solvivo Tiff Submission Tool", "Startup Values", "PrinterAddressArrayCnt", "0"))
		If cnt > 0 Then
			' 0..x-1 means that cnt however should be number of entries in UNC array
			cnt = cnt - 1
			For num = 0 To cnt
				' save printer characteristics
                SaveSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrinterAddress" & Str(num), ipPrinters(num).printerAddress)
                SaveSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrinterPort" & Str(num), ipPrinters(num).printerPort)
                SaveSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrinterQueue" & Str(num), ipPrinters(num).printerQueue)
                SaveSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrintMode" & Str(num), ipPrinters(num).printMode)
                SaveSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrinterFamily" & Str(num), ipPrinters(num).printerFamily)
                SaveSetting("Solvivo Tiff Submission Tool", "IP Printers", "PrinterFamilyIndex" & Str(num), CStr(ipPrinters(num).printerFamilyIndex))
			Next num
		End If
        ' check if any printer is available - otherwise disable all controls
        If lstPrinters.Items.Count = 0 Then
            ' With no printers the submit tab is disabled; with at least one it is enabled.
            frmSubmit.DefInstance.DisableTab(True)
        Else
            frmSubmit.DefInstance.DisableTab(False)
        End If
		' unload me
		bSaved = True
		Me.Close()
	End Sub
	
	' Add and Remove have already saved the new count, so closing with the close box saves the
	' printers as OK does.
	Private Sub dlgConfigPrinters_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		If Not bSaved Then cmdOK_Click(cmdOK, eventArgs)
		bSaved = False
	End Sub
	
	Private Sub lstPrinters_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstPrinters.SelectedIndexChanged
        ' The designer code can raise this event while the form is built, before the buttons are
        ' set up.
        If IsInitializing = True Then
            Exit Sub
        End If
        ' enable edit and remove cmd when selected
        If lstPrinters.SelectedItems.Count > 0 Then
            cmdEdit.Enabled = True
            cmdRemove.Enabled = True
        Else
            cmdEdit.Enabled = False
            cmdRemove.Enabled = False
        End If
	End Sub
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As dlgConfigPrinters
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As dlgConfigPrinters
        Get
            ' A disposed default is replaced by a new form on next access. Add and Edit rely on
            ' this when they dispose frmAddIPPrinter's default instance after each use.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New dlgConfigPrinters()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As dlgConfigPrinters)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
End Class
