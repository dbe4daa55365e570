''' <summary>
''' Holds one command-line option: the switch text to match, whether it was found, and any value
''' given after it.
''' </summary>
Friend Class OptionTypes

    Public CommandID As String = ""
    Public Enabled As Boolean = False
    Public Value As String = ""

End Class
