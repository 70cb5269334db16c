Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Runs the Twitter stand-in (stubs/TwitterService) for one test on a free loopback port, points
''' TWITTER_URL at it, and collects the statuses that it prints.
''' </summary>
Friend Class TwitterService
    Implements IDisposable

    Private ReadOnly service As Process
    Private ReadOnly lines As New List(Of String)

    Public Sub New(ByVal account As String)
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Environment.SetEnvironmentVariable("TWITTER_URL", "http://127.0.0.1:" & port & "/")

        Dim program As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TwitterService.exe")
        service = New Process With {.StartInfo = New ProcessStartInfo("mono", """" & program & """ " & account) With {.UseShellExecute = False, .RedirectStandardOutput = True}}
        AddHandler service.OutputDataReceived, Sub(sender, e)
                                                   SyncLock lines
                                                       If e.Data IsNot Nothing Then lines.Add(e.Data)
                                                   End SyncLock
                                               End Sub
        service.Start()
        service.BeginOutputReadLine()
        WaitForLines(1)
    End Sub

    ''' <summary>
    ''' What the service printed after its start line, once it has printed that many (or after ten
    ''' seconds).
    ''' </summary>
    Public Function Statuses(Optional ByVal count As Integer = 0) As String()
        WaitForLines(count + 1)
        SyncLock lines
            Return lines.Skip(1).ToArray()
        End SyncLock
    End Function

    Private Sub WaitForLines(ByVal count As Integer)
        Dim deadline As Date = Date.Now.AddSeconds(10)
        Do While Date.Now < deadline
            SyncLock lines
                If lines.Count >= count Then Return
            End SyncLock
            Threading.Thread.Sleep(50)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        service.Kill()
        service.WaitForExit()
    End Sub
End Class
