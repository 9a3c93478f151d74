Imports System.IO
Imports System.Net
Imports System.Net.Sockets

' The tests share settings.ini, the logs and the forms beside the test exe, so they run one at a time.
<Assembly: Xunit.v3.Parallelization(Mode:=Xunit.Sdk.ParallelMode.None)>

Module TestSupport

    Public ReadOnly Folder As String = Application.StartupPath

    ''' <summary>
    ''' Writes settings.ini from the shipped one with the automatic read slowed to 10 minutes,
    ''' then the given key, value pairs; each key goes into the section that already holds it.
    ''' </summary>
    Public Sub WriteSettings(ParamArray pairs As String())
        Dim iniPath As String = Folder & "\settings.ini"
        Dim sections As New Dictionary(Of String, String)
        Dim section As String = ""
        For Each line As String In File.ReadAllLines(Path.Combine(Folder, "settings.default.ini"))
            If line.StartsWith("[") Then section = line.Trim("["c, "]"c) Else sections(line.Split("="c)(0)) = section
        Next
        File.Copy(Path.Combine(Folder, "settings.default.ini"), Path.Combine(Folder, "settings.ini"), True)
        INI_WriteValueToFile("INPUT", "updateInterval", "600000", iniPath)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            INI_WriteValueToFile(sections(pairs(i)), pairs(i), pairs(i + 1), iniPath)
        Next
    End Sub

    ''' <summary>A UDP socket on 127.0.0.1 standing for an RDS encoder.</summary>
    Public Function NewReceiver() As UdpClient
        Return New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
    End Function

    Public Function PortOf(receiver As UdpClient) As String
        Return CType(receiver.Client.LocalEndPoint, IPEndPoint).Port.ToString()
    End Function

    Public Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Return port
    End Function

    ''' <summary>Runs the window messages (timers, clicks, log lines) until the condition holds or 10 s pass.</summary>
    Public Function WaitFor(condition As Func(Of Boolean)) As Boolean
        Dim deadline As Date = Now.AddSeconds(10)
        Do Until condition()
            If Now > deadline Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>The next datagram the receiver gets, waiting as WaitFor does.</summary>
    Public Function NextFrame(receiver As UdpClient) As Byte()
        Assert.True(WaitFor(Function() receiver.Available > 0), "no frame arrived")
        Return receiver.Receive(Nothing)
    End Function

    ''' <summary>How many lines of log.log beside the exe hold the text; the window may be writing it meanwhile.</summary>
    Public Function LoggedLines(text As String) As Integer
        Dim logFile As String = Path.Combine(Folder, "log.log")
        If Not File.Exists(logFile) Then Return 0
        Using reader As New StreamReader(New FileStream(logFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete))
            Return reader.ReadToEnd().Split({vbCrLf}, StringSplitOptions.None).Count(Function(line) line.Contains(text))
        End Using
    End Function

    ''' <summary>The text bytes of an unstuffed RT frame: after the header and the leading zero byte.</summary>
    Public Function TextBytes(frame As Byte()) As Byte()
        Assert.Equal(MEC.RT, frame(5))
        Return frame.Skip(10).Take(frame.Length - 13).ToArray()
    End Function

    Public Function Ascii(value As String) As Byte()
        Return System.Text.Encoding.ASCII.GetBytes(value)
    End Function

    ''' <summary>Writes settings.ini, then opens the main window, whose Load reads it.</summary>
    Public Function OpenMain(ParamArray pairs As String()) As frmMain
        WriteSettings(pairs)
        Dim form As New frmMain()
        form.Show()
        Return form
    End Function

End Module
