' Stand-in for the Twitterizer.Framework library, which no package registry serves: only the
' members that Twittyzen calls. Update posts the status over HTTP to the Twitter stand-in service
' (stubs/TwitterService) at the address in TWITTER_URL, by default http://127.0.0.1:8089/.
Imports System.Collections.Specialized
Imports System.IO
Imports System.Net
Imports System.Text

Public Class Twitter
    Private ReadOnly statusMethods As StatusMethods

    Public Sub New(ByVal userName As String, ByVal password As String)
        statusMethods = New StatusMethods(userName, password)
    End Sub

    Public ReadOnly Property Status() As StatusMethods
        Get
            Return statusMethods
        End Get
    End Property
End Class

Public Class StatusMethods
    Private ReadOnly userName As String
    Private ReadOnly password As String

    Friend Sub New(ByVal userName As String, ByVal password As String)
        Me.userName = userName
        Me.password = password
    End Sub

    ''' <summary>
    ''' Posts the text as the account's new status, with the login as HTTP Basic authentication.
    ''' A refused login or a failed request throws, with the service's reason in the Message.
    ''' </summary>
    Public Sub Update(ByVal text As String)
        Dim address As String = Environment.GetEnvironmentVariable("TWITTER_URL")
        If String.IsNullOrEmpty(address) Then address = "http://127.0.0.1:8089/"

        Using client As New WebClient()
            Dim login As Byte() = Encoding.UTF8.GetBytes(userName & ":" & password)
            client.Headers(HttpRequestHeader.Authorization) = "Basic " & Convert.ToBase64String(login)
            Try
                client.UploadValues(address & "statuses/update", New NameValueCollection From {{"status", text}})
            Catch ex As WebException
                Dim reason As String = ex.Message
                If ex.Response IsNot Nothing Then
                    Using reader As New StreamReader(ex.Response.GetResponseStream())
                        reason = reader.ReadToEnd()
                    End Using
                End If
                Throw New Exception("The status was not updated: " & reason, ex)
            End Try
        End Using
    End Sub
End Class
