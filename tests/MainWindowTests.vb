''' <summary>
''' Tests the main window by setting its controls and calling PerformClick, each in a fresh
''' configuration folder that ProgramTest sets up and removes. A click that opens a message box or
''' the About window returns only after that modal window closes. The Dialogs timer ticks inside the
''' modal window's message loop and records and closes each one. Tests that need the program's own
''' start go through RunProgram, which runs one step per timer tick inside the application's message
''' loop.
''' </summary>
Public Class MainWindowTests
    Inherits ProgramTest

    <Fact>
    Public Sub Start_shows_the_counter_and_makes_the_folder()
        MainWindow().Show()

        ' With an empty tweet the counter shows the full 140; the next test expects "hello" to
        ' leave 140 - 5 = 135.
        Assert.Equal("There are 140 characters left", MainWindow().lblChars.Text)
        Assert.True(Directory.Exists(Configs))
    End Sub

    <Fact>
    Public Sub Counter_counts_and_cuts_a_long_paste_to_140()
        MainWindow().Show()
        MainWindow().txtBoxTweetContent.Text = "hello"
        Assert.Equal("There are 135 characters left", MainWindow().lblChars.Text)

        Using dialogs As New Dialogs
            ' Setting 150 characters raises the message box during this assignment, so Dialogs has
            ' its text by the next line; the text is then cut to 140, leaving 0.
            MainWindow().txtBoxTweetContent.Text = New String("a"c, 150)
            Assert.Equal({"Tweet cannot be longer than 140 characters"}, dialogs.Messages)
        End Using
        Assert.Equal(140, MainWindow().txtBoxTweetContent.TextLength)
        Assert.Equal("There are 0 characters left", MainWindow().lblChars.Text)
    End Sub

    <Fact>
    Public Sub Remember_login_saves_protected_and_fills_the_next_start()
        Dim usrConfig As String = Path.Combine(Configs, "usrConfig.xml")
        MainWindow().Show()
        MainWindow().txtBoxUser.Text = "alice"
        MainWindow().txtBoxPass.Text = "secret"
        MainWindow().checkBoxRememberData.Checked = True
        MainWindow().Close()
        Dim saved As String = File.ReadAllText(usrConfig)
        Assert.Contains("<user>alice</user>", saved)
        ' The user name is stored readable but the password text must not appear in the file.
        Assert.DoesNotContain("secret", saved)

        ' A new window from My.Forms reads usrConfig.xml as a restart would, which proves the
        ' protected password can be read back.
        DropMainWindow()
        MainWindow().Show()
        Assert.Equal("alice", MainWindow().txtBoxUser.Text)
        Assert.Equal("secret", MainWindow().txtBoxPass.Text)
        Assert.True(MainWindow().checkBoxRememberData.Checked)

        ' Ticked with a field empty leaves the file as it is; unticked deletes it.
        MainWindow().txtBoxPass.Text = ""
        ' Ticked with the password empty, closing must leave the saved file byte for byte
        ' unchanged; Close only hides the window, so it can still be changed and closed again.
        MainWindow().Close()
        Assert.Equal(saved, File.ReadAllText(usrConfig))
        MainWindow().checkBoxRememberData.Checked = False
        MainWindow().Close()
        Assert.False(File.Exists(usrConfig))
    End Sub

    <Fact>
    Public Sub Closing_or_Hide_hides_to_the_tray_and_Restore_brings_the_window_back()
        MainWindow().Show()
        ' Closing must hide the window, not dispose it, so Restore can show the same window.
        MainWindow().Close()
        Assert.False(MainWindow().Visible)
        Assert.False(MainWindow().IsDisposed)
        MainWindow().RestoreTweettyToolStripMenuItem.PerformClick()
        Assert.True(MainWindow().Visible)

        MainWindow().HideToolStripMenuItem.PerformClick()
        Assert.False(MainWindow().Visible)
        MainWindow().RestoreTweettyToolStripMenuItem.PerformClick()
        Assert.True(MainWindow().Visible)
    End Sub

    <Fact>
    Public Sub Start_minimized_starts_hidden_until_Restore()
        Directory.CreateDirectory(Configs)
        ' Written before RunProgram so the program reads startMinimized during its own start.
        File.WriteAllText(Path.Combine(Configs, "config.xml"), "<configuration><startMinimized>true</startMinimized></configuration>")

        Dim visible As New List(Of Boolean)
        ' One step per tick: note visibility, restore, note again, then ExitThread so
        ' Application.Run and RunProgram return.
        RunProgram(Sub() visible.Add(MainWindow().Visible),
                   Sub() MainWindow().RestoreTweettyToolStripMenuItem.PerformClick(),
                   Sub() visible.Add(MainWindow().Visible),
                   AddressOf Application.ExitThread)
        Assert.Equal({False, True}, visible)
    End Sub

    <Fact>
    Public Sub Tray_Close_saves_the_login_and_ends_the_message_loop()
        MainWindow().txtBoxUser.Text = "alice"
        MainWindow().txtBoxPass.Text = "secret"
        MainWindow().checkBoxRememberData.Checked = True
        ' The fields are filled before the program runs; its only step clicks the tray Close item.
        Dim ticks As Integer = RunProgram(Sub() MainWindow().CloseTweettyToolStripMenuItem.PerformClick())

        ' One tick means the loop ended right after the first step, long before the 30th-tick
        ' cutoff.
        Assert.Equal(1, ticks)
        Assert.True(MainWindow().IsDisposed)
        Assert.True(File.Exists(Path.Combine(Configs, "usrConfig.xml")))
    End Sub

    <Fact>
    Public Sub Help_says_it_is_not_implemented()
        MainWindow().Show()
        Using dialogs As New Dialogs
            MainWindow().HelpToolStripMenuItem.PerformClick()
            Assert.Equal({"Not implemented... yet!"}, dialogs.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub About_shows_the_name_and_version_and_OK_closes_it()
        Dim seen As String() = Nothing
        MainWindow().Show()
        Using dialogs As New Dialogs
            ' Dialogs calls this with the modal About window; clicking OK closes it, so the
            ' btnAbout click below can return.
            dialogs.Answer = Sub(open)
                                 Dim about As aboutWindow = DirectCast(open, aboutWindow)
                                 seen = {about.Text, about.lblName.Text, about.lblVersion.Text}
                                 about.btnOK.PerformClick()
                             End Sub
            MainWindow().btnAbout.PerformClick()
        End Using

        ' Expected values come from the same assembly info the window reads.
        Dim info As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo = Global.Twittyzen.My.MyProject.Application.Info
        Assert.Equal({"About Twittyzen", info.ProductName, "Version " & info.Version.ToString()}, seen)
        Assert.False(Global.Twittyzen.My.MyProject.Forms.aboutWindow.Visible)
    End Sub
End Class
