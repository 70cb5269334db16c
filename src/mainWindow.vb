Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Class mainWindow

    Dim charNum As Integer = 0
    ''' <summary>
    ''' Starts at the full 140, which is shown on load before any text is typed.
    ''' </summary>
    Dim charsLeft As Integer = 140
    Dim Configs As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Twittyzen"
    Dim usrConfig As String = Configs + "\usrConfig.xml"
    Dim msgContent As String
    Dim user As String = ""
    Dim pass As String = ""
    Dim qtRunning As Boolean = False

    'Login data struct
    <XmlRoot("config")> _
    Public Structure lgnData
        Public user As String
        Public pass As String
    End Structure

    Private Sub mainWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' On first run the folder is only created and nothing is read, so the login fields start
        ' empty.
        If Not Directory.Exists(Configs) Then
            'Directory does not exist, create it
            Directory.CreateDirectory(Configs)
        Else
            'Directory exists, get config file(s)
            If File.Exists(usrConfig) Then
                'User data file exists, so read it in XML
                Dim reader As StreamReader = New StreamReader(usrConfig)
                Try
                    Dim cfgSerializer As XmlSerializer = New XmlSerializer(GetType(lgnData))
                    Dim lData As lgnData = CType(cfgSerializer.Deserialize(reader), lgnData)

                    'So now we have user and pass in lData.user and lData.pass; just copy them to their textboxes
                    Me.txtBoxUser.Text = lData.user
                    ' The stored password is protected, so it must pass through unprotectPass before
                    ' it reaches the textbox.
                    Me.txtBoxPass.Text = unprotectPass(lData.pass)
                    Me.checkBoxRememberData.Checked = True
                Finally
                    reader.Close()
                End Try
            End If

            If File.Exists(Configs + "\config.xml") Then
                'If this config file exists, check whether to start app minimized
                Dim reader As StreamReader = New StreamReader(Configs + "\config.xml")
                Try
                    Dim cfgSerializer As XmlSerializer = New XmlSerializer(GetType(settingsWindow.appConfiguration))
                    Dim mainCfg As settingsWindow.appConfiguration = CType(cfgSerializer.Deserialize(reader), settingsWindow.appConfiguration)

                    ' Close, run once the window is first shown, goes through mainWindow_FormClosing,
                    ' which cancels it and hides the window instead of disposing it.
                    If mainCfg.startMinimized Then
                        'Hide main window and show tray icon only
                        AddHandler Me.Shown, AddressOf Me.Close
                    End If
                Finally
                    reader.Close()
                End Try
            End If
        End If

        'Display quantity of characters left
        lblChars.Text = "There are " & charsLeft & " characters left"

    End Sub

    Private Sub btnTweet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTweet.Click
        'Set global variables msgContent, user, pass
        Me.msgContent = Me.txtBoxTweetContent.Text
        Me.user = Me.txtBoxUser.Text
        Me.pass = Me.txtBoxPass.Text

        If Me.txtBoxUser.Text = "" Or Me.txtBoxPass.Text = "" Or Me.txtBoxTweetContent.Text = "" Then
            System.Windows.Forms.MessageBox.Show("You didn't fill all needed fields", _
                                                "Error", _
                                                MessageBoxButtons.OK, _
                                                MessageBoxIcon.Error, _
                                                MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        'TWIT HO!
        Dim twiterroo As New Twitterizer.Framework.Twitter(Me.user, Me.pass)

        Try
            twiterroo.Status.Update(Me.msgContent)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message, _
                                                "Error", _
                                                MessageBoxButtons.OK, _
                                                MessageBoxIcon.Error, _
                                                MessageBoxDefaultButton.Button1)
            ' On any failure the login fields are cleared but the message text is kept for another
            ' try.
            txtBoxUser.Text = ""
            txtBoxPass.Text = ""
            Exit Sub
        End Try

        System.Windows.Forms.MessageBox.Show("Your Twitter feed has been successfully updated!", _
                                             "Success", _
                                             MessageBoxButtons.OK, _
                                             MessageBoxIcon.Information, _
                                             MessageBoxDefaultButton.Button1)

        'Clear Tweet content textbox
        txtBoxTweetContent.Text = ""
    End Sub

    Private Sub txtBoxTweetContent_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBoxTweetContent.TextChanged
        charNum = txtBoxTweetContent.TextLength
        ' Setting Text below fires this handler again with 140 characters, and that inner call
        ' updates the label. Pasting 150 characters leaves 140 kept and "0 characters left". A
        ' message is never kept longer than 140.
        If charNum > 140 Then
            MessageBox.Show("Tweet cannot be longer than 140 characters", _
                            "Too long, mate...", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning, _
                            MessageBoxDefaultButton.Button1)
            txtBoxTweetContent.Text = txtBoxTweetContent.Text.Substring(0, 140)
        End If
        charsLeft = 140 - charNum
        lblChars.Text = "There are " & charsLeft & " characters left"
    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        aboutWindow.ShowDialog()
    End Sub

    Private Sub RestoreTweettyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreTweettyToolStripMenuItem.Click
        ' Passes Nothing as the mouse arguments, which the double-click handler never reads.
        trayIcon_MouseDoubleClick(sender, Nothing)
    End Sub

    Private Sub QuickTweetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickTweetToolStripMenuItem.Click
        ' qtRunning stops a second quick-tweet window from opening. setQtState toggles rather than
        ' sets, so each open must be matched by exactly one call on close.
        If qtRunning = False Then
            Dim qTweet As New quickTweet(Me)
            qTweet.Show()
        End If
    End Sub

    Private Sub trayIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trayIcon.MouseDoubleClick
        restoreFromTray()
    End Sub

    Private Sub HideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideToolStripMenuItem.Click
        closeToTray()
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        settingsWindow.ShowDialog()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        MessageBox.Show("Not implemented... yet!", "Be patient", MessageBoxButtons.OK)
    End Sub

    Private Sub AboutTweettyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutTweettyToolStripMenuItem.Click
        btnAbout_Click(sender, e)
    End Sub

    Private Sub CloseTweettyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseTweettyToolStripMenuItem.Click
        manipulateConfig()
        Me.Close()

        ' Mono's NotifyIcon is not disposed with the form's components, and one left to its
        ' finalizer stops the process from ending.
        trayIcon.Dispose()
        Application.Exit()
    End Sub

    ''' <summary>
    ''' A close from the application's exit (tray Close) or from Windows shutting down or logging off
    ''' goes through; every other close request is cancelled and turned into hiding to the tray. Login
    ''' data is saved or deleted on each attempt, so this runs on every hide by close.
    ''' </summary>
    Private Sub mainWindow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        manipulateConfig()
        If e.CloseReason = CloseReason.ApplicationExitCall Or e.CloseReason = CloseReason.WindowsShutDown Then Exit Sub
        closeToTray()
        e.Cancel = True
    End Sub

    Private Sub closeToTray()
        ' Don't show in the task bar.
        Me.ShowInTaskbar = False
        Me.Visible = False
    End Sub

    Private Sub restoreFromTray()
        ' Show in the task bar.
        Me.ShowInTaskbar = True
        Me.Visible = True

        ' Restore the window.
        Me.Show()
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Checked with both fields filled rewrites usrConfig.xml. Checked with either field empty
    ''' leaves any existing file untouched. Unchecked deletes the file.
    ''' </summary>
    Private Sub manipulateConfig()
        If checkBoxRememberData.Checked Then
            If txtBoxUser.Text = "" Or txtBoxPass.Text = "" Then Exit Sub
            'Remember user data!
            Dim lgd As New lgnData
            lgd.user = txtBoxUser.Text
            lgd.pass = protectPass(txtBoxPass.Text)

            Dim cfgSerializer As XmlSerializer = New XmlSerializer(GetType(lgnData))
            Dim cfgWriter As StreamWriter = New StreamWriter(usrConfig)

            cfgSerializer.Serialize(cfgWriter, lgd)
            cfgWriter.Close()
        Else
            If File.Exists(usrConfig) Then
                'Delete user data!
                File.Delete(usrConfig)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The DPAPI CurrentUser scope means only the same Windows account can unprotect the value.
    ''' Base64 keeps the bytes storable as XML text.
    ''' </summary>
    Private Shared Function protectPass(ByVal plain As String) As String
        Dim data As Byte() = Encoding.UTF8.GetBytes(plain)
        Return Convert.ToBase64String(ProtectedData.Protect(data, Nothing, DataProtectionScope.CurrentUser))
    End Function

    ''' <summary>
    ''' Returns the input unchanged when it is empty, not Base64, or cannot be unprotected by this
    ''' account. Such a value is then used as the password as is.
    ''' </summary>
    Private Shared Function unprotectPass(ByVal stored As String) As String
        If String.IsNullOrEmpty(stored) Then Return stored
        Try
            Dim data As Byte() = ProtectedData.Unprotect(Convert.FromBase64String(stored), Nothing, DataProtectionScope.CurrentUser)
            Return Encoding.UTF8.GetString(data)
        Catch ex As FormatException
            Return stored
        Catch ex As CryptographicException
            Return stored
        End Try
    End Function

    ' Needed for QuickTweet()
    Public Function getUser() As String
        ' Reads the current textbox, not the values stored by the last post.
        user = txtBoxUser.Text
        Return user
    End Function

    Public Function getPass() As String
        pass = txtBoxPass.Text
        Return pass
    End Function

    ''' <summary>
    ''' Flips qtRunning. Two calls in a row leave the state unchanged.
    ''' </summary>
    Public Sub setQtState()
        If qtRunning Then
            qtRunning = False
        Else
            qtRunning = True
        End If
    End Sub
    
End Class
