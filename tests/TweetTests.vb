''' <summary>
''' Tests posting from the main window and from the quick-tweet pop-up. A TwitterService process on
''' a free loopback port accepts one account and prints each status it receives. Dialogs records the
''' message box that each send opens. The tests compare those messages, what the service printed,
''' and what the window's fields hold afterwards.
''' </summary>
Public Class TweetTests
    Inherits ProgramTest

    Private Sub FillMainWindow(ByVal user As String, ByVal pass As String, ByVal text As String)
        MainWindow().Show()
        MainWindow().txtBoxUser.Text = user
        MainWindow().txtBoxPass.Text = pass
        MainWindow().txtBoxTweetContent.Text = text
    End Sub

    <Fact>
    Public Sub Tweet_posts_the_text_with_the_login_and_clears_it()
        ' The service is started and TWITTER_URL set before the click, so the post goes to this
        ' test's port.
        Using service As New TwitterService("alice:secret"), dialogs As New Dialogs
            FillMainWindow("alice", "secret", "Hello from the main window")
            MainWindow().btnTweet.PerformClick()

            Assert.Equal({"Your Twitter feed has been successfully updated!"}, dialogs.Messages)
            ' Statuses(1) waits up to ten seconds for one printed status, because the service
            ' prints asynchronously in its own process.
            Assert.Equal({"alice: Hello from the main window"}, service.Statuses(1))
            Assert.Equal("", MainWindow().txtBoxTweetContent.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Tweet_with_a_refused_login_shows_why_and_clears_the_login_fields()
        Using service As New TwitterService("alice:secret"), dialogs As New Dialogs
            FillMainWindow("alice", "wrong", "Hello")
            MainWindow().btnTweet.PerformClick()

            Assert.Equal({"The status was not updated: Could not authenticate you: wrong login or password."}, dialogs.Messages)
            Assert.Equal({"", "", "Hello"}, {MainWindow().txtBoxUser.Text, MainWindow().txtBoxPass.Text, MainWindow().txtBoxTweetContent.Text})
            ' With no count, Statuses waits only for the start line and returns whatever followed
            ' it.
            Assert.Empty(service.Statuses())
        End Using
    End Sub

    <Fact>
    Public Sub Tweet_with_an_empty_field_sends_nothing()
        Using service As New TwitterService("alice:secret"), dialogs As New Dialogs
            ' An empty password stops the send before any request, with only the message box.
            FillMainWindow("alice", "", "Hello")
            MainWindow().btnTweet.PerformClick()

            Assert.Equal({"You didn't fill all needed fields"}, dialogs.Messages)
            Assert.Empty(service.Statuses())
        End Using
    End Sub

    <Fact>
    Public Sub Quick_tweet_opens_once_posts_with_the_main_window_login_and_closes()
        Using service As New TwitterService("alice:secret"), dialogs As New Dialogs
            FillMainWindow("", "secret", "")
            MainWindow().QuickTweetToolStripMenuItem.PerformClick()
            ' A second click must not open a second pop-up; Single throws if there are none or
            ' two.
            MainWindow().QuickTweetToolStripMenuItem.PerformClick()
            Dim popup As quickTweet = Application.OpenForms.OfType(Of quickTweet)().Single()

            ' First send has no text; the second has text but the main window's user field is
            ' empty.
            popup.btnQuickSend.PerformClick()
            popup.txtBoxQuick.Text = "Quick hello"
            popup.btnQuickSend.PerformClick()
            Assert.Equal({"The message cannot be empty.", "Put your login and password in the main window first!"}, dialogs.Messages)
            Assert.Empty(service.Statuses())

            MainWindow().txtBoxUser.Text = "alice"
            ' The pop-up reads the login from the main window at send time, so filling the user
            ' now is enough.
            popup.btnQuickSend.PerformClick()
            Assert.Equal("Your Twitter feed has been successfully updated!", dialogs.Messages.Last())
            Assert.Equal({"alice: Quick hello"}, service.Statuses(1))
            ' A successful send closes and disposes the pop-up.
            Assert.True(popup.IsDisposed)

            ' Closing the pop-up lets the next Quick tweet open one again.
            MainWindow().QuickTweetToolStripMenuItem.PerformClick()
            Assert.Single(Application.OpenForms.OfType(Of quickTweet)())
        End Using
    End Sub
End Class
