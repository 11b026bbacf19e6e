Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Starts the stand-ins from stubs/ for a test: the ad server, which the program reaches as its
''' proxy, and xdg-open, which records the pages the program opens.
''' </summary>
Public Class StandIns
    Implements IDisposable

    Public Shared ReadOnly StubsFolder As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))
    Public ReadOnly AdFile As String = Path.GetTempFileName()
    Public ReadOnly OpenedLog As String = Path.GetTempFileName()
    Private ReadOnly adServer As Process

    Shared Sub New()
        Environment.SetEnvironmentVariable("PATH", StubsFolder & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Public Sub New()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        adServer = Process.Start(New ProcessStartInfo("python3", String.Format("""{0}"" {1} ""{2}""", Path.Combine(StubsFolder, "adserver.py"), port, AdFile)) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ServerLine()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", OpenedLog)
    End Sub

    ''' <summary>The next line the ad server prints, or Nothing after 5 seconds.</summary>
    Public Function ServerLine() As String
        Dim line = adServer.StandardOutput.ReadLineAsync()
        Return If(line.Wait(5000), line.Result, Nothing)
    End Function

    ''' <summary>The pages opened so far, once the stand-in has had time to record them.</summary>
    Public Function Opened(ByVal waitSeconds As Double) As String()
        Dim until As Date = Date.Now.AddSeconds(waitSeconds)
        While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return File.ReadAllLines(OpenedLog)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        adServer.Kill()
        File.Delete(AdFile)
        File.Delete(OpenedLog)
    End Sub

End Class
