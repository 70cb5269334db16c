' Lets the user edit two settings. Start-minimized is saved as XML in a Twittyzen folder under the
' roaming application data folder, and run-at-login is saved as a Twittyzen value under the
' current user's Run registry key. Load copies both into the checkboxes, Apply writes both from
' them and closes, and Cancel closes without writing anything.
Imports Microsoft.Win32
Imports System.Windows.Forms.SystemInformation

Public Class settingsWindow
    ''' <summary>
    ''' Opened writable because Apply sets or deletes the value, and made when it doesn't exist yet.
    ''' </summary>
    Dim autorunKey As Microsoft.Win32.RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
    Dim Configs As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Twittyzen"
    Dim appConfig As String = Configs + "\config.xml"

    Private Sub settingsWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no config file, the minimized checkbox keeps its designer default.
        If IO.File.Exists(appConfig) Then

            Dim file As System.IO.StreamReader = New System.IO.StreamReader(appConfig)
            Try
                Dim xml As New Xml.Serialization.XmlSerializer(GetType(appConfiguration))
                Dim config As appConfiguration = CType(xml.Deserialize(file), appConfiguration)
                checkBoxMinimized.Checked = config.startMinimized
            Finally
                file.Close()
            End Try

        End If

        ' The box is checked only when the stored path exactly matches this executable's path, so
        ' an entry that points at another copy shows as unchecked.
        If autorunKey.GetValue("Twittyzen", "") = Application.ExecutablePath Then
            checkBoxRunAtLogin.Checked = True
        Else
            checkBoxRunAtLogin.Checked = False
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        If checkBoxRunAtLogin.Checked Then
            autorunKey.SetValue("Twittyzen", Application.ExecutablePath)
            autorunKey.Flush()
        Else
            ' Passing False means no error is raised when the value was never set.
            autorunKey.DeleteValue("Twittyzen", False)
            autorunKey.Flush()
        End If

        Dim xml As Xml.Serialization.XmlSerializer
        Dim config As New appConfiguration
        If checkBoxMinimized.Checked Then
            config.startMinimized = True
        ElseIf Not checkBoxMinimized.Checked Then
            config.startMinimized = False
        End If

        xml = New Xml.Serialization.XmlSerializer(GetType(appConfiguration))
        ' This overwrites config.xml, and the Twittyzen folder must already exist for the writer
        ' to open the file.
        Dim file As System.IO.StreamWriter = New System.IO.StreamWriter(appConfig)
        xml.Serialize(file, config)
        file.Close()

        Me.Close()
    End Sub

    ''' <summary>
    ''' The root element is named configuration and holds one startMinimized element set to true or
    ''' false.
    ''' </summary>
    <System.Xml.Serialization.XmlRootAttribute("configuration")> _
    Public Structure appConfiguration
        Public startMinimized As Boolean
    End Structure

End Class
