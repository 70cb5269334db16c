' Stand-in for the Twitter service, which can't be reached from here. It listens on loopback at the
' address in TWITTER_URL (by default http://127.0.0.1:8089/) and knows the accounts given on its
' command line as user:password. A status update from a known account with the right password is
' printed as "user: text"; any other login is refused with 401.
Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web

Module Program
    ReadOnly accounts As New Dictionary(Of String, String)

    Sub Main(ByVal args As String())
        For Each account As String In args
            Dim parts As String() = account.Split(New Char() {":"c}, 2)
            accounts(parts(0)) = parts(1)
        Next

        Dim address As String = Environment.GetEnvironmentVariable("TWITTER_URL")
        If String.IsNullOrEmpty(address) Then address = "http://127.0.0.1:8089/"
        Dim listener As New HttpListener()
        listener.Prefixes.Add(address)
        listener.Start()
        Console.WriteLine("Listening on " & address)

        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim code As Integer = 200
            Dim answer As String = "OK"
            Dim user As String = Nothing
            If context.Request.HttpMethod <> "POST" OrElse context.Request.Url.AbsolutePath <> "/statuses/update" Then
                code = 404
                answer = "Not found."
            ElseIf Not LoginIsKnown(context.Request.Headers("Authorization"), user) Then
                code = 401
                answer = "Could not authenticate you: wrong login or password."
            Else
                Dim body As String = New StreamReader(context.Request.InputStream).ReadToEnd()
                Dim text As String = HttpUtility.ParseQueryString(body)("status")
                Console.WriteLine(user & ": " & text)
            End If
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(answer)
            context.Response.StatusCode = code
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    ''' <summary>
    ''' True when the HTTP Basic header names a known account with its password; user is then set.
    ''' </summary>
    Private Function LoginIsKnown(ByVal header As String, ByRef user As String) As Boolean
        If header Is Nothing OrElse Not header.StartsWith("Basic ") Then Return False
        Dim login As String() = Encoding.UTF8.GetString(Convert.FromBase64String(header.Substring(6))).Split(New Char() {":"c}, 2)
        If login.Length < 2 OrElse Not accounts.ContainsKey(login(0)) OrElse accounts(login(0)) <> login(1) Then Return False
        user = login(0)
        Return True
    End Function
End Module
