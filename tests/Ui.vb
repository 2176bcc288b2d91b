Option Strict Off
Option Explicit On
Imports System.Collections.Generic
Imports System.Threading
Imports System.Drawing.Printing

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms for the tests: all on one thread, as the program runs them, with the
''' modal dialogs and message boxes answered by a timer, and the printer stand-in's folder read.
''' </summary>
Friend Module Ui
    Private ReadOnly Work As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private UiThread As Thread
    Private AnswerDepth As Integer

    ' Runs Body on the forms' thread and returns when it is done, rethrowing what it threw.
    Public Sub Run(ByVal Body As Action)
        If UiThread Is Nothing Then
            UiThread = New Thread(Sub()
                                      For Each Item As Action In Work.GetConsumingEnumerable()
                                          Item()
                                      Next
                                  End Sub)
            UiThread.IsBackground = True
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
        End If
        Dim Failure As Exception = Nothing
        Using Done As New ManualResetEventSlim()
            Work.Add(Sub()
                         ' What a form's event handler throws reaches the test too.
                         Dim Handler As ThreadExceptionEventHandler = Sub(s, e) Failure = If(Failure, e.Exception)
                         AddHandler Application.ThreadException, Handler
                         ' A dialog that no test answers would wait forever: it fails the test.
                         Dim Waiting As New HashSet(Of Form)
                         Dim Watchdog As New System.Windows.Forms.Timer()
                         Watchdog.Interval = 3000
                         AddHandler Watchdog.Tick, Sub()
                                                       For Each Dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                                           If Waiting.Contains(Dialog) Then
                                                               Failure = If(Failure, New Exception("Unanswered dialog: " & Dialog.Text & " " & MessageText(Dialog)))
                                                               Dialog.Close()
                                                           End If
                                                           Waiting.Add(Dialog)
                                                       Next
                                                   End Sub
                         Watchdog.Start()
                         Try
                             ' Each test starts from no saved start values and no IP printers. (The
                             ' per-model sections stay: Mono loses what is written to a deleted key.)
                             For Each Section As String() In {({"Centreware Tiff Submission Tool", "Startup Values"}), ({"Solvivo Tiff Submission Tool", "Startup Values"}), ({"Solvivo Tiff Submission Tool", "IP Printers"})}
                                 If GetAllSettings(Section(0), Section(1)) IsNot Nothing Then DeleteSetting(Section(0), Section(1))
                             Next
                             Body()
                         Catch e As Exception
                             Failure = If(Failure, e)
                         Finally
                             FileClose()
                             For Each Left As Form In Application.OpenForms.Cast(Of Form).ToList()
                                 Left.Close()
                             Next
                             Watchdog.Dispose()
                             RemoveHandler Application.ThreadException, Handler
                             Done.Set()
                         End Try
                     End Sub)
            Done.Wait()
        End Using
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ' A fresh main window, started as Main starts it, with the settings given saved beforehand.
    Public Function StartForm(ByVal ParamArray Settings() As String) As frmSubmit
        ' Unless a test says otherwise, the first IP printer and the spooler's NS900.
        SaveSetting("Centreware Tiff Submission Tool", "Startup Values", "IPPrinter", "0")
        SaveSetting("Centreware Tiff Submission Tool", "Startup Values", "Printer", CStr(PrinterSettings.InstalledPrinters.Cast(Of String).ToList().IndexOf("NS900")))
        For i As Integer = 0 To Settings.Length - 1 Step 2
            SaveSetting("Centreware Tiff Submission Tool", "Startup Values", Settings(i), Settings(i + 1))
        Next
        Dim Form As frmSubmit = frmSubmit.DefInstance
        Form.Show()
        ' Mono raises Load from the window's first messages.
        For i As Integer = 1 To 100
            If Form.myManager IsNot Nothing Then Exit For
            Application.DoEvents()
            Thread.Sleep(10)
        Next
        Return Form
    End Function

    ' Stores IP printers (address, port, queue, mode, family, family index) as dlgConfigPrinters does.
    Public Sub StoreIPPrinters(ByVal ParamArray Printers()() As String)
        Dim Keys() As String = {"PrinterAddress", "PrinterPort", "PrinterQueue", "PrintMode", "PrinterFamily", "PrinterFamilyIndex"}
        SaveSetting("Solvivo Tiff Submission Tool", "Startup Values", "PrinterAddressArrayCnt", CStr(Printers.Length))
        For n As Integer = 0 To Printers.Length - 1
            For k As Integer = 0 To 5
                SaveSetting("Solvivo Tiff Submission Tool", "IP Printers", Keys(k) & Str(n), Printers(n)(k))
            Next
        Next
    End Sub

    ' Selects the spooler printer (or IP printer) whose list text is Name.
    Public Sub SelectPrinter(ByVal Form As frmSubmit, ByVal Name As String)
        Dim Index As Integer = Form.cbxPrinters.Items.IndexOf(Name)
        Assert.True(Index >= 0, Name & " is not in the printer list: " & String.Join(", ", Form.cbxPrinters.Items.Cast(Of Object)))
        Form.cbxPrinters.SelectedIndex = Index
    End Sub

    ''' <summary>
    ''' Runs Body while a timer answers each dialog that opens: Answer gets the dialog and
    ''' closes it or clicks in it. Returns each dialog's title and text (a message box's message).
    ''' </summary>
    Public Function Answering(ByVal Body As Action, Optional ByVal Answer As Action(Of Form) = Nothing) As List(Of String)
        Dim Seen As New List(Of String)
        ' Dialogs already open belong to an outer answer.
        Dim Handled As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim Timer As New System.Windows.Forms.Timer()
        ' Only the innermost answer takes new dialogs.
        AnswerDepth += 1
        Dim Depth As Integer = AnswerDepth
        Timer.Interval = 100
        AddHandler Timer.Tick, Sub()
                                   If Depth <> AnswerDepth Then Exit Sub
                                   For Each Dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If Not Dialog.Modal OrElse Handled.Contains(Dialog) Then Continue For
                                       Handled.Add(Dialog)
                                       Seen.Add(Dialog.Text & ": " & MessageText(Dialog))
                                       If Answer Is Nothing OrElse Dialog.GetType().Name = "MessageBoxForm" Then
                                           Dialog.Close()
                                       Else
                                           ' Outside the tick, so that a dialog the answer opens is answered too.
                                           Dialog.BeginInvoke(New MethodInvoker(Sub() Answer(Dialog)))
                                       End If
                                   Next
                               End Sub
        Timer.Start()
        Try
            Body()
        Finally
            Timer.Dispose()
            AnswerDepth -= 1
        End Try
        Return Seen
    End Function

    ' Answers a file dialog: types FileName and presses Open or Save.
    Public Function ChooseFile(ByVal FileName As String) As Action(Of Form)
        Return Sub(Dialog)
                   Dim All = Descendants(Dialog)
                   All.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso Not c.Text.Contains("*.")).Text = FileName
                   All.OfType(Of Button).First(Function(b) b.Text = "Open" Or b.Text = "Save").PerformClick()
               End Sub
    End Function

    Public Function Descendants(ByVal Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    ' What a user's click or left mouse press raises on a control.
    Public Sub Raise(ByVal Target As Control, ByVal EventName As String)
        Dim Args As EventArgs = EventArgs.Empty
        If EventName.StartsWith("OnMouse") Then Args = New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)
        GetType(Control).GetMethod(EventName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {Args})
    End Sub

    Private Function MessageText(ByVal Dialog As Form) As String
        Dim Field = Dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(Field Is Nothing, "", CStr(Field.GetValue(Dialog)))
    End Function

    ' The folder the printer stand-in writes its jobs to (the test command sets it).
    Public ReadOnly Property JobFolder() As String
        Get
            Return Environment.GetEnvironmentVariable("XTS_JOBS")
        End Get
    End Property

    ' The jobs that reach the printer stand-in while Body runs, waiting up to 30 s for Count.
    ' Waits until the spooler's queues are empty (a printing queue can change the printers' order).
    Private Sub WaitForIdleSpooler()
        For i As Integer = 1 To 150
            Dim Queue As Process = Process.Start(New ProcessStartInfo("lpstat", "-o") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim Waiting As String = Queue.StandardOutput.ReadToEnd()
            Queue.WaitForExit()
            If Waiting.Trim() = "" Then Exit For
            Thread.Sleep(200)
        Next
    End Sub

    Public Function JobsFrom(ByVal Body As Action, ByVal Count As Integer) As List(Of String)
        WaitForIdleSpooler()
        Dim Before As New HashSet(Of String)(Directory.GetFiles(JobFolder, "*.prn"))
        Body()
        Dim Jobs As New List(Of String)
        Dim Deadline As Date = Now.AddSeconds(If(Count = 0, 3, 30))
        Do
            Jobs = Directory.GetFiles(JobFolder, "*.prn").Where(Function(f) Not Before.Contains(f)).OrderBy(Function(f) File.GetCreationTimeUtc(f)).ToList()
            If Jobs.Count > Count OrElse (Count > 0 AndAlso Jobs.Count = Count) OrElse Now > Deadline Then Exit Do
            Thread.Sleep(200)
        Loop
        Assert.Equal(Count, Jobs.Count)
        WaitForIdleSpooler()
        Return Jobs
    End Function

    ' A folder of its own for each test.
    Public Function NewFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "xts-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    ' The program's backslash form of a path.
    Public Function VbPath(ByVal NativePath As String) As String
        Return NativePath.Replace("/"c, "\"c)
    End Function

    ' A one-strip TIFF in Intel (II) or Motorola (MM) byte order, with the compression given.
    Public Sub WriteTiff(ByVal FileName As String, ByVal Intel As Boolean, ByVal Compression As Integer)
        Dim Data As New List(Of Byte)
        Dim Put As Action(Of Long, Integer) = Sub(Value As Long, Size As Integer)
                                                  For i As Integer = 0 To Size - 1
                                                      Dim Shift As Integer = If(Intel, 8 * i, 8 * (Size - 1 - i))
                                                      Data.Add(CByte((Value >> Shift) And &HFF))
                                                  Next
                                              End Sub
        Data.AddRange(System.Text.Encoding.ASCII.GetBytes(If(Intel, "II", "MM")))
        Put(42, 2)
        Put(8, 4)
        Dim Tags(,) As Integer = {{256, 1}, {257, 1}, {259, Compression}, {273, 8 + 2 + 4 * 12 + 4}}
        Put(4, 2)
        For t As Integer = 0 To 3
            Put(Tags(t, 0), 2)
            Put(3, 2)
            Put(1, 4)
            Put(Tags(t, 1), 2)
            Put(0, 2)
        Next
        Put(0, 4)
        Data.Add(0)
        File.WriteAllBytes(FileName, Data.ToArray())
    End Sub
End Module
