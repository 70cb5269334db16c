<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mainWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mainWindow))
        Me.txtBoxUser = New System.Windows.Forms.TextBox
        Me.txtBoxPass = New System.Windows.Forms.TextBox
        Me.btnTweet = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtBoxTweetContent = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblChars = New System.Windows.Forms.Label
        Me.btnAbout = New System.Windows.Forms.Button
        Me.trayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.trayMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.QuickTweetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.RestoreTweettyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.InformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutTweettyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CloseTweettyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.checkBoxRememberData = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.trayMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtBoxUser
        '
        Me.txtBoxUser.Location = New System.Drawing.Point(77, 12)
        Me.txtBoxUser.Name = "txtBoxUser"
        Me.txtBoxUser.Size = New System.Drawing.Size(193, 22)
        Me.txtBoxUser.TabIndex = 0
        '
        'txtBoxPass
        '
        Me.txtBoxPass.Location = New System.Drawing.Point(77, 40)
        Me.txtBoxPass.Name = "txtBoxPass"
        Me.txtBoxPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtBoxPass.Size = New System.Drawing.Size(193, 22)
        Me.txtBoxPass.TabIndex = 1
        Me.txtBoxPass.UseSystemPasswordChar = True
        '
        'btnTweet
        '
        Me.btnTweet.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnTweet.Image = CType(resources.GetObject("btnTweet.Image"), System.Drawing.Image)
        Me.btnTweet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTweet.Location = New System.Drawing.Point(12, 68)
        Me.btnTweet.Name = "btnTweet"
        Me.btnTweet.Size = New System.Drawing.Size(258, 25)
        Me.btnTweet.TabIndex = 2
        Me.btnTweet.Text = "Tweet me now!"
        Me.btnTweet.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Login:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Password:"
        '
        'txtBoxTweetContent
        '
        Me.txtBoxTweetContent.BackColor = System.Drawing.Color.Ivory
        Me.txtBoxTweetContent.Font = New System.Drawing.Font("Comic Sans MS", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtBoxTweetContent.Location = New System.Drawing.Point(12, 177)
        Me.txtBoxTweetContent.Multiline = True
        Me.txtBoxTweetContent.Name = "txtBoxTweetContent"
        Me.txtBoxTweetContent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBoxTweetContent.Size = New System.Drawing.Size(255, 62)
        Me.txtBoxTweetContent.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 161)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Content of your tweet:"
        '
        'lblChars
        '
        Me.lblChars.AutoSize = True
        Me.lblChars.Location = New System.Drawing.Point(9, 250)
        Me.lblChars.Name = "lblChars"
        Me.lblChars.Size = New System.Drawing.Size(96, 13)
        Me.lblChars.TabIndex = 7
        Me.lblChars.Text = "x characters left..."
        '
        'btnAbout
        '
        Me.btnAbout.Image = CType(resources.GetObject("btnAbout.Image"), System.Drawing.Image)
        Me.btnAbout.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbout.Location = New System.Drawing.Point(192, 245)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(75, 23)
        Me.btnAbout.TabIndex = 9
        Me.btnAbout.Text = "About"
        Me.btnAbout.UseVisualStyleBackColor = True
        '
        'trayIcon
        '
        Me.trayIcon.ContextMenuStrip = Me.trayMenu
        Me.trayIcon.Icon = CType(resources.GetObject("trayIcon.Icon"), System.Drawing.Icon)
        Me.trayIcon.Text = "Twittyzen"
        Me.trayIcon.Visible = True
        '
        'trayMenu
        '
        Me.trayMenu.BackgroundImage = CType(resources.GetObject("trayMenu.BackgroundImage"), System.Drawing.Image)
        Me.trayMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.trayMenu.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.trayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickTweetToolStripMenuItem, Me.ToolStripSeparator3, Me.RestoreTweettyToolStripMenuItem, Me.HideToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.ToolStripSeparator2, Me.InformationToolStripMenuItem, Me.ToolStripSeparator1, Me.CloseTweettyToolStripMenuItem})
        Me.trayMenu.Name = "trayMenu"
        Me.trayMenu.Size = New System.Drawing.Size(144, 154)
        '
        'QuickTweetToolStripMenuItem
        '
        Me.QuickTweetToolStripMenuItem.Image = CType(resources.GetObject("QuickTweetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.QuickTweetToolStripMenuItem.Name = "QuickTweetToolStripMenuItem"
        Me.QuickTweetToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.QuickTweetToolStripMenuItem.Text = "Quick tweet"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(140, 6)
        '
        'RestoreTweettyToolStripMenuItem
        '
        Me.RestoreTweettyToolStripMenuItem.Image = CType(resources.GetObject("RestoreTweettyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RestoreTweettyToolStripMenuItem.Name = "RestoreTweettyToolStripMenuItem"
        Me.RestoreTweettyToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.RestoreTweettyToolStripMenuItem.Text = "Restore"
        '
        'HideToolStripMenuItem
        '
        Me.HideToolStripMenuItem.Image = CType(resources.GetObject("HideToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HideToolStripMenuItem.Name = "HideToolStripMenuItem"
        Me.HideToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.HideToolStripMenuItem.Text = "Hide"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Image = CType(resources.GetObject("SettingsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(140, 6)
        '
        'InformationToolStripMenuItem
        '
        Me.InformationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.AboutTweettyToolStripMenuItem})
        Me.InformationToolStripMenuItem.Image = CType(resources.GetObject("InformationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InformationToolStripMenuItem.Name = "InformationToolStripMenuItem"
        Me.InformationToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.InformationToolStripMenuItem.Text = "Information"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Image = CType(resources.GetObject("HelpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutTweettyToolStripMenuItem
        '
        Me.AboutTweettyToolStripMenuItem.Image = CType(resources.GetObject("AboutTweettyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutTweettyToolStripMenuItem.Name = "AboutTweettyToolStripMenuItem"
        Me.AboutTweettyToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.AboutTweettyToolStripMenuItem.Text = "About Twittyzen"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(140, 6)
        '
        'CloseTweettyToolStripMenuItem
        '
        Me.CloseTweettyToolStripMenuItem.Image = CType(resources.GetObject("CloseTweettyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CloseTweettyToolStripMenuItem.Name = "CloseTweettyToolStripMenuItem"
        Me.CloseTweettyToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.CloseTweettyToolStripMenuItem.Text = "Close"
        '
        'checkBoxRememberData
        '
        Me.checkBoxRememberData.AutoSize = True
        Me.checkBoxRememberData.Location = New System.Drawing.Point(12, 99)
        Me.checkBoxRememberData.Name = "checkBoxRememberData"
        Me.checkBoxRememberData.Size = New System.Drawing.Size(203, 17)
        Me.checkBoxRememberData.TabIndex = 10
        Me.checkBoxRememberData.Text = "Remember my login and password"
        Me.checkBoxRememberData.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(255, 28)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "(If you don't select the checkbox, your login data will be remembered until you c" & _
            "lose the application)"
        '
        'mainWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(279, 272)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.checkBoxRememberData)
        Me.Controls.Add(Me.txtBoxPass)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtBoxTweetContent)
        Me.Controls.Add(Me.lblChars)
        Me.Controls.Add(Me.btnAbout)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtBoxUser)
        Me.Controls.Add(Me.btnTweet)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "mainWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Twittyzen"
        Me.trayMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtBoxUser As System.Windows.Forms.TextBox
    Friend WithEvents txtBoxPass As System.Windows.Forms.TextBox
    Friend WithEvents btnTweet As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBoxTweetContent As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblChars As System.Windows.Forms.Label
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents trayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents trayMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CloseTweettyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreTweettyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutTweettyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuickTweetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents checkBoxRememberData As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
