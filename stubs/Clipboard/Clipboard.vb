' Stand-in for the Clipboard members that PrintScreen calls, compiled into PrintScreen on Linux
' only, where Mono's clipboard gives no images. Images are read from, and text and the cleared
' clipboard put on, the X clipboard through xclip (image/png); text is read from the real Clipboard.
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
        SetText("")
    End Sub

    Friend Shared Function GetText() As String
        Return System.Windows.Forms.Clipboard.GetText()
    End Function

    ''' <summary>
    ''' xclip holds the text, so the program owns no clipboard that it would have to answer itself.
    ''' </summary>
    Friend Shared Sub SetText(ByVal Text As String)
        Using Run As Process = Process.Start(New ProcessStartInfo("xclip", "-selection clipboard -i") With {.UseShellExecute = False, .RedirectStandardInput = True})
            Run.StandardInput.Write(Text)
            Run.StandardInput.Close()
            Run.WaitForExit()
        End Using
    End Sub

    Private Shared Function XClip(ByVal Arguments As String) As Byte()
        Using Run As Process = Process.Start(New ProcessStartInfo("xclip", Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Using Output As New MemoryStream
                Dim Reading As Task = Run.StandardOutput.BaseStream.CopyToAsync(Output)
                ' xclip asks the program itself when it owns the clipboard (a text box's copy): its
                ' window thread answers meanwhile.
                Do Until Reading.Wait(10)
                    Application.DoEvents()
                Loop
                Run.WaitForExit()
                Return Output.ToArray
            End Using
        End Using
    End Function
End Class
