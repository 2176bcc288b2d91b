Option Strict Off
Option Explicit On
Imports System.Collections.Generic
Imports System.Drawing.Printing

Public Class StartTests
    ''' <summary>
    ''' Returns Name's position in the spooler's installed-printer list as text, or "-1" if it is
    ''' missing; the "Printer" start value holds this index, the same form StartForm uses for its
    ''' NS900 default.
    ''' </summary>
    Private Shared Function SpoolerIndex(ByVal Name As String) As String
        Return CStr(PrinterSettings.InstalledPrinters.Cast(Of String).ToList().IndexOf(Name))
    End Function

    ' The window gets its texts, lists the spooler's printers and selects and configures the one
    ' saved, with the job type saved.
    <Fact>
    Public Sub StartSelectsAndConfiguresTheSavedPrinter()
        Run(Sub()
                ' Saved before StartForm so the form reads it while loading; the "2" comes back as
                ' cbxJobType.SelectedIndex 2 below.
                SaveSetting("CentreWare Tiff Submission Tool", "Startup Values", "JobType", "2")
                ' StartForm saves its defaults first and these pairs after them, so this "Printer"
                ' value replaces the NS900 default.
                Dim Form As frmSubmit = StartForm("Printer", SpoolerIndex("DC220"))
                Assert.Equal("TIFF Submission Tool", Form.Text)
                ' When this fails, it reports the names of every control, nested ones included,
                ' whose text still begins with "??".
                Assert.Empty(Descendants(Form).Where(Function(c) c.Text.StartsWith("??")).Select(Function(c) c.Name))
                ' The list must keep the spooler's order, because the saved "Printer" value is an
                ' index into that order.
                Assert.Equal(PrinterSettings.InstalledPrinters.Cast(Of String).ToArray(), Form.cbxPrinters.Items.Cast(Of String).ToArray())
                Assert.Equal("DC220", Form.cbxPrinters.Text)
                Assert.Equal(14, Form.cbxStaple.Items.Count)
                Assert.True(Form.chkBanner.Enabled)
                Assert.Equal(2, Form.cbxJobType.SelectedIndex)
                Assert.Equal(4, Form.ListView1.Columns.Count)
                Form.Close()
            End Sub)
    End Sub

    ' Each family gets its own options from the ini file.
    <Fact>
    Public Sub SelectingAPrinterConfiguresItsFamily()
        Run(Sub()
                Dim Form As frmSubmit = StartForm()
                ' SelectPrinter fails the test if the name is not listed; setting SelectedIndex is
                ' what makes the form reconfigure.
                SelectPrinter(Form, "NS900")
                Assert.Equal(4, Form.cbxStaple.Items.Count)
                Assert.False(Form.chkBanner.Enabled)
                Assert.False(Form.chkUseAccounting.Enabled)
                Assert.Equal(4, Form.cbxDuplex.Items.Count)
                Assert.Equal({"Not Specified", "Top Tray", "Stacker"}, Form.cbxOutput.Items.Cast(Of String).ToArray())
                ' Switching back shows each selection rebuilds the lists instead of adding to
                ' them: staple items go from 4 (NS900) back to 14 (DC220).
                SelectPrinter(Form, "DC220")
                Assert.Equal(14, Form.cbxStaple.Items.Count)
                Assert.True(Form.chkBanner.Enabled)
                Assert.True(Form.chkUseAccounting.Enabled)
                Assert.Equal(3, Form.cbxDuplex.Items.Count)
                SelectPrinter(Form, "XP50")
                Assert.Equal("Staple Bottom Left", Form.cbxStaple.Items(0))
                Assert.Equal(9, Form.cbxStaple.Items.Count)
                Assert.Equal(5, Form.cbxPaperSize.Items.Count)
                Assert.True(Form.udCopies.Enabled)
                Form.Close()
            End Sub)
    End Sub

    ' A model that the ini lacks shows the warning and disables the job options.
    <Fact>
    Public Sub AnUnknownModelShowsTheWarningAndDisablesTheOptions()
        Run(Sub()
                Dim Form As frmSubmit = StartForm()
                ' Answering's timer closes each message box and returns its "title: text", so
                ' exactly one entry is expected here.
                Dim Dialogs = Answering(Sub() SelectPrinter(Form, "UX10"))
                Assert.Equal(1, Dialogs.Count)
                Assert.Contains("UX10", Dialogs(0))
                Assert.False(Form.udCopies.Enabled)
                Assert.False(Form.cbxJobType.Enabled)
                Assert.False(Form.cbxDuplex.Enabled)
                Form.Close()
            End Sub)
    End Sub

    ' Direct printing lists the IP printers that dlgConfigPrinters stored.
    <Fact>
    Public Sub DirectPrintingListsTheIPPrinters()
        Run(Sub()
                ' The fields are address, port, queue, mode, family and family index; the second
                ' printer's empty queue leaves "queue" out of its list text.
                StoreIPPrinters({"127.0.0.1", "515", "lp", "0", "XPIF", "2"}, {"127.0.0.2", "9100", "", "1", "N-Series", "0"})
                ' "1" selects the second stored printer, hence SelectedIndex 1 and its family's 4
                ' staple items.
                Dim Form As frmSubmit = StartForm("IPPrinter", "1")
                Form.optDirectPrinting.Checked = True
                Assert.True(Form.cmdAddPrinter.Visible)
                Assert.Equal({"127.0.0.1 port 515 queue lp", "127.0.0.2 port 9100"}, Form.cbxPrinters.Items.Cast(Of String).ToArray())
                Assert.Equal(1, Form.cbxPrinters.SelectedIndex)
                Assert.Equal(4, Form.cbxStaple.Items.Count)
                Form.cbxPrinters.SelectedIndex = 0
                Assert.Equal(9, Form.cbxStaple.Items.Count)
                ' Returning to the spooler refills the list from the installed printers.
                Form.optSystemSpooler.Checked = True
                Assert.Equal(PrinterSettings.InstalledPrinters.Count, Form.cbxPrinters.Items.Count)
                Form.Close()
            End Sub)
    End Sub

    ' Closing saves the options that AutoConfigure restores at the next start.
    <Fact>
    Public Sub ClosingSavesWhatTheNextStartRestores()
        Run(Sub()
                Dim Form As frmSubmit = StartForm()
                SelectPrinter(Form, "DC220")
                Form.chkPunching.CheckState = CheckState.Checked
                Form.chkBanner.CheckState = CheckState.Unchecked
                Form.cbxJobType.SelectedIndex = 1
                Form.cbxOutput.SelectedIndex = 2
                Form.Close()
                ' Run clears the start values only when a test begins, so what Close saved above
                ' is still there for this second start.
                Form = StartForm()
                SelectPrinter(Form, "DC220")
                Assert.True(Form.chkPunching.Checked)
                Assert.False(Form.chkBanner.Checked)
                Assert.Equal(1, Form.cbxJobType.SelectedIndex)
                Assert.Equal(2, Form.cbxOutput.SelectedIndex)
                ' Run leaves the per-model sections in place, so these values are set back and
                ' saved by the following Close so later tests do not inherit them.
                Form.cbxJobType.SelectedIndex = 0
                Form.chkPunching.CheckState = CheckState.Unchecked
                Form.chkBanner.CheckState = CheckState.Checked
                Form.cbxOutput.SelectedIndex = 0
                Form.Close()
            End Sub)
    End Sub

    ' AutoConfigure's keys match without their blanks, and a missing key gives its default
    ' (NumPaperSizes: one size).
    <Fact>
    Public Sub AutoConfigureReadsBlankPaddedKeysAndDefaults()
        Run(Sub()
                Dim Form As frmSubmit = StartForm()
                ' The ini is edited as a copy in a new temporary folder, so the shared file stays
                ' as it is.
                Dim Ini As String = Path.Combine(NewFolder(), "xcwtiff.ini")
                ' IniFileName holds the program's backslash form; VbPath converts back when it is
                ' assigned below.
                Dim Lines = File.ReadAllLines(IniFileName.Replace("\"c, "/"c)).ToList()
                Dim Section As Integer = Lines.IndexOf("[DC220]")
                ' Searching from the [DC220] header removes the first NumPaperSizes line from that
                ' point on.
                Lines.RemoveAt(Lines.FindIndex(Section, Function(l) l.StartsWith("NumPaperSizes")))
                ' Every line starting with 3=4182 gets blanks around its key and value; the lists
                ' below must still come out complete.
                Lines = Lines.Select(Function(l) If(l.StartsWith("3=4182"), "  3 =  4182  ", l)).ToList()
                File.WriteAllLines(Ini, Lines)
                Dim Original As String = IniFileName
                IniFileName = VbPath(Ini)
                ' Finally puts the real ini path back even if SelectPrinter fails, so later tests
                ' do not read the copy.
                Try
                    SelectPrinter(Form, "DC220")
                Finally
                    IniFileName = Original
                End Try
                Assert.Equal(14, Form.cbxStaple.Items.Count)
                Assert.Equal("Staple Top Left", Form.cbxStaple.Items(2))
                ' With NumPaperSizes missing, the default of one size plus "Not Specified" gives
                ' two items.
                Assert.Equal({"Not Specified", "Letter (8.5 x 11 in)"}, Form.cbxPaperSize.Items.Cast(Of String).ToArray())
                Form.Close()
            End Sub)
    End Sub
End Class
