Option Strict Off
Option Explicit On
Imports System.Collections.Generic
Imports System.Drawing.Printing

Public Class PrintTests
    ''' <summary>
    ''' Latin-1 maps each byte from 0 to 255 to the char with the same code, so files read through
    ''' it keep every byte and whole jobs can be compared as strings.
    ''' </summary>
    Private Shared ReadOnly Latin1 As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)
    ''' <summary>
    ''' This is the PJL Universal Exit Language sequence, expected at both the start and the end of
    ''' each wrapped job.
    ''' </summary>
    Private Const UEL As String = ChrW(27) & "%-12345X"

    ' A folder with the files given (a .tif is a TIFF, anything else a small PDF), in the list.
    Private Shared Function FormWithFiles(ByVal Printer As String, ByVal ParamArray Names() As String) As frmSubmit
        Dim Folder As String = NewFolder()
        For Each Name As String In Names
            If Name.EndsWith(".tif") Then
                WriteTiff(Path.Combine(Folder, Name), True, 4)
            Else
                ' The PDF holds a NUL and byte 200 on its second line, which the Latin1 round trip
                ' keeps exact.
                File.WriteAllBytes(Path.Combine(Folder, Name), Latin1.GetBytes("%PDF-1.4" & vbLf & "%" & ChrW(0) & ChrW(200) & vbLf & "%%EOF" & vbLf))
            End If
        Next
        Dim Form As frmSubmit = StartForm("Path", VbPath(Folder))
        ' An empty printer name keeps the printer the form starts with, which is the case used
        ' where direct printing picks an IP printer.
        If Printer <> "" Then SelectPrinter(Form, Printer)
        Form.cmdAddAll.PerformClick()
        Return Form
    End Function

    Private Shared Function Document(ByVal Form As frmSubmit, ByVal Index As Integer) As String
        ' The list shows paths with backslashes, and turning them into / gives a path this process
        ' opens.
        Return Latin1.GetString(File.ReadAllBytes(Form.lvSubmit.Items(Index).Text.Replace("\"c, "/"c)))
    End Function

    Private Shared Function Submit(ByVal Form As frmSubmit, ByVal Count As Integer) As List(Of String)
        ' JobsFrom runs the click and gives Count job files, each read as one Latin1 string.
        Return JobsFrom(Sub() Form.cmdSubmit.PerformClick(), Count).Select(Function(f) Latin1.GetString(File.ReadAllBytes(f))).ToList()
    End Function

    ' The header (one line a set option), then the file's bytes, then the UEL.
    Private Shared Sub AssertJob(ByVal Job As String, ByVal Document As String, ByVal ParamArray Lines() As String)
        Assert.StartsWith(UEL & "@PJL COMMENT", Job)
        Assert.EndsWith(vbCrLf & Document & UEL, Job)
        ' The header is the job minus the trailing document and UEL, split on CRLF; each expected
        ' line must equal a whole header line, so the spacing inside it matters.
        Dim Header() As String = Job.Substring(0, Job.Length - Document.Length - UEL.Length).Split({vbCrLf}, StringSplitOptions.None)
        For Each Line As String In Lines
            Assert.Contains(Line, Header)
        Next
    End Sub

    ' N-series through the spooler: every option set becomes its PJL line.
    <Fact>
    Public Sub NSeriesThroughTheSpooler()
        Run(Sub()
                Dim Form As frmSubmit = FormWithFiles("NS900", "scan.tif")
                Dim Tiff As String = Document(Form, 0)
                ' A second file, with an upper-case name as an imported list can hold it.
                Dim Folder As String = Path.GetDirectoryName(Form.lvSubmit.Items(0).Text.Replace("\"c, "/"c))
                ' The copy has the same bytes as scan.tif, so both jobs compare against Tiff.
                File.Copy(Path.Combine(Folder, "scan.tif"), Path.Combine(Folder, "SCAN2.TIF"))
                File.WriteAllLines(Path.Combine(Folder, "list.exp"), {VbPath(Folder) & "\scan.tif", VbPath(Folder) & "\SCAN2.TIF"})
                ' The imported list replaces the one from Add All and holds the two files, so two
                ' jobs are expected.
                Answering(Sub() Form.cmdImportFL.PerformClick(), ChooseFile(Path.Combine(Folder, "list.exp")))
                Form.udCopies.Value = 2
                Form.cbxDuplex.SelectedIndex = 2
                Form.cbxPaperSize.SelectedIndex = 3
                ' Output index 1 gives OUTBIN TOP.
                Form.cbxOutput.SelectedIndex = 1
                Form.cbxOrientation.SelectedIndex = 2
                Form.cbxJobType.SelectedIndex = 2
                Form.txtJobPassword.Text = "1234"
                ' Punching and staple index 2 give XPUNCH PUNCH and STAPLEREAR.
                Form.chkPunching.CheckState = CheckState.Checked
                Form.cbxStaple.SelectedIndex = 2
                Dim Jobs = Submit(Form, 2)
                ' Both jobs carry the TIFF language line, so the upper-case .TIF extension makes
                ' no difference.
                AssertJob(Jobs(1), Tiff, "@PJL SET PAPER =  A4", "@PJL ENTER LANGUAGE = TIFF")
                ' Values keep the code's spacing: two spaces after = for QTY, PAPER and OUTBIN,
                ' and one trailing space after LONGEDGE.
                AssertJob(Jobs(0), Tiff, "@PJL SET QTY =  2", "@PJL SET DUPLEX = ON", "@PJL SET BINDING = LONGEDGE ",
                          "@PJL SET PAPER =  A4", "@PJL SET OUTBIN =  TOP", "@PJL SET ORIENTATION = LANDSCAPE",
                          "@PJL XSECUREJOB", "@PJL XJOBPASSWORD = 1234", "@PJL SET XPUNCH = PUNCH",
                          "@PJL SET FINISH = STAPLEREAR", "@PJL ENTER LANGUAGE = TIFF")
                ' Submitting empties the list and leaves Submit enabled.
                Assert.Equal(0, Form.lvSubmit.Items.Count)
                Assert.True(Form.cmdSubmit.Enabled)
                Form.Close()
            End Sub)
    End Sub

    ' N-series IP printers: straight to the raw port, and as an LPD job for the queue.
    <Fact>
    Public Sub NSeriesToIPPrintersRawAndLpr()
        Run(Sub()
                ' Two N-Series printers share one address: RAW on 9100, then LPR on 515 with queue
                ' lp.
                StoreIPPrinters({"127.0.0.1", "9100", "", "1", "N-Series", "0"}, {"127.0.0.1", "515", "lp", "0", "N-Series", "0"})
                Dim Form As frmSubmit = FormWithFiles("", "doc.pdf")
                Form.optDirectPrinting.Checked = True
                Dim Pdf As String = Document(Form, 0)
                Form.cbxPaperSize.SelectedIndex = 1
                Dim Jobs = Submit(Form, 1)
                ' The newest file in JobFolder names the route taken, raw- here and lpd-lp- for
                ' the queue below.
                Assert.Contains("raw-", Directory.GetFiles(JobFolder).OrderBy(Function(f) File.GetCreationTimeUtc(f)).Last())
                AssertJob(Jobs(0), Pdf, "@PJL SET PAPER =  LETTER")
                ' Add All refills the list that the first submit emptied.
                Form.cmdAddAll.PerformClick()
                Form.cbxPrinters.SelectedIndex = 1
                Form.cbxPaperSize.SelectedIndex = 1
                Jobs = Submit(Form, 1)
                Assert.Contains("lpd-lp-", Directory.GetFiles(JobFolder).OrderBy(Function(f) File.GetCreationTimeUtc(f)).Last())
                AssertJob(Jobs(0), Pdf, "@PJL SET PAPER =  LETTER")
                Form.optSystemSpooler.Checked = True
                Form.Close()
            End Sub)
    End Sub

    ' DocCentre: banner sheet, finishing, the saved secure print ID and the accounting IDs; a
    ' PDF goes as it is, since this model does not wrap PDFs.
    <Fact>
    Public Sub DocCentreOptions()
        Run(Sub()
                ' txtJobPassword is never set in this test, so the XJOBPASSWORD 4321 line has to
                ' come from this saved setting.
                SaveSetting("CentreWare TIFF Submission Tool", "Startup Values", "SecurePassword", "4321")
                Dim Form As frmSubmit = FormWithFiles("DC220", "a.pdf", "b.tif")
                Dim Pdf As String = Document(Form, 0)
                Dim Tiff As String = Document(Form, 1)
                Form.chkBanner.CheckState = CheckState.Unchecked
                ' Staple index 8 on DC220 gives DUALSTAPLELEFT.
                Form.cbxStaple.SelectedIndex = 8
                Form.cbxJobType.SelectedIndex = 1
                Form.chkUseAccounting.CheckState = CheckState.Checked
                Form.txtUserId.Text = "77"
                Form.txtPassword.Text = "880"
                Dim Jobs = Submit(Form, 2)
                ' The PDF job equals the file byte for byte, with no PJL header around it.
                Assert.Equal(Pdf, Jobs(0))
                ' On DocCentre the IDs go as quoted USERID and ACCOUNTID lines, not as XPIF tags.
                AssertJob(Jobs(1), Tiff, "@PJL SET BANNERSHEET = OFF", "@PJL SET FINISH = DUALSTAPLELEFT", "@PJL XSECUREJOB",
                          "@PJL XJOBPASSWORD = 4321", "@PJL SET USERID = ""77""", "@PJL SET ACCOUNTID = ""880""")
                Form.chkUseAccounting.CheckState = CheckState.Unchecked
                Form.cbxJobType.SelectedIndex = 0
                Form.Close()
            End Sub)
    End Sub

    ' XPIF: the options as an XPIF job ticket inside the PJL header.
    <Fact>
    Public Sub XPIFTicket()
        Run(Sub()
                Dim Form As frmSubmit = FormWithFiles("XP50", "c.pdf")
                Dim Pdf As String = Document(Form, 0)
                Dim Name As String = Form.lvSubmit.Items(0).Text
                Form.udCopies.Value = 3
                ' Duplex index 3 gives two-sided-short-edge, orientation index 1 gives enum 3, and
                ' paper index 3 gives the A4 media keyword.
                Form.cbxDuplex.SelectedIndex = 3
                Form.cbxOrientation.SelectedIndex = 1
                Form.cbxPaperSize.SelectedIndex = 3
                Form.cbxOutput.SelectedIndex = 2
                Form.cbxStaple.SelectedIndex = 0
                Form.cbxJobType.SelectedIndex = 1
                Form.txtJobPassword.Text = "5678"
                Form.chkUseAccounting.CheckState = CheckState.Checked
                Form.txtUserId.Text = "12"
                Form.txtPassword.Text = "34"
                Dim Jobs = Submit(Form, 1)
                ' Each option is one XCPT line holding one XML element, and the job name is the
                ' list entry's text, backslashes included.
                AssertJob(Jobs(0), Pdf, "@PJL XCPT <copies syntax=""integer"">3</copies>",
                          "@PJL XCPT <sides syntax=""keyword"">two-sided-short-edge</sides>",
                          "@PJL XCPT <orientation-requested syntax=""enum"">3</orientation-requested>",
                          "@PJL XCPT <media syntax=""keyword"">iso_a4_210x297mm</media>",
                          "@PJL XCPT <output-bin syntax=""keyword"">STACKER</output-bin>",
                          "@PJL XCPT <value syntax=""enum"">21</value>",
                          "@PJL XCPT <job-password syntax=""octetString"">5678</job-password>",
                          "@PJL XCPT <job-accounting-user-id syntax=""name"" xml:space=""preserve"">12</job-accounting-user-id>",
                          "@PJL XCPT <job-accounting-id syntax=""name"" xml:space=""preserve"">34</job-accounting-id>",
                          "@PJL XCPT <job-name syntax=""name"" xml:space=""preserve"">" & Name & "</job-name>")
                Form.chkUseAccounting.CheckState = CheckState.Unchecked
                Form.cbxJobType.SelectedIndex = 0
                Form.Close()
            End Sub)
    End Sub

    ' With no option changed from the start state, the file goes as it is.
    <Fact>
    Public Sub UnchangedOptionsSendTheFileAsItIs()
        Run(Sub()
                Dim Form As frmSubmit = FormWithFiles("DC220", "plain.tif")
                Dim Tiff As String = Document(Form, 0)
                ' There is one job, equal to the file: nothing differs from the start state, so no
                ' header is added.
                Assert.Equal({Tiff}, Submit(Form, 1))
                Form.Close()
            End Sub)
    End Sub

    ' No printer, an empty list, a job password under four digits: a message, and nothing sent.
    <Fact>
    Public Sub RefusalsSendNothing()
        Run(Sub()
                ' With no stored IP printers, direct printing later has none to select.
                StoreIPPrinters()
                Dim Form As frmSubmit = FormWithFiles("NS900", "x.tif")
                Form.cbxJobType.SelectedIndex = 1
                Form.txtJobPassword.Text = "123"
                Dim Messages As New List(Of String)
                ' JobsFrom is asked for 0 jobs while the refusal messages are gathered.
                JobsFrom(Sub() Messages.AddRange(Answering(Sub() Form.cmdSubmit.PerformClick())), 0)
                SelectPrinter(Form, "XP50")
                Form.cbxJobType.SelectedIndex = 2
                Form.txtJobPassword.Text = "12"
                ' XP50 with job type 2 and a two-digit password gets the same refusal, and the
                ' list keeps its one file.
                JobsFrom(Sub() Messages.AddRange(Answering(Sub() Form.cmdSubmit.PerformClick())), 0)
                Assert.Equal(1, Form.lvSubmit.Items.Count)
                Form.SSTab1.SelectedIndex = 0
                Form.cmdRemoveAll.PerformClick()
                JobsFrom(Sub() Messages.AddRange(Answering(Sub() Form.cmdSubmit.PerformClick())), 0)
                Form.optDirectPrinting.Checked = True
                ' The list is empty here too, yet the printer message comes, so the missing
                ' printer is reported before the empty list.
                JobsFrom(Sub() Messages.AddRange(Answering(Sub() Form.cmdSubmit.PerformClick())), 0)
                Assert.Equal({"Job Password: Please enter a job password of at least 4 digits.",
                              "Job Password: Please enter a job password of at least 4 digits.",
                              "Submit Files: Please add the files to submit to the list.",
                              "Submit Files: Please select a printer."}, Messages)
                ' Spooler mode and job type 0 are set back before the form closes.
                Form.optSystemSpooler.Checked = True
                Form.cbxJobType.SelectedIndex = 0
                Form.Close()
            End Sub)
    End Sub
End Class
