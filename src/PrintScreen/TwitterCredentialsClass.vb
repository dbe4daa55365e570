''' <summary>
''' Holds a username and password with flags for verification and login state.
''' </summary>
Friend Class TwitterCredentialsClass
    Friend Username As String = ""
    Friend Password As String = ""
    Friend Verified As Boolean = False
    Friend LoggedIn As Boolean = False
End Class
