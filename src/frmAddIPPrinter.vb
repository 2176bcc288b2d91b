' Collects an IP printer's address, port, queue, print mode and family, and hands them over
' through fields on dlgConfigPrinters' default instance. On load it sets its captions from
' frmSubmit's resource manager and fills the family list from the ini file. When dlgConfigPrinters
' is in edit mode, it also preloads the fields from those same fields. OK writes everything back,
' and Cancel only clears the add flag. The LPR and RAW options uncheck each other and set the
' default port.
Option Strict Off
Option Explicit On
Friend Class frmAddIPPrinter
	Inherits System.Windows.Forms.Form
	Dim m_IsInitializing As Boolean
	Private Shared m_vb6FormDefInstance As frmAddIPPrinter
	Private Shared m_InitializingDefInstance As Boolean
	
	Private Property IsInitializing() As Boolean
		Get
			IsInitializing = m_IsInitializing
		End Get
		Set(ByVal Value As Boolean)
			m_IsInitializing = Value
		End Set
	End Property
	
	Public Shared Property DefInstance() As frmAddIPPrinter
		Get
			' A new form is built when none exists or the last one was disposed, so asking again
			' after Close returns a fresh form rather than the closed one.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmAddIPPrinter()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmAddIPPrinter)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		' The caller reads ipPrinterAddPrinter to learn whether to add a printer, so Cancel clears
		' it and leaves the other fields as they were.
		dlgConfigPrinters.DefInstance.ipPrinterAddPrinter = False
		
		Me.Close()
		
	End Sub
	
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		WinHelp(GetActiveWindow(), HelpFilePath, HELP_INDEX, 0)
	End Sub
	
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		' All values and the add flag are written before the address check, so with an empty
		' address they are stored but the dialog stays open.
		dlgConfigPrinters.DefInstance.ipPrinterAddress = txtAddress.Text
		dlgConfigPrinters.DefInstance.ipPrinterPort = txtPort.Text
		dlgConfigPrinters.DefInstance.ipPrinterQueue = txtQueue.Text
		
		If optLPR.Checked = True Then
			' Mode 0 means LPR and 1 means RAW, matching the mapping the load handler uses to
			' restore the option.
			dlgConfigPrinters.DefInstance.ipPrinterPrintMode = 0
		Else
			dlgConfigPrinters.DefInstance.ipPrinterPrintMode = 1
		End If
		
		dlgConfigPrinters.DefInstance.ipPrinterAddPrinter = True
		dlgConfigPrinters.DefInstance.ipPrinterFamily = cbxIPPrinterFamily.Text
		' SelectedIndex is -1 when no family is selected, and the load handler assigns this index
		' back in edit mode.
		dlgConfigPrinters.DefInstance.ipPrinterFamilyIndex = cbxIPPrinterFamily.SelectedIndex
		If txtAddress.Text.Length > 0 Then
			Me.Close()
		End If
	End Sub
	
	
    Private Sub frmAddIPPrinter_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short
        Dim St As String
        Dim retName As String
        Dim retKey As String
        Dim retValue As Short
        DefInstance.Text = frmSubmit.DefInstance.myManager.GetString("str15007")
        lblAddress.Text = frmSubmit.DefInstance.myManager.GetString("str15008")
        txtAddress.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str15008")
        lblPort.Text = frmSubmit.DefInstance.myManager.GetString("str15009")
        txtPort.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str15009")
        lblQueue.Text = frmSubmit.DefInstance.myManager.GetString("str15010")
        txtQueue.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str15010")
        optLPR.Text = frmSubmit.DefInstance.myManager.GetString("str15011")
        optLPR.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str15011")
        optRAW.Text = frmSubmit.DefInstance.myManager.GetString("str15012")
        optRAW.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str15012")
        lblIPPrinterFamily.Text = frmSubmit.DefInstance.myManager.GetString("str15027")
        cbxIPPrinterFamily.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str15027")
        cmdOK.Text = frmSubmit.DefInstance.myManager.GetString("str6401")
        cmdOK.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str6401")
        cmdCancel.Text = frmSubmit.DefInstance.myManager.GetString("str6402")
        cmdCancel.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str6402")
        cmdHelp.Text = frmSubmit.DefInstance.myManager.GetString("str6404")
        cmdHelp.AccessibleDescription = frmSubmit.DefInstance.myManager.GetString("str6404")
        ' fill in IP Printer Families from the ini file
        cbxIPPrinterFamily.Items.Clear()
        retName = "Printer Families"
        retKey = "NumFamilies"
        ' NumFamilies only decides whether the loop starts; when it is 0 or missing, the list
        ' stays empty.
        retValue = GetPrivateProfileInt(retName, retKey, 0, IniFileName)
        i = 1
        ' After each entry is added, retValue holds the next entry's resource number, so the loop
        ' ends at the first missing or zero entry. For example, if entries 1 and 2 exist, entry 3
        ' reads back 0 and the loop stops.
        While retValue <> 0
            retKey = "Printer Families"
            ' Str gives positive numbers a leading space, so the key looked up is " 1", not "1".
            retName = Str(i)
            retValue = GetPrivateProfileInt(retKey, retName, 0, IniFileName)
            St = frmSubmit.DefInstance.myManager.GetString("str" & retValue)
            ' When no resource string exists, the look-ahead is skipped, retValue stays nonzero
            ' and the next pass reads entry i+1, so the missing entry is skipped instead of ending
            ' the list.
            If Not St Is Nothing Then
                cbxIPPrinterFamily.Items.Add((St))
                retKey = "Printer Families"
                retName = Str(i + 1)
                retValue = GetPrivateProfileInt(retKey, retName, 0, IniFileName)
            End If
            i = i + 1
        End While
        cbxIPPrinterFamily.Refresh()

        If cbxIPPrinterFamily.Items.Count > 0 Then
            cbxIPPrinterFamily.SelectedIndex = 0
        End If

        ' Setting Checked below fires the option handlers, which overwrite txtPort with 515 or
        ' 9100. The stored port must therefore be assigned after the option.
        If dlgConfigPrinters.DefInstance.ipPrinterEditMode = True Then
            If dlgConfigPrinters.DefInstance.ipPrinterPrintMode = 0 Then
                optLPR.Checked = True
            Else
                optRAW.Checked = True
            End If
            txtAddress.Text = dlgConfigPrinters.DefInstance.ipPrinterAddress
            txtPort.Text = dlgConfigPrinters.DefInstance.ipPrinterPort
            txtQueue.Text = dlgConfigPrinters.DefInstance.ipPrinterQueue
            cbxIPPrinterFamily.SelectedIndex = dlgConfigPrinters.DefInstance.ipPrinterFamilyIndex
        End If

    End Sub
	
	
	Private Sub optLPR_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLPR.CheckedChanged
		If IsInitializing Then Exit Sub
		' The handler runs on both check and uncheck and reads Checked late-bound from the sender.
		' Only the option being checked sets the LPR port of 515 and enables the queue box.
		If eventSender.Checked Then
			If optLPR.Checked = True Then
				optRAW.Checked = False
			End If
			txtPort.Text = "515"
			txtQueue.Enabled = True
		End If
	End Sub
	
	
	Private Sub optRAW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRAW.CheckedChanged
		If IsInitializing Then Exit Sub
		' Checking RAW sets port 9100 and disables the queue box, while leaving any queue text in
		' place for OK to store.
		If eventSender.Checked Then
			If optRAW.Checked = True Then
				optLPR.Checked = False
			End If
			txtPort.Text = "9100"
			txtQueue.Enabled = False
		End If
		
	End Sub
End Class
