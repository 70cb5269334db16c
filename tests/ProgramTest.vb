<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets its own application-data folder (XDG_CONFIG_HOME, which Mono reads at each call)
''' and the main window that the program makes, My.Forms.mainWindow; both are gone afterwards.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected ReadOnly AppData As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Protected ReadOnly Configs As String = Path.Combine(AppData, "Twittyzen")
    Private window As mainWindow

    Protected Sub New()
        Directory.CreateDirectory(AppData)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", AppData)
    End Sub

    Protected Function MainWindow() As mainWindow
        If window Is Nothing Then window = Global.Twittyzen.My.MyProject.Forms.mainWindow
        Return window
    End Function

    ''' <summary>
    ''' Starts the program as its Main does, and calls one step at each tick of a timer in its
    ''' message loop; a loop still running at the 30th tick is ended. Returns the ticks that ran.
    ''' </summary>
    Protected Function RunProgram(ByVal ParamArray steps As Action()) As Integer
        Dim ticks As Integer = 0
        Using stepper As New Timer With {.Interval = 100, .Enabled = True}
            AddHandler stepper.Tick, Sub()
                                         ticks += 1
                                         If ticks <= steps.Length Then steps(ticks - 1)()
                                         If ticks = 30 Then Application.ExitThread()
                                     End Sub
            Global.Twittyzen.My.MyProject.Application.Run(New String() {})
        End Using
        Return ticks
    End Function

    ''' <summary>
    ''' Drops the main window, as a new start of the program would.
    ''' </summary>
    Protected Sub DropMainWindow()
        ' Mono doesn't dispose a NotifyIcon with its container.
        window.trayIcon.Dispose()
        Global.Twittyzen.My.MyProject.Forms.mainWindow = Nothing
        window = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            open.Dispose()
        Next
        If window IsNot Nothing Then DropMainWindow()
        Directory.Delete(AppData, True)
    End Sub
End Class
