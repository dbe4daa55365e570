''' <summary>
''' Keeps an ordered list of strings that can be written to a file and read back. Save writes each
''' entry followed by CR LF, and Load splits the text on CR LF and adds each non-empty line. Because
''' Load appends, loading into a non-empty list keeps the old entries, and empty strings do not
''' survive a round trip.
''' </summary>
Public Class TextListClass

    Public TextList As New List(Of String)

    Private Const CRLF As String = vbCr & vbLf


    Public Sub Add(ByVal Text As String)
        TextList.Add(Text)
    End Sub


    Public Sub Delete(ByVal text As String)

    End Sub


    Public Sub Save(ByVal Filename As String)
        Dim buffer As String = ""

        For Each line As String In TextList
            buffer = buffer & Encode(line) & CRLF
        Next
        IO.File.WriteAllText(Filename, buffer)
    End Sub


    Public Sub Load(ByVal Filename As String)
        Dim buffer As String = ""
        Dim CRLFPOS As Integer = 0
        Dim line As String = ""

        If IO.File.Exists(Filename) Then
            buffer = IO.File.ReadAllText(Filename)

            While buffer.Length > 0

                CRLFPOS = buffer.IndexOf(CRLF)
                ' Text after the last CR LF gets one appended, so it is still read as a final line
                ' instead of being lost.
                If CRLFPOS < 0 Then
                    buffer = buffer & CRLF
                    CRLFPOS = buffer.Length - 2
                End If
                line = buffer.Substring(0, CRLFPOS)

                If line.Length > 0 Then Add(line)

                buffer = buffer.Substring(CRLFPOS + 2)

            End While

        End If
    End Sub


    Private Function Encode(ByVal Text As String) As String

        Encode = Text

    End Function

    Private Function Decode(ByVal Text As String) As String

        Decode = Text

    End Function


End Class
