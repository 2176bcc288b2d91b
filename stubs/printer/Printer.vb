' Stand-in for a network printer (a device, not rebuilt here). It listens on 127.0.0.1 on the raw
' port 9100 and on the LPD port 515 (RFC 1179), and writes each job it receives, byte for byte,
' to its own file in the folder given on its command line: raw-N.prn, or lpd-QUEUE-N.prn for the
' data file of an LPD job. Usage: mono printer.exe FOLDER
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Printer
    Private Folder As String
    Private JobCount As Integer

    Sub Main(ByVal args() As String)
        Folder = args(0)
        Directory.CreateDirectory(Folder)
        Listen(9100, AddressOf ReceiveRaw)
        Listen(515, AddressOf ReceiveLpd)
        Console.WriteLine("printer stand-in: raw 127.0.0.1:9100, LPD 127.0.0.1:515, jobs in " & Folder)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Sub Listen(ByVal Port As Integer, ByVal Receive As Action(Of NetworkStream))
        Dim Listener As New TcpListener(IPAddress.Loopback, Port)
        Listener.Start()
        Dim Worker As New Thread(Sub()
                                     Do
                                         Using Client As TcpClient = Listener.AcceptTcpClient()
                                             Try
                                                 Receive(Client.GetStream())
                                             Catch e As IOException
                                                 Console.Error.WriteLine("printer stand-in: " & e.Message)
                                             End Try
                                         End Using
                                     Loop
                                 End Sub)
        Worker.IsBackground = True
        Worker.Start()
    End Sub

    ' The job appears under its name only once it is complete; numbers that files in the folder
    ' already have (jobs of an earlier start) are passed over.
    Private Sub SaveJob(ByVal Name As String, ByVal Data() As Byte)
        Dim FileName As String
        Do
            FileName = Path.Combine(Folder, Name & "-" & Interlocked.Increment(JobCount) & ".prn")
        Loop While File.Exists(FileName) OrElse File.Exists(FileName & ".part")
        File.WriteAllBytes(FileName & ".part", Data)
        File.Move(FileName & ".part", FileName)
    End Sub

    ' A raw job is everything sent until the sender closes the connection.
    Private Sub ReceiveRaw(ByVal Stream As NetworkStream)
        Using Job As New MemoryStream()
            Stream.CopyTo(Job)
            SaveJob("raw", Job.ToArray())
        End Using
    End Sub

    ' Receive-job (02 queue LF), then the control and data files (02 or 03 count name LF, the
    ' bytes, a NUL), each acknowledged with a zero byte.
    Private Sub ReceiveLpd(ByVal Stream As NetworkStream)
        Dim Command As String = ReadLine(Stream)
        If Command Is Nothing OrElse Command.Length < 1 OrElse Command(0) <> Chr(2) Then Exit Sub
        Dim Queue As String = Command.Substring(1).Trim()
        Stream.WriteByte(0)
        Do
            Dim SubCommand As String = ReadLine(Stream)
            If SubCommand Is Nothing OrElse SubCommand.Length < 1 Then Exit Do
            If SubCommand(0) = Chr(1) Then
                Stream.WriteByte(0)
                Exit Do
            End If
            Dim Count As Integer = CInt(SubCommand.Substring(1).Split(" "c)(0))
            Stream.WriteByte(0)
            Dim Data(Count) As Byte
            Dim Got As Integer = 0
            While Got < Count + 1
                Dim N As Integer = Stream.Read(Data, Got, Count + 1 - Got)
                If N = 0 Then Exit Sub
                Got += N
            End While
            Stream.WriteByte(0)
            If SubCommand(0) = Chr(3) Then
                ReDim Preserve Data(Count - 1)
                SaveJob("lpd-" & Queue, Data)
            End If
        Loop
    End Sub

    Private Function ReadLine(ByVal Stream As NetworkStream) As String
        Dim Line As New System.Text.StringBuilder()
        Do
            Dim B As Integer = Stream.ReadByte()
            If B < 0 Then Return If(Line.Length = 0, Nothing, Line.ToString())
            If B = 10 Then Return Line.ToString()
            Line.Append(ChrW(B))
        Loop
    End Function
End Module
