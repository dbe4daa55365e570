' Shows and edits the application settings. Display must be called first, because it stores the
' settings object that the Load handler reads when the form is first shown. LoadFormData copies
' that object and the saved watch-folder list into the controls. SaveSettings copies the controls
' back into the object, rebuilds the directory list and rewrites the list file. Save and Apply
' then pass the object to frmPrintScreen to persist and reapply it; only Save closes the form, and
' Cancel just closes it.
Imports PrintScreen.Definitions
Imports PrintScreen.Routines

Public Class frmSettingsForm
    ''' <summary>
    ''' Set only by Display, and read and written by LoadFormData and SaveSettings. It is Nothing
    ''' until Display runs.
    ''' </summary>
    Private FormAppSettings As AppSettingsClass
    Private Sub Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "Settings - " & My.Application.Info.Title
        Me.Icon = frmPrintScreen.Icon
        lblAccepted.Visible = False
        ' A trial build leaves only the JPEG option usable, so a trial user cannot pick another
        ' format here.
        If AppSettings.ThisIsATrialVersion Then
            rbImgBmp.Enabled = False
            rbImgGif.Enabled = False
            rbImgJpeg.Enabled = True
            rbImgPng.Enabled = False
            rbImgTiff.Enabled = False
            rbImgWmf.Enabled = False
        Else
            rbImgBmp.Enabled = True
            rbImgGif.Enabled = True
            rbImgJpeg.Enabled = True
            rbImgPng.Enabled = True
            rbImgTiff.Enabled = True
            rbImgWmf.Enabled = True
        End If
        Call LoadFormData()
    End Sub
    ''' <summary>
    ''' Does not clear lbDirectories before adding to it, so calling it again on an open form would
    ''' list each folder twice.
    ''' </summary>
    Friend Sub LoadFormData()
        ' make changes to the settings form
        txtSaveDirectory.Text = FormAppSettings.SaveFolder()
        txtCycleInterval.Text = FormAppSettings.CycleInterval
        cbClearClipWindow.Checked = FormAppSettings.ClearClipWindow
        txtTwitterUsername.Text = FormAppSettings.TweetUser.Credentials.Username
        txtTwitterPassword.Text = FormAppSettings.TweetUser.Credentials.Password
        cbDirectoryMoniterEnabled.Checked = FormAppSettings.DirectoryMoniterEnable
        ' Trial builds rewrite the stored type itself, not just the radio button, so a format
        ' saved earlier is replaced by JPEG.
        If AppSettings.ThisIsATrialVersion Then FormAppSettings.ImageSaveType = AppSettingsClass.ImageSaveTypeList.Jpeg
        Select Case FormAppSettings.ImageSaveType
            Case AppSettingsClass.ImageSaveTypeList.Bitmap
                rbImgBmp.Checked = True
            Case AppSettingsClass.ImageSaveTypeList.Jpeg
                rbImgJpeg.Checked = True
            Case AppSettingsClass.ImageSaveTypeList.Png
                rbImgPng.Checked = True
            Case AppSettingsClass.ImageSaveTypeList.Tiff
                rbImgTiff.Checked = True
            Case AppSettingsClass.ImageSaveTypeList.Gif
                rbImgGif.Checked = True
            Case AppSettingsClass.ImageSaveTypeList.Wmf
                rbImgWmf.Checked = True
            ' An unrecognised stored type shows as Bitmap, matching the default that SaveSettings
            ' falls back to.
            Case Else
                rbImgBmp.Checked = True
        End Select
        Dim objTextList As New TextListClass

        ' The folder list comes from AppSettings.ListFilename, not from the object passed to
        ' Display.
        Call objTextList.Load(AppSettings.ListFilename)
        For Each line As String In objTextList.TextList
            lbDirectories.Items.Add(line)
        Next
    End Sub
    ''' <summary>
    ''' The parameter hides the AppSettings name only inside this method; the object is kept by
    ''' reference, so SaveSettings changes the caller's instance.
    ''' </summary>
    Friend Sub Display(ByVal AppSettings As AppSettingsClass)
        FormAppSettings = AppSettings
        Call Me.Show()
    End Sub
    Friend Sub SaveSettings()
        FormAppSettings.SetSaveFolder(txtSaveDirectory.Text)
        ' The cycle timer takes only a positive number of milliseconds, so an empty, non-numeric or
        ' non-positive entry keeps the previous interval.
        If IsNumeric(txtCycleInterval.Text) AndAlso CInt(txtCycleInterval.Text) > 0 Then FormAppSettings.CycleInterval = CInt(txtCycleInterval.Text)
        FormAppSettings.ClearClipWindow = cbClearClipWindow.Checked
        FormAppSettings.DirectoryMoniterEnable = cbDirectoryMoniterEnabled.Checked
        ' Verified credentials are kept as they are, and edits to the text boxes are ignored until
        ' they are no longer verified.
        If FormAppSettings.TweetUser.Credentials.Verified Then
        Else
            FormAppSettings.TweetUser.Credentials.Username = txtTwitterUsername.Text.Trim
            FormAppSettings.TweetUser.Credentials.Password = txtTwitterPassword.Text.Trim
        End If
        ' Select Case True takes the first checked button in this order, so Bitmap wins if more
        ' than one is somehow checked.
        Select Case True
            Case rbImgBmp.Checked
                FormAppSettings.ImageSaveType = AppSettingsClass.ImageSaveTypeList.Bitmap
            Case rbImgJpeg.Checked
                FormAppSettings.ImageSaveType = AppSettingsClass.ImageSaveTypeList.Jpeg
            Case rbImgPng.Checked
                FormAppSettings.ImageSaveType = AppSettingsClass.ImageSaveTypeList.Png
            Case rbImgTiff.Checked
                FormAppSettings.ImageSaveType = AppSettingsClass.ImageSaveTypeList.Tiff
            Case rbImgGif.Checked
                FormAppSettings.ImageSaveType = AppSettingsClass.ImageSaveTypeList.Gif
            Case rbImgWmf.Checked
                FormAppSettings.ImageSaveType = AppSettingsClass.ImageSaveTypeList.Wmf
            Case Else
                ' Make Bitmap the default image type for saving images
                FormAppSettings.ImageSaveType = AppSettingsClass.ImageSaveTypeList.Bitmap
        End Select
        Dim objList As New TextListClass
        Dim line
        ' DirList is emptied and refilled in list-box order, so its contents always match the
        ' saved file after a save.
        AppSettings.DirList.Reset()
        For Each line In lbDirectories.Items
            objList.Add(line.ToString)
            AppSettings.DirList.AddDirectroy(line.ToString)
        Next
        Call objList.Save(AppSettings.ListFilename)
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' SaveSettings must run first so that frmPrintScreen persists and reloads the values just
        ' taken from the form.
        Call SaveSettings()
        Call frmPrintScreen.SaveSettings(FormAppSettings)
        Call frmPrintScreen.LoadSettings(FormAppSettings)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Call SaveSettings()
        Call frmPrintScreen.SaveSettings(FormAppSettings)
        Call frmPrintScreen.LoadSettings(FormAppSettings)
    End Sub

    Private Sub btnFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolder.Click
        fldSaveFolder.Description = "Where would you like the images to be saved?"
        ' The dialog opens at the current path, and cancelling leaves the text box unchanged.
        fldSaveFolder.SelectedPath = txtSaveDirectory.Text.Trim
        If fldSaveFolder.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtSaveDirectory.Text = fldSaveFolder.SelectedPath
        End If
    End Sub

    Private Sub btnVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerify.Click
        ' The trimmed credentials are written to AppSettings before the check, so they stay set
        ' even when the result is Not Accepted.
        AppSettings.TweetUser.Credentials.Username = txtTwitterUsername.Text.Trim
        AppSettings.TweetUser.Credentials.Password = txtTwitterPassword.Text.Trim
        If VerifyTweeter(AppSettings) Then
            lblAccepted.Text = "Accepted"
        Else
            lblAccepted.Text = "Not Accepted"
        End If
        lblAccepted.Visible = True

    End Sub
    ''' <summary>
    ''' Unlike LoadFormData, clears the given list box first, so reloading replaces its entries
    ''' instead of adding to them.
    ''' </summary>
    Private Sub LoadListBox(ByVal cmbBox As ListBox)
        Dim objTextList As New TextListClass

        Call objTextList.Load(AppSettings.ListFilename)
        cmbBox.Items.Clear()
        For Each line As String In objTextList.TextList
            cmbBox.Items.Add(line)
        Next

    End Sub
    Private Sub btnAddDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDirectory.Click
        Dim Directory As String = ""

        fldWatch.Description = "Choose the Directory to watch?"
        If fldWatch.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' A trailing separator is added to every watched folder, and the same folder can be
            ' added twice.
            Directory = fldWatch.SelectedPath & IO.Path.DirectorySeparatorChar

            ' With the separator added, C:\Shots is checked and listed as C:\Shots\, and a folder
            ' removed after it was picked is quietly skipped.
            If (IO.Directory.Exists(Directory)) Then
                lbDirectories.Items.Add(Directory)
            End If
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' SelectedIndex is -1 when nothing is selected, so the check stops RemoveAt from throwing.
        If lbDirectories.SelectedIndex >= 0 Then
            lbDirectories.Items.RemoveAt(lbDirectories.SelectedIndex)
        End If
    End Sub
End Class
