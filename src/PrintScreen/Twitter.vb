' A form for posting a short message to Twitter, either as text only or with the most recently
' captured image uploaded over a hand-built multipart POST. Pressing Enter disables the text box,
' sends, and then either clears the box for the next message or closes the form. Escape does the
' same without sending. Whether the text box is enabled is shared by StopTwitter, StartTwitter and
' UpdateDisplay. While the watch checkbox is checked, UpdateDisplay keeps the box disabled. The
' image path comes from PreviousWindow and depends on whether ClipTheBoardOn is set.
Imports System.Xml
Imports System.IO
Imports TwitterVB.Twitter
Imports System.Net

Public Class Twitter

    Private FormAppSettings As AppSettingsClass
    Private WatchDirectory As String = ""

    Private Sub Twitter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The photo option is available only when ExpiredMilk.ThisIsATrialVersion returns False.
        cbPhoto.Enabled = Not ExpiredMilk.ThisIsATrialVersion()
        Me.Icon = frmPrintScreen.Icon
        DrawLength()
        cbWatch.Enabled = False
        Me.Text = "Tweet This..."

    End Sub

    Friend Sub Display(ByVal AppSettings As AppSettingsClass)
        FormAppSettings = AppSettings
        Me.Show()
    End Sub

    Private Sub txtTweet_KeyPress(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTweet.KeyPress
        'KeyChar will be the letter pressed.
        Select Case e.KeyChar
            ' The main form's ctxTweet item is disabled while SendTweet runs, because StopTwitter
            ' calls DoEvents and so other UI events can be handled during the send.
            Case ControlChars.Cr
                StopTwitter()
                frmPrintScreen.ctxTweet.Enabled = False
                SendTweet()
                frmPrintScreen.ctxTweet.Enabled = True
                ' StopTwitter left the text box disabled, so UpdateDisplay re-enables it unless
                ' the watch box is checked.
                If (cbStayOpen.Checked) Then
                    UpdateDisplay()
                    txtTweet.Text = vbNullString
                Else
                    Me.Close()
                End If
            ' Escape (character 27) clears or closes exactly like Enter but sends nothing.
            Case ChrW(Keys.Escape)
                If (cbStayOpen.Checked) Then
                    UpdateDisplay()
                    txtTweet.Text = ""
                Else
                    Me.Close()
                End If
        End Select
    End Sub

    Private Sub SendTweet()
        Dim Filename As String = ""

        ' The clipboard capture path is used when ClipTheBoardOn is set; otherwise the last window
        ' capture is used.
        If (PreviousWindow.ClipTheBoardOn) Then
            Filename = PreviousWindow.ImageFilenameClip
        Else
            Filename = PreviousWindow.ImageFilename
        End If

        ' If the photo box is unchecked or the file is missing, the code falls through to a
        ' text-only status update.
        If cbPhoto.Checked And File.Exists(Filename) Then
            PictSend(Filename, txtTweet.Text)
        Else
            ' When not logged in, credentials are verified first and LoggedIn is set only after
            ' AuthenticateAs. A failed verification shows a message and posts nothing, and
            ' LoggedIn stays False, so the next send verifies again.
            If (Not AppSettings.TweetUser.Credentials.LoggedIn) Then
                If (VerifyCredentials(AppSettings.TweetUser.Credentials.Username, _
                    AppSettings.TweetUser.Credentials.Password)) Then
                    AppSettings.TweetUser.Credentials.Verified = True
                Else
                    MsgBox("Wrong Login Credentials")
                    AppSettings.TweetUser.Credentials.Verified = False
                End If
                If (AppSettings.TweetUser.Credentials.Verified) Then
                    twii.AuthenticateAs(AppSettings.TweetUser.Credentials.Username, _
                     AppSettings.TweetUser.Credentials.Password)
                    AppSettings.TweetUser.Credentials.LoggedIn = True
                End If
                If (AppSettings.TweetUser.Credentials.LoggedIn) Then
                    twii.StatusMethods.Update(txtTweet.Text)
                End If
            Else
                ' Once logged in, the status is posted directly, and any failure is reported only
                ' by a message box.
                Try
                    twii.StatusMethods.Update(txtTweet.Text)
                Catch ex As Exception
                    MsgBox("Tweet Error ")
                End Try
            End If

        End If
    End Sub

    ''' <summary>
    ''' Uploads the image with the message, reports an empty result as an error, then re-enables the
    ''' text box through UpdateDisplay.
    ''' </summary>
    Private Sub PictSend(ByVal Filename As String, ByVal Messege As String)
        Dim file As String = ""

        StopTwitter()
        file = TwitPicUpload(Filename, Messege, AppSettings.TweetUser.Credentials.Username, AppSettings.TweetUser.Credentials.Password)
        ' An empty result means that nothing was posted.
        If file = "" Then MsgBox("Tweet Error ")
        UpdateDisplay()
    End Sub

    ''' <summary>
    ''' Returns the media URL from the XML reply, or String.Empty when the extension is unsupported,
    ''' the status is not "ok", or anything throws, since the catch swallows every exception.
    ''' </summary>
    Public Function TwitPicUpload(ByVal Filename As String, ByVal Message As String, ByVal Username As String, _
      ByVal Password As String) As String
        Dim returnString As String = String.Empty
        Try
            Dim imageContent As Byte() = File.ReadAllBytes(Filename)
            ' A fresh GUID gives a boundary string that is unlikely to appear inside the image or
            ' field data.
            Dim boundary As String = Guid.NewGuid().ToString()
            Dim boundaryStart As String = String.Format("--{0}", boundary)
            Dim boundaryEnd As String = String.Format("--{0}--", boundary)
            Dim request As HttpWebRequest = DirectCast(WebRequest.Create(My.Settings.TwitPicAddress), HttpWebRequest)
            With request
                .PreAuthenticate = True
                .AllowWriteStreamBuffering = True

                .ContentType = String.Format("multipart/form-data; boundary={0}", boundary)
                .Method = "POST"
            End With

            ' The extension is matched case-insensitively, so "shot.Png" becomes "SHOT.PNG" and
            ' gives image/png. Any other extension returns before the request stream is opened, so
            ' nothing is sent.
            Dim imageMimeType As String = String.Empty
            If Filename.ToUpper().EndsWith(".GIF") Then
                imageMimeType = "image/gif"
            ElseIf Filename.ToUpper().EndsWith(".JPG") Then
                imageMimeType = "image/jpeg"
            ElseIf Filename.ToUpper().EndsWith(".JPEG") Then
                imageMimeType = "image/jpeg"
            ElseIf Filename.ToUpper().EndsWith(".PNG") Then
                imageMimeType = "image/png"
            Else
                Return String.Empty
            End If

            Dim imageHeader As String = String.Format("Content-Disposition: file; name=""{0}""; filename=""{1}""", "media", Filename)
            ' ISO-8859-1 maps each byte 0–255 to one character and back, so re-encoding at the end
            ' restores the image bytes exactly; for example, byte 0xFF becomes U+00FF and then
            ' 0xFF again.
            Dim imageData As String = System.Text.Encoding.GetEncoding("iso-8859-1").GetString(imageContent)

            Dim sb As New System.Text.StringBuilder()

            ' Each part is a boundary line, its headers, a blank line and then the value. The
            ' message part is omitted when the message is null or empty, and the body ends with
            ' the closing boundary plus "--".
            With sb
                .AppendLine(boundaryStart)
                .AppendLine(imageHeader)
                .AppendLine(String.Format("Content-Type: {0}", imageMimeType))
                .AppendLine()
                .AppendLine(imageData)

                .AppendLine(boundaryStart)
                .AppendLine(String.Format("Content-Disposition: form-data; name=""{0}""", "username"))
                .AppendLine()
                .AppendLine(Username)

                .AppendLine(boundaryStart)
                .AppendLine(String.Format("Content-Disposition: form-data; name=""{0}""", "password"))
                .AppendLine()
                .AppendLine(Password)

                If Not String.IsNullOrEmpty(Message) Then
                    .AppendLine(boundaryStart)
                    .AppendLine(String.Format("Content-Disposition: form-data; name=""{0}""", "message"))
                    .AppendLine()
                    .AppendLine(Message)
                End If

                .AppendLine(boundaryEnd)
                Dim postBody As Byte() = System.Text.Encoding.GetEncoding("iso-8859-1").GetBytes(sb.ToString())
                ' ContentLength is set before GetRequestStream and counts the encoded bytes, which
                ' in this single-byte encoding equals the string's character count.
                request.ContentLength = postBody.Length
                Using requestStream As Stream = request.GetRequestStream()
                    requestStream.Write(postBody, 0, postBody.Length)
                    Using response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)

                        Using reader As New StreamReader(response.GetResponseStream())
                            Dim responseText As String = reader.ReadToEnd()

                            ' With XmlResolver set to Nothing, loading does not fetch external
                            ' resources. If the reply has no rsp node, root is Nothing, the access
                            ' throws, and the catch leaves the empty result.
                            Dim doc As New XmlDocument()
                            doc.XmlResolver = Nothing
                            doc.LoadXml(responseText)
                            Dim root As XmlNode = doc.SelectSingleNode("//rsp")

                            If root.Attributes("status").Value = "ok" Then
                                returnString = doc.SelectSingleNode("//mediaurl").InnerText
                            End If

                        End Using
                    End Using
                End Using
            End With
        Catch ex As Exception
        End Try
        Return returnString
    End Function

    Private Sub txtTweet_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTweet.TextChanged
        DrawLength()
    End Sub

    ''' <summary>
    ''' Shows how many of the 140 allowed characters remain; for example, 150 characters shows -10
    ''' in red.
    ''' </summary>
    Private Sub DrawLength()
        lblLength.Text = 140 - txtTweet.Text.Length
        If (txtTweet.Text.Length > 140) Then
            lblLength.ForeColor = Drawing.Color.Red
        Else
            lblLength.ForeColor = SystemColors.ControlText
        End If
    End Sub

    ''' <summary>
    ''' Checking the box fires cbWatch_CheckedChanged, which disables the text box through
    ''' UpdateDisplay.
    ''' </summary>
    Private Sub WatcherOn()
        cbWatch.Checked = True
        cbWatch.Enabled = True
        cbWatch.Visible = True
    End Sub

    Private Sub fswMain_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs)
        MsgBox("fswMain")
    End Sub

    ''' <summary>
    ''' Clicking the length label reveals the watch option, but only outside the trial version.
    ''' </summary>
    Private Sub lblLength_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLength.Click
        If Not ExpiredMilk.ThisIsATrialVersion() Then
            WatcherOn()
        End If
    End Sub

    Private Sub cbxImageDirectory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        cbWatch.Checked = False
    End Sub


    ''' <summary>
    ''' DoEvents lets the form repaint the disabled box in WaitColor before the blocking send
    ''' starts.
    ''' </summary>
    Private Sub StopTwitter()
        txtTweet.Enabled = False
        txtTweet.BackColor = WaitColor
        Application.DoEvents()
    End Sub

    Private Sub StartTwitter()
        txtTweet.Enabled = True
        txtTweet.BackColor = System.Drawing.SystemColors.Window
    End Sub

    Private Sub cbWatch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbWatch.CheckedChanged
        UpdateDisplay()
    End Sub

    Private Sub UpdateDisplay()
        If (cbWatch.Checked) Then
            StopTwitter()
        Else
            StartTwitter()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same path choice as SendTweet but always uploads, without checking the photo box or
    ''' whether the file exists. A missing file makes ReadAllBytes throw, which ends in "Tweet
    ''' Error".
    ''' </summary>
    Friend Sub SendRecentClipImage()
        Dim Filename As String = ""

        If (PreviousWindow.ClipTheBoardOn) Then
            Filename = PreviousWindow.ImageFilenameClip
        Else
            Filename = PreviousWindow.ImageFilename
        End If
        PictSend(Filename, txtTweet.Text)
    End Sub

End Class
