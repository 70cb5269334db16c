Imports Microsoft.Win32

Public Class SettingsTests
    Inherits ProgramTest

    ''' <summary>
    ''' Under HKEY_CURRENT_USER; Stored reads the program's value here.
    ''' </summary>
    Private Const RunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    ''' <summary>
    ''' Opens Settings from the tray as a new window, as a new start of the program would, and hands
    ''' it to answer.
    ''' </summary>
    Private Sub OpenSettings(ByVal answer As Action(Of settingsWindow))
        ' Without this the click would reuse the old window and show its last state instead of
        ' what was saved.
        Global.Twittyzen.My.MyProject.Forms.settingsWindow = Nothing
        Using dialogs As New Dialogs
            dialogs.Answer = Sub(open) answer(DirectCast(open, settingsWindow))
            MainWindow().SettingsToolStripMenuItem.PerformClick()
        End Using
    End Sub

    ''' <summary>
    ''' Returns the Run value (Nothing when absent) and whether config.xml says to start minimized.
    ''' </summary>
    Private Function Stored() As Object()
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(RunKey)
            Return {key.GetValue("Twittyzen"), File.ReadAllText(Path.Combine(Configs, "config.xml")).Contains("<startMinimized>true</startMinimized>")}
        End Using
    End Function

    <Fact>
    Public Sub Settings_apply_is_shown_next_time_and_cancel_writes_nothing()
        MainWindow().Show()
        Dim shown As Boolean() = Nothing
        OpenSettings(Sub(settings)
                         settings.checkBoxRunAtLogin.Checked = True
                         settings.checkBoxMinimized.Checked = True
                         settings.btnApply.PerformClick()
                     End Sub)
        ' Apply writes both settings: the Run value becomes the executable path.
        Assert.Equal({Application.ExecutablePath, True}, Stored())

        OpenSettings(Sub(settings)
                         shown = {settings.checkBoxRunAtLogin.Checked, settings.checkBoxMinimized.Checked}
                         settings.checkBoxRunAtLogin.Checked = False
                         settings.checkBoxMinimized.Checked = False
                         settings.btnCancel.PerformClick()
                     End Sub)
        ' The new window shows what the first Apply stored.
        Assert.Equal({True, True}, shown)
        ' Cancel leaves the stored settings as the first Apply wrote them.
        Assert.Equal({Application.ExecutablePath, True}, Stored())

        OpenSettings(Sub(settings)
                         settings.checkBoxRunAtLogin.Checked = False
                         settings.checkBoxMinimized.Checked = False
                         settings.btnApply.PerformClick()
                     End Sub)
        ' Unticking and applying deletes the Run value and turns start-minimized off.
        Assert.Equal({Nothing, False}, Stored())
    End Sub
End Class
