' Stand-in for the Clipboard members that PrintScreen calls, compiled into PrintScreen on Linux
' only, where Mono's clipboard gives no images. Images are read from, and the clipboard cleared
' on, the X clipboard through xclip (image/png); text goes on to the real Clipboard.
Imports System.IO
Imports System.Text

Friend Class Clipboard

    Friend Shared Function ContainsImage() As Boolean
        Return Encoding.ASCII.GetString(XClip("-selection clipboard -t TARGETS -o")).Contains("image/png")
    End Function

    Friend Shared Function GetImage() As Image
        Using Png As New MemoryStream(XClip("-selection clipboard -t image/png -o"))
            Using Picture As Image = Image.FromStream(Png)
                Return New Bitmap(Picture)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' xclip takes the clipboard with empty text, so no image stays on it.
    ''' </summary>
    Friend Shared Sub Clear()
        Using Run As Process = Process.Start(New ProcessStartInfo("xclip", "-selection clipboard -i") With {.UseShellExecute = False, .RedirectStandardInput = True})
            Run.StandardInput.Close()
            Run.WaitForExit()
        End Using
    End Sub

    Friend Shared Function GetText() As String
        Return System.Windows.Forms.Clipboard.GetText()
    End Function

    Friend Shared Sub SetText(ByVal Text As String)
        System.Windows.Forms.Clipboard.SetText(Text)
    End Sub

    Private Shared Function XClip(ByVal Arguments As String) As Byte()
        Using Run As Process = Process.Start(New ProcessStartInfo("xclip", Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Using Output As New MemoryStream
                Run.StandardOutput.BaseStream.CopyTo(Output)
                Run.WaitForExit()
                Return Output.ToArray
            End Using
        End Using
    End Function
End Class
