' Stand-in for the Twitter and TwitPic servers, which cannot be had here.
' TwitterServer.exe PORT USER:PASSWORD... listens on 127.0.0.1 only. It checks the accounts given on
' its command line, prints each status it accepts, and takes TwitPic uploads, storing
' the image bytes unchanged in the folder "media" under the current directory.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

Module TwitterServer
    Private ReadOnly Latin1 As Encoding = Encoding.GetEncoding("iso-8859-1")
    Private ReadOnly Accounts As New Dictionary(Of String, String)
    Private Address As String = ""

    Sub Main(ByVal Args As String())
        Address = "http://127.0.0.1:" & Args(0) & "/"
        For Each Account As String In Args.Skip(1)
            Dim Colon As Integer = Account.IndexOf(":"c)
            Accounts(Account.Substring(0, Colon)) = Account.Substring(Colon + 1)
        Next
        Directory.CreateDirectory("media")
        Dim Listener As New HttpListener
        Listener.Prefixes.Add(Address)
        Listener.Start()
        Console.WriteLine("listening on " & Address)
        Do
            Dim Context As HttpListenerContext = Listener.GetContext()
            Try
                Answer(Context)
            Catch ex As Exception
                Console.WriteLine("error: " & ex.Message)
                Context.Response.StatusCode = 500
            End Try
            Context.Response.Close()
        Loop
    End Sub

    Private Sub Answer(ByVal Context As HttpListenerContext)
        Dim Request As HttpListenerRequest = Context.Request
        Dim Body As Byte()
        Using Buffer As New MemoryStream
            Request.InputStream.CopyTo(Buffer)
            Body = Buffer.ToArray
        End Using
        Dim Path As String = Request.Url.AbsolutePath
        If Path = "/api/uploadAndPost" Then
            Reply(Context, 200, Upload(Request.ContentType, Latin1.GetString(Body)))
        ElseIf Path.StartsWith("/media/") Then
            Dim Stored As String = IO.Path.Combine("media", IO.Path.GetFileName(Path))
            If File.Exists(Stored) Then Reply(Context, 200, File.ReadAllBytes(Stored)) Else Reply(Context, 404, "")
        Else
            Dim User As String = BasicUser(Request.Headers("Authorization"))
            If User Is Nothing Then
                Reply(Context, 401, "wrong credentials")
            ElseIf Path = "/account/verify_credentials" Then
                ' The reply is the bare user name as plain text, unlike the Twitter API, which
                ' returns a full user object.
                Reply(Context, 200, User)
            ElseIf Path = "/statuses/update" Then
                ' The whole request body is taken as the status text, unlike the Twitter API,
                ' which reads the text from a status parameter.
                Post(User, Encoding.UTF8.GetString(Body))
                Reply(Context, 200, "ok")
            Else
                Reply(Context, 404, "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The user named by a basic Authorization header, or Nothing when the account is unknown.
    ''' </summary>
    Private Function BasicUser(ByVal Header As String) As String
        If Header Is Nothing OrElse Not Header.StartsWith("Basic ") Then Return Nothing
        Dim Pair As String = Encoding.UTF8.GetString(Convert.FromBase64String(Header.Substring(6)))
        Dim Colon As Integer = Pair.IndexOf(":"c)
        If Colon < 0 Then Return Nothing
        Return If(Known(Pair.Substring(0, Colon), Pair.Substring(Colon + 1)), Pair.Substring(0, Colon), Nothing)
    End Function

    Private Function Known(ByVal User As String, ByVal Password As String) As Boolean
        Return Accounts.ContainsKey(User) AndAlso Accounts(User) = Password
    End Function

    Private Sub Post(ByVal User As String, ByVal Text As String)
        Console.WriteLine("status " & User & ": " & Text)
    End Sub

    ''' <summary>
    ''' Takes a multipart upload (media, username, password, optional message) whose lines end with
    ''' either CRLF or LF, as the sender's platform writes them.
    ''' </summary>
    Private Function Upload(ByVal ContentType As String, ByVal Body As String) As String
        Dim Boundary As String = "--" & ContentType.Substring(ContentType.IndexOf("boundary=") + 9)
        Dim Fields As New Dictionary(Of String, String)
        Dim MediaName As String = ""
        For Each Part As String In Body.Split(New String() {Boundary}, StringSplitOptions.None)
            Dim NewLine As String = If(Part.StartsWith(vbCrLf), vbCrLf, vbLf)
            Dim HeaderEnd As Integer = Part.IndexOf(NewLine & NewLine)
            If Part.StartsWith("--") OrElse HeaderEnd < 0 Then Continue For
            Dim Headers As String = Part.Substring(0, HeaderEnd)
            Dim Value As String = Part.Substring(HeaderEnd + 2 * NewLine.Length)
            If Value.EndsWith(NewLine) Then Value = Value.Substring(0, Value.Length - NewLine.Length)
            Dim Name As String = Regex.Match(Headers, "name=""([^""]*)""").Groups(1).Value
            Fields(Name) = Value
            If Name = "media" Then MediaName = Regex.Match(Headers, "filename=""([^""]*)""").Groups(1).Value
        Next
        If Not (Fields.ContainsKey("media") AndAlso Fields.ContainsKey("username") AndAlso Fields.ContainsKey("password")) Then
            Return "<rsp status=""fail""><err code=""1002"" msg=""Image not found"" /></rsp>"
        End If
        If Not Known(Fields("username"), Fields("password")) Then
            Return "<rsp status=""fail""><err code=""1001"" msg=""Invalid twitter username or password"" /></rsp>"
        End If
        Dim MediaId As String = Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim Stored As String = MediaId & IO.Path.GetExtension(MediaName.Replace("\"c, "/"c))
        File.WriteAllBytes(IO.Path.Combine("media", Stored), Latin1.GetBytes(Fields("media")))
        Dim MediaUrl As String = Address & "media/" & Stored
        Dim Message As String = ""
        If Fields.ContainsKey("message") Then Message = Fields("message") & " "
        Post(Fields("username"), Message & MediaUrl)
        Return "<rsp status=""ok""><mediaid>" & MediaId & "</mediaid><mediaurl>" & MediaUrl & "</mediaurl></rsp>"
    End Function

    Private Sub Reply(ByVal Context As HttpListenerContext, ByVal Status As Integer, ByVal Text As String)
        Reply(Context, Status, Encoding.UTF8.GetBytes(Text))
    End Sub

    Private Sub Reply(ByVal Context As HttpListenerContext, ByVal Status As Integer, ByVal Data As Byte())
        Context.Response.StatusCode = Status
        Context.Response.OutputStream.Write(Data, 0, Data.Length)
    End Sub
End Module
