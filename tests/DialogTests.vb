Option Strict Off
Option Explicit On
Imports System.Collections.Generic

Public Class DialogTests
    ' Add (RAW), add (LPR), edit the first, remove the second, OK: the main list reloads with
    ' what was stored, and the remaining printer's family configures the options.
    <Fact>
    Public Sub ConfigureIPPrinters()
        Run(Sub()
                Dim Form As frmSubmit = StartForm()
                ' With direct printing on and no IP printer configured yet, the options tab is
                ' disabled, and it is enabled again once a printer is stored.
                Form.optDirectPrinting.Checked = True
                Assert.False(Form._SSTab1_TabPage1.Enabled)
                ' There is one action for each frmAddIPPrinter that opens, taken in opening order:
                ' the two Add clicks use the first two and the Edit click the third, which
                ' therefore sees the first printer's stored values.
                Dim Adding As New Queue(Of Action(Of frmAddIPPrinter))
                Adding.Enqueue(Sub(f)
                                   Assert.Equal({"N-Series", "DocCentre", "XPIF"}, f.cbxIPPrinterFamily.Items.Cast(Of String).ToArray())
                                   f.optRAW.Checked = True
                                   f.txtAddress.Text = "127.0.0.5"
                                   ' Index 2 is XPIF in the family list asserted just above.
                                   f.cbxIPPrinterFamily.SelectedIndex = 2
                               End Sub)
                Adding.Enqueue(Sub(f)
                                   f.optLPR.Checked = True
                                   f.txtAddress.Text = "127.0.0.6"
                                   f.txtQueue.Text = "lp"
                               End Sub)
                Adding.Enqueue(Sub(f)
                                   Assert.True(f.optRAW.Checked)
                                   ' Edit reloads the RAW entry, and port 9100 and family index 2
                                   ' come back as they were set while adding.
                                   Assert.Equal("9100", f.txtPort.Text)
                                   Assert.Equal(2, f.cbxIPPrinterFamily.SelectedIndex)
                                   f.txtAddress.Text = "127.0.0.7"
                               End Sub)
                ' Answering runs the click and hands each dialog that opens to the handler, both
                ' dlgConfigPrinters and the frmAddIPPrinter dialogs its buttons open, so the type
                ' test tells them apart.
                Answering(Sub() Form.cmdAddPrinter.PerformClick(),
                          Sub(d)
                              If TypeOf d Is frmAddIPPrinter Then
                                  Adding.Dequeue()(d)
                                  ' Exit Sub keeps the add dialog from falling through to the
                                  ' dlgConfigPrinters cast below, which would fail for this type.
                                  CType(d, frmAddIPPrinter).cmdOK.PerformClick()
                                  Exit Sub
                              End If
                              Dim Dialog As dlgConfigPrinters = d
                              Dialog.cmdAdd.PerformClick()
                              Dialog.cmdAdd.PerformClick()
                              Assert.Equal({"127.0.0.5 port 9100", "127.0.0.6 port 515 queue lp"}, Dialog.lstPrinters.Items.Cast(Of String).ToArray())
                              Dialog.lstPrinters.SelectedIndex = 0
                              Dialog.cmdEdit.PerformClick()
                              Dialog.lstPrinters.SelectedIndex = 1
                              ' Removing index 1 drops the LPR printer and leaves only the edited
                              ' one.
                              Dialog.cmdRemove.PerformClick()
                              Dialog.cmdOK.PerformClick()
                          End Sub)
                Assert.Equal({"127.0.0.7 port 9100"}, Form.cbxPrinters.Items.Cast(Of String).ToArray())
                Assert.True(Form._SSTab1_TabPage1.Enabled)
                ' Nine staple entries is the count the XPIF family gives, as the second test also
                ' sees for its XPIF printer.
                Assert.Equal(9, Form.cbxStaple.Items.Count)
                ' Spooler mode is set back before the test ends, as the other direct-printing
                ' tests here also do.
                Form.optSystemSpooler.Checked = True
            End Sub)
    End Sub

    ' Removing a printer keeps the stored entries in step: the others keep their own values.
    <Fact>
    Public Sub RemovingKeepsTheOtherPrintersEntries()
        Run(Sub()
                ' Three stored printers are given, each as address, port, queue, a fourth field,
                ' family name and a sixth field; they differ in address, queue, family and sixth
                ' field, so entries that slid against each other on removal would show.
                StoreIPPrinters({"127.0.0.1", "9100", "", "1", "N-Series", "0"}, {"127.0.0.2", "515", "a", "0", "DocCentre", "1"}, {"127.0.0.3", "515", "b", "0", "XPIF", "2"})
                Dim Form As frmSubmit = StartForm()
                Form.optDirectPrinting.Checked = True
                Answering(Sub() Form.cmdAddPrinter.PerformClick(),
                          Sub(d)
                              Dim Dialog As dlgConfigPrinters = d
                              Dialog.lstPrinters.SelectedIndex = 0
                              ' Removing the first entry is the case where every stored entry
                              ' behind it has to move up one place.
                              Dialog.cmdRemove.PerformClick()
                              Dialog.cmdOK.PerformClick()
                          End Sub)
                ' Queues a and b still sit with their own addresses and ports.
                Assert.Equal({"127.0.0.2 port 515 queue a", "127.0.0.3 port 515 queue b"}, Form.cbxPrinters.Items.Cast(Of String).ToArray())
                Form.cbxPrinters.SelectedIndex = 1
                Assert.Equal(9, Form.cbxStaple.Items.Count)
                ' The close box keeps a removal and an addition as OK does.
                Answering(Sub() Form.cmdAddPrinter.PerformClick(),
                          Sub(d)
                              If TypeOf d Is frmAddIPPrinter Then
                                  ' Only the address is typed, and the dialog's defaults give port
                                  ' 9100 and no queue, as the expected text shows.
                                  CType(d, frmAddIPPrinter).txtAddress.Text = "127.0.0.8"
                                  CType(d, frmAddIPPrinter).cmdOK.PerformClick()
                                  Exit Sub
                              End If
                              Dim Dialog As dlgConfigPrinters = d
                              Dialog.lstPrinters.SelectedIndex = 0
                              Dialog.cmdRemove.PerformClick()
                              Dialog.cmdAdd.PerformClick()
                              Dialog.Close()
                          End Sub)
                Assert.Equal({"127.0.0.3 port 515 queue b", "127.0.0.8 port 9100"}, Form.cbxPrinters.Items.Cast(Of String).ToArray())
                Form.optSystemSpooler.Checked = True
            End Sub)
    End Sub

    ' LPR and RAW set their ports and the queue box; the address is needed to close.
    <Fact>
    Public Sub AddIPPrinterPortDefaults()
        Run(Sub()
                StartForm()
                Dim Dialog As frmAddIPPrinter = frmAddIPPrinter.DefInstance
                Answering(Sub() Dialog.ShowDialog(),
                          Sub(d)
                              Dialog.optLPR.Checked = True
                              Assert.Equal("515", Dialog.txtPort.Text)
                              Assert.True(Dialog.txtQueue.Enabled)
                              Dialog.optRAW.Checked = True
                              Assert.Equal("9100", Dialog.txtPort.Text)
                              Assert.False(Dialog.txtQueue.Enabled)
                              Dialog.cmdOK.PerformClick()
                              ' OK with the address box empty leaves the dialog visible, and
                              ' Cancel then closes it so Answering can return.
                              Assert.True(Dialog.Visible)
                              Dialog.cmdCancel.PerformClick()
                          End Sub)
                ' The add dialog's result is read from this flag on the other dialog's default
                ' instance, and after Cancel it must be False.
                Assert.False(dlgConfigPrinters.DefInstance.ipPrinterAddPrinter)
            End Sub)
    End Sub

    ' Secure print setup: digits only, confirm from four digits, a mismatch refused, a match
    ' stored and shown the next time.
    <Fact>
    Public Sub SecurePrintSetup()
        Run(Sub()
                Dim Form As frmSubmit = StartForm()
                SelectPrinter(Form, "DC220")
                Form.SSTab1.SelectedIndex = 1
                Form.cbxJobType.SelectedIndex = 1
                Assert.True(Form.cmdSetPassWord.Visible)
                Dim Messages As New List(Of String)
                Answering(Sub() Form.cmdSetPassWord.PerformClick(),
                          Sub(d)
                              Dim Dialog As frmPassWord = d
                              Dim Letter As New KeyPressEventArgs("a"c)
                              Dim Digit As New KeyPressEventArgs("5"c)
                              ' OnKeyPress is protected on Control, so reflection calls it to
                              ' raise KeyPress on the box as a typed key would; the dialog's
                              ' handler refuses a key by setting Handled, which the two asserts
                              ' read.
                              GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Dialog.txtPassword, {Letter})
                              GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Dialog.txtPassword, {Digit})
                              Assert.True(Letter.Handled)
                              Assert.False(Digit.Handled)
                              ' The confirm box unlocks at four characters: three leave it
                              ' disabled and four enable it.
                              Dialog.txtPassword.Text = "123"
                              Assert.False(Dialog.txtConfirmPassword.Enabled)
                              Dialog.txtPassword.Text = "1234"
                              Assert.True(Dialog.txtConfirmPassword.Enabled)
                              Dialog.txtConfirmPassword.Text = "1235"
                              ' The mismatch message comes from a nested Answering, and the dialog
                              ' stays open for the matching second try.
                              Messages.AddRange(Answering(Sub() Dialog.cmdOK.PerformClick()))
                              Dialog.txtConfirmPassword.Text = "1234"
                              Dialog.cmdOK.PerformClick()
                          End Sub)
                ' There is only the one message, because the second OK, with matching IDs, closed
                ' the dialog without another.
                Assert.Equal({"Secure Print ID: The two Secure Print IDs do not match. Please enter them again."}, Messages)
                Answering(Sub() Form.cmdSetPassWord.PerformClick(),
                          Sub(d)
                              ' On reopening, the confirm box already holds 1234.
                              Assert.Equal("1234", CType(d, frmPassWord).txtConfirmPassword.Text)
                              CType(d, frmPassWord).cmdCancel.PerformClick()
                          End Sub)
                Form.cbxJobType.SelectedIndex = 0
            End Sub)
    End Sub

    ' Accounting: enabling shows the ID fields with the remembered values; the display boxes
    ' mask them; disabling hides and clears them.
    <Fact>
    Public Sub Accounting()
        Run(Sub()
                ' The remembered accounting values are read from these two saved settings, which
                ' the next lines expect to find in the ID boxes.
                SaveSetting("Centreware Tiff Submission Tool", "Startup Values", "Accounting ID", "42")
                SaveSetting("Centreware Tiff Submission Tool", "Startup Values", "Accounting Password", "999")
                Dim Form As frmSubmit = StartForm()
                SelectPrinter(Form, "XP50")
                Form.chkUseAccounting.CheckState = CheckState.Checked
                Assert.True(Form.frameAccounting.Visible)
                Assert.Equal("42", Form.txtUserId.Text)
                Assert.Equal("999", Form.txtPassword.Text)
                ' Checked display boxes set * as PasswordChar on both fields, and unchecking one
                ' puts back Chr(0), which shows the text plainly.
                Form.chkDisplayUsrId.CheckState = CheckState.Checked
                Form.chkDisplayAcctId.CheckState = CheckState.Checked
                Assert.Equal("*"c, Form.txtUserId.PasswordChar)
                Assert.Equal("*"c, Form.txtPassword.PasswordChar)
                Form.chkDisplayUsrId.CheckState = CheckState.Unchecked
                Assert.Equal(Chr(0), Form.txtUserId.PasswordChar)
                ' Unchecking accounting hides the frame and empties txtUserId, so the remembered
                ' 42 is no longer shown.
                Form.chkUseAccounting.CheckState = CheckState.Unchecked
                Assert.False(Form.frameAccounting.Visible)
                Assert.Equal("", Form.txtUserId.Text)
            End Sub)
    End Sub

    ' Select paper lists the model's sizes, types, colours and trays; the summary follows; OK
    ' stores the choice and Cancel does not.
    <Fact>
    Public Sub SelectPaper()
        Run(Sub()
                Dim Form As frmSubmit = StartForm()
                SelectPrinter(Form, "NS900")
                Dim Open As Action = Sub() Raise(Form.cmdAdvancedPaper, "OnClick")
                Answering(Open, Sub(d)
                                    Dim Dialog As frmSelectPaper = d
                                    ' NS900 gives five sizes and four colours, and the type and
                                    ' tray lists are checked by their texts.
                                    Assert.Equal(5, Dialog.cbxSize.Items.Count)
                                    Assert.Equal({"Not Specified", "Plain", "Transparency", "Heavyweight"}, Dialog.cbxType.Items.Cast(Of String).ToArray())
                                    Assert.Equal(4, Dialog.cbxColor.Items.Count)
                                    Assert.Equal({"Automatic Tray", "Tray 1", "Tray 2", "Bypass Tray"}, Dialog.cbxTray.Items.Cast(Of String).ToArray())
                                    Dialog.cbxSize.SelectedIndex = 3
                                    Dialog.cbxType.SelectedIndex = 2
                                    Dialog.cbxColor.SelectedIndex = 1
                                    ' Size index 3 is A4 and colour index 1 is White, and with the
                                    ' tray on Automatic Tray the summary lists type and colour.
                                    Assert.Equal("Document Body: A4 (210 x 297 mm), Type: Transparency, Color: White", Dialog.lblSummary.Text)
                                    Dialog.cmdOK.PerformClick()
                                End Sub)
                ' OK stores the four indexes as Shorts, and the tray stays 0 because it was never
                ' moved.
                Assert.Equal({3S, 2S, 1S, 0S}, {iPaperSize, iPaperType, iPaperColor, iPaperTray})
                Answering(Open, Sub(d)
                                    Dim Dialog As frmSelectPaper = d
                                    Assert.Equal(3, Dialog.cbxSize.SelectedIndex)
                                    Dialog.cbxTray.SelectedIndex = 2
                                    ' With a tray chosen, the summary names it in place of type
                                    ' and colour.
                                    Assert.Equal("Document Body: A4 (210 x 297 mm), Tray 2", Dialog.lblSummary.Text)
                                    Dialog.cbxTray.SelectedIndex = 0
                                    Assert.True(Dialog.cbxType.Visible And Dialog.cbxColor.Visible)
                                    Dialog.cmdCancel.PerformClick()
                                End Sub)
                ' Cancel drops the tray choice made in the dialog, so iPaperTray keeps 0.
                Assert.Equal(0S, iPaperTray)
            End Sub)
    End Sub

    ' A DocCentre model without staples or trays: the defaults keep the one staple entry, and
    ' Select Paper selects the tray placeholder and keeps type and colour.
    <Fact>
    Public Sub AModelWithoutStaplesOrTrays()
        Run(Sub()
                Dim Form As frmSubmit = StartForm()
                Dim Ini As String = Path.Combine(NewFolder(), "xcwtiff.ini")
                ' This writes a copy of the ini with staples and trays turned off; its path is
                ' read with / for \, and IniFileName then names the copy in VbPath form before
                ' DC220 is selected from it.
                File.WriteAllText(Ini, File.ReadAllText(IniFileName.Replace("\"c, "/"c)).Replace("SupportsStaple=1", "SupportsStaple=0").Replace("SupportsTrays=1", "SupportsTrays=0"))
                IniFileName = VbPath(Ini)
                SelectPrinter(Form, "DC220")
                Form.SSTab1.SelectedIndex = 1
                Form.cmdPoutDefaults.PerformClick()
                Form.cmdDefaultAll.PerformClick()
                ' Both defaults buttons leave the staple box on index 0, the one entry a model
                ' without staples keeps.
                Assert.Equal(0, Form.cbxStaple.SelectedIndex)
                Answering(Sub() Raise(Form.cmdAdvancedPaper, "OnClick"),
                          Sub(d)
                              Dim Dialog As frmSelectPaper = d
                              Assert.Equal(0, Dialog.cbxTray.SelectedIndex)
                              Dialog.cbxType.SelectedIndex = 1
                              ' Type and colour stay active without trays: type 1 reads Plain in
                              ' the summary and is stored as 1 while the tray stays 0.
                              Assert.Equal("Document Body: Not Specified, Type: Plain, Color: Not Specified", Dialog.lblSummary.Text)
                              Dialog.cmdOK.PerformClick()
                          End Sub)
                Assert.Equal({0S, 1S}, {iPaperTray, iPaperType})
            End Sub)
    End Sub

    ''' <summary>
    ''' These libc calls work on raw file descriptors, so standard error can be redirected at the
    ''' level of the process, where output written by any code in it lands.
    ''' </summary>
    Private Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal fd2 As Integer) As Integer
    Private Declare Function open Lib "libc" (ByVal path As String, ByVal flags As Integer, ByVal mode As Integer) As Integer
    Private Declare Function close Lib "libc" (ByVal fd As Integer) As Integer

    ' What the host stand-ins report on standard error while Body runs.
    Private Shared Function HostRequests(ByVal Body As Action) As String
        Dim Report As String = Path.Combine(NewFolder(), "stderr")
        ' dup keeps a copy of the original standard error so the Finally block can put it back.
        Dim Saved As Integer = dup(2)
        Dim Target As Integer = open(Report, &H241, &O644)
        dup2(Target, 2)
        Try
            Body()
        Finally
            ' This runs even when Body throws: fd 2 is restored before both extra descriptors
            ' close, and then the whole report is read back.
            dup2(Saved, 2)
            close(Target)
            close(Saved)
        End Try
        Return File.ReadAllText(Report)
    End Function

    ' Help opens the program's help file; Map Network Drive the connection dialog for disks.
    <Fact>
    Public Sub HelpAndNetworkDrive()
        Run(Sub()
                Dim Form As frmSubmit = StartForm()
                Dim Requests As String = HostRequests(Sub()
                                                          Form.cmdHelp.PerformClick()
                                                          Form.cmdNetConnection.PerformClick()
                                                      End Sub)
                ' The help request is reported with the HelpFilePath value and command 3, and the
                ' network dialog with resource type 1; Contains is used because both land in one
                ' report.
                Assert.Contains("WinHelp: " & HelpFilePath & " command 3", Requests)
                Assert.EndsWith("xtifsbmt.hlp", HelpFilePath)
                Assert.Contains("WNetConnectionDialog: resource type 1", Requests)
            End Sub)
    End Sub
End Class
