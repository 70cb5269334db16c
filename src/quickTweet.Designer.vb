<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class quickTweet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(quickTweet))
        Me.txtBoxQuick = New System.Windows.Forms.TextBox
        Me.btnQuickSend = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtBoxQuick
        '
        Me.txtBoxQuick.Location = New System.Drawing.Point(12, 12)
        Me.txtBoxQuick.Name = "txtBoxQuick"
        Me.txtBoxQuick.Size = New System.Drawing.Size(196, 22)
        Me.txtBoxQuick.TabIndex = 0
        '
        'btnQuickSend
        '
        Me.btnQuickSend.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnQuickSend.Image = CType(resources.GetObject("btnQuickSend.Image"), System.Drawing.Image)
        Me.btnQuickSend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnQuickSend.Location = New System.Drawing.Point(214, 7)
        Me.btnQuickSend.Name = "btnQuickSend"
        Me.btnQuickSend.Size = New System.Drawing.Size(75, 29)
        Me.btnQuickSend.TabIndex = 1
        Me.btnQuickSend.Text = "Tweet!"
        Me.btnQuickSend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnQuickSend.UseVisualStyleBackColor = True
        '
        'quickTweet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(301, 48)
        Me.Controls.Add(Me.btnQuickSend)
        Me.Controls.Add(Me.txtBoxQuick)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "quickTweet"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Quick Tweet"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtBoxQuick As System.Windows.Forms.TextBox
    Friend WithEvents btnQuickSend As System.Windows.Forms.Button
End Class
