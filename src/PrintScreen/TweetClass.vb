''' <summary>
''' Holds one tweet's author, post time, text and favorite flag, plus credentials.
''' </summary>
Friend Class TweetClass
    Friend Credentials As New TwitterCredentialsClass
    Friend Tweeter As String
    Friend PostDate As Date
    Friend Text As String
    Friend IsFavorited As Boolean = False
End Class
