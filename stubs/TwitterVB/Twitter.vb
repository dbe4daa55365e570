' Stand-in for the TwitterVB client library, which no registry serves: only the members that
' PrintScreen calls. It talks to the stand-in server in stubs/TwitterServer, whose address comes
' from the environment variable TWITTERVB_SERVER (http://127.0.0.1:8765/ when unset).
Imports System.Net
Imports System.Text

Public Class Twitter
    Private Username As String = ""
    Private Password As String = ""
    Public ReadOnly StatusMethods As New TwitterStatusMethods(Me)

    ''' <summary>
    ''' True when the server knows the account; False when it refuses it or cannot be reached.
    ''' </summary>
    Public Shared Function VerifyCredentials(ByVal Username As String, ByVal Password As String) As Boolean
        Try
            Send("account/verify_credentials", Username, Password, "")
            Return True
        Catch ex As WebException
            Return False
        End Try
    End Function

    Public Sub AuthenticateAs(ByVal Username As String, ByVal Password As String)
        Me.Username = Username
        Me.Password = Password
    End Sub

    ''' <summary>
    ''' Posts Body with basic authentication; a refused request throws a WebException.
    ''' </summary>
    Friend Shared Function Send(ByVal Path As String, ByVal Username As String, ByVal Password As String, ByVal Body As String) As String
        Dim Server As String = Environment.GetEnvironmentVariable("TWITTERVB_SERVER")
        If String.IsNullOrEmpty(Server) Then Server = "http://127.0.0.1:8765/"
        Using Client As New WebClient
            Client.Encoding = Encoding.UTF8
            Client.Headers(HttpRequestHeader.Authorization) = "Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(Username & ":" & Password))
            Return Client.UploadString(Server.TrimEnd("/"c) & "/" & Path, Body)
        End Using
    End Function

    Friend Function SendAs(ByVal Path As String, ByVal Body As String) As String
        Return Send(Path, Username, Password, Body)
    End Function
End Class

Public Class TwitterStatusMethods
    Private ReadOnly Owner As Twitter

    Friend Sub New(ByVal Owner As Twitter)
        Me.Owner = Owner
    End Sub

    Public Sub Update(ByVal Text As String)
        Owner.SendAs("statuses/update", Text)
    End Sub
End Class
