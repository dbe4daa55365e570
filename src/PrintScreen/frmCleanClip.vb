''' <summary>
''' On load, shows the clipboard text in a preview box. If that text is not empty, it is written
''' back to the clipboard with surrounding whitespace trimmed. A one-second timer then closes the
''' form. Line breaks replace "&lt;br /&gt;" tags only when HndlCRLF is true.
''' </summary>
Public Class frmCleanClip
    Dim HndlCRLF As Boolean = False
    Dim CRLF As String = vbCrLf

    Private Sub frmCleanClip_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strTemp As String = ""

        tmrDelay.Interval = 1000
        strTemp = Clipboard.GetText
        If HndlCRLF = True Then
            strTemp = strTemp.Replace("<br />", CRLF)
        End If

        txtClipPreview.Text = strTemp
        'Dont load a clip
        If strTemp <> "" Then
            Clipboard.SetText(strTemp.Trim)
            txtClipPreview.SelectAll()
            txtClipPreview.DeselectAll()
        End If

        tmrDelay.Enabled = True
    End Sub

    Private Sub tmrDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDelay.Tick
        Me.Close()
    End Sub
End Class
