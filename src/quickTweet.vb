' Posts one status update through the Twitterizer library, using the login and password held by
' the main window. The main window's setQtState is called once when the form is built and again
' when it closes, so every way of closing reaches it. Send checks the text and credentials, posts,
' and closes only after a successful update.
Imports Twitterizer.Framework

Public Class quickTweet
    Private mwInst As mainWindow
    Private msgContent As String
    Private user As String
    Private pass As String

    Public Sub New(ByVal mwTempInst As mainWindow)
        mwInst = mwTempInst
        InitializeComponent()
        mwInst.setQtState()
    End Sub

    Private Sub btnQuickSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuickSend.Click
        ' The client is created before any check, but nothing is sent until Status.Update runs.
        Dim t As New Twitter(mwInst.getUser(), mwInst.getPass())

        msgContent = txtBoxQuick.Text
        If msgContent = "" Or msgContent = Nothing Then
            MessageBox.Show("The message cannot be empty.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        user = mwInst.getUser()
        pass = mwInst.getPass()

        If user = "" Or pass = "" Then
            MessageBox.Show("Put your login and password in the main window first!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        ' Any failure in the update shows the exception text and leaves the form open with the
        ' message intact, so it can be sent again.
        Try
            t.Status.Update(msgContent)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try

        MessageBox.Show("Your Twitter feed has been successfully updated!", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Me.Close()
    End Sub

    Private Sub quickTweet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Places the form 400 pixels left of the right edge and 200 pixels above the bottom of the
        ' primary monitor, so on a 1920x1080 screen it sits at (1520, 880).
        Me.Location = New Point(System.Windows.Forms.SystemInformation.PrimaryMonitorSize.Width - 400, System.Windows.Forms.SystemInformation.PrimaryMonitorSize.Height - 200)
    End Sub

    Private Sub quickTweet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        mwInst.setQtState()
    End Sub
End Class
