''' <summary>
''' Opens a new black-out bar or text form on request and keeps each opened form in a list. Any
''' other value opens nothing.
''' </summary>
Friend Class MultipleWindowClass
    Friend Enum WindowType
        BlackOut = 1
        [Text] = 2
    End Enum

    Dim WindowList As List(Of Form)

    Sub New()
        WindowList = New List(Of Form)
    End Sub

    Friend Sub CreateNewWindow(ByVal Window As WindowType)
        Dim Win As Form
        Select Case Window
            Case WindowType.BlackOut
                Win = New frmBlackOutBar
                Win.Show()
                WindowList.Add(Win)

            Case WindowType.Text
                Win = New frmText
                Win.Show()
                WindowList.Add(Win)

        End Select

    End Sub
End Class
