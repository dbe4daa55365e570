Imports System.Text.RegularExpressions

''' <summary>
''' Tests that drive the program's settings window, its capture cycle, its clipboard tools and its
''' window tools through their real controls, running every form step on the test window thread with
''' Ui.Run. They share state through My.Settings, the AppSettings object, the PreviousWindow record
''' of the last capture and the default form instances, so a test first writes the settings it needs
''' and then calls LoadSettings to pass them on. The cycle tests put an image on the clipboard with
''' bash and xclip, switch the cycle on from the menu, and wait until PreviousWindow.ImageFilename
''' points into a folder that only this test uses. They then check the saved files, the clipboard
''' and the clip window against the settings they chose.
''' </summary>
Public Class CaptureTests
    ''' <summary>
    ''' The same settings object the program reads, so values written here take effect once
    ''' LoadSettings or the settings window reads them.
    ''' </summary>
    Private ReadOnly Settings As Global.PrintScreen.My.MySettings = Global.PrintScreen.My.Settings

    <Fact>
    Public Sub SettingsWindowSaveReachesMySettingsAndLoadSettingsBringsItBack()
        Dim Folder As String = Ui.NewFolder
        Ui.Run(Sub()
                   Dim Main As frmPrintScreen = Ui.MainWindow
                   Dim Window As frmSettingsForm = Global.PrintScreen.My.Forms.frmSettingsForm
                   ' Display fills the window from the current AppSettings; outside AsFullVersion
                   ' only the JPEG format is offered, and it is already selected.
                   Window.Display(AppSettings)
                   Assert.True(Window.rbImgJpeg.Enabled AndAlso Window.rbImgJpeg.Checked)
                   Assert.False(Window.rbImgPng.Enabled OrElse Window.rbImgBmp.Enabled)
                   Window.txtSaveDirectory.Text = Folder
                   Window.txtCycleInterval.Text = "300"
                   Window.cbClearClipWindow.Checked = False
                   ' Save writes the form into My.Settings and disposes the window, which the next
                   ' assertion checks.
                   Window.btnSave.PerformClick()
                   Assert.True(Window.IsDisposed)
                   ' The stored folder gains a trailing separator, so a folder "/tmp/x" is saved
                   ' as "/tmp/x/".
                   Assert.Equal(Folder & IO.Path.DirectorySeparatorChar, Settings.SaveFolder)
                   Assert.Equal(300, Settings.CycleInterval)
                   Assert.False(Settings.ClearClipWindow)
                   Assert.Equal(CInt(AppSettingsClass.ImageSaveTypeList.Jpeg), Settings.ImageSaveType)

                   Dim Loaded As New AppSettingsClass
                   ' LoadSettings copies My.Settings into the given object and also sets the cycle
                   ' timer, which is why tmrCycle.Interval becomes 300 as well.
                   Main.LoadSettings(Loaded)
                   Assert.Equal(Folder & IO.Path.DirectorySeparatorChar, Loaded.SaveFolder)
                   Assert.Equal(300, Loaded.CycleInterval)
                   Assert.False(Loaded.ClearClipWindow)
                   Assert.Equal(300, Main.tmrCycle.Interval)

                   ' An empty or non-positive interval keeps the previous one; the rest is saved.
                   For Each Entry As String In {"", "0"}
                       ' Save disposed the previous default instance, so reading My.Forms gives a
                       ' fresh settings window on each pass.
                       Window = Global.PrintScreen.My.Forms.frmSettingsForm
                       Window.Display(AppSettings)
                       Window.txtCycleInterval.Text = Entry
                       ' The clear-clip box differs per pass ("" checks it, "0" clears it), so the
                       ' assertion below proves the rest of the form was still saved after the
                       ' interval was refused.
                       Window.cbClearClipWindow.Checked = (Entry = "")
                       ' Apply saves without closing the window, so the loop closes it itself.
                       Window.btnApply.PerformClick()
                       Assert.Equal(300, Settings.CycleInterval)
                       Assert.Equal(Entry = "", Settings.ClearClipWindow)
                       Window.Close()
                   Next
               End Sub)
    End Sub

    ''' <summary>
    ''' Switches the cycle on from the menu, does Meanwhile, waits until Saved holds, then switches it off.
    ''' </summary>
    Private Shared Sub CycleUntil(ByVal Saved As Func(Of Boolean), Optional ByVal Meanwhile As Action = Nothing)
        ' ctxEnabled toggles the cycle, and the matching click in Finally switches it off even
        ' when the wait fails, so no later test inherits a running cycle.
        Ui.Run(Sub() Ui.MainWindow.ctxEnabled.PerformClick())
        Try
            If Meanwhile IsNot Nothing Then Meanwhile()
            Assert.True(Ui.WaitFor(Saved))
            ' Keeps the cycle running for three more intervals after the first save, so callers
            ' can check what those extra ticks did or did not do, such as saving a second file or
            ' clearing the clipboard.
            Threading.Thread.Sleep(3 * AppSettings.CycleInterval)
        Finally
            Ui.Run(Sub() Ui.MainWindow.ctxEnabled.PerformClick())
        End Try
    End Sub

    <Fact>
    Public Sub CycleSavesTheScreenshotOnTheClipboardUnderTheMonthFolderAndClearsIt()
        Dim Folder As String = Ui.NewFolder
        Ui.Run(Sub()
                   Settings.SaveFolder = Folder
                   Settings.ClearClipWindow = True
                   Ui.MainWindow.LoadSettings(AppSettings)
                   ' With the screen clip window closed, the cycle saves the whole screen and no
                   ' clip, as the size and ClipTheBoardOn checks below expect.
                   Global.PrintScreen.My.Forms.frmClipTheBoard.Close()
               End Sub)
        ' Puts a PNG screenshot of the root window on the clipboard for the cycle to pick up.
        Ui.Bash("import -window root png:- | xclip -selection clipboard -t image/png -i")
        ' The folder is new, so this holds only once this test's capture has been saved.
        CycleUntil(Function() PreviousWindow.ImageFilename.StartsWith(Folder))
        Dim Saved As String = PreviousWindow.ImageFilename
        ' Captures go into a subfolder named by four-digit year, a dash and two-digit month of the
        ' current time.
        Assert.Equal(IO.Path.Combine(Folder, Now.ToString("yyyy-MM")), IO.Path.GetDirectoryName(Saved))
        ' The file name follows the same pattern as FormatNameDate's File label: date, a space,
        ' then hour.minute.second.milliseconds, with the .jpg of the default JPEG type.
        Assert.Matches("^\d{4}-\d\d-\d\d \d\d\.\d\d\.\d\d\.\d{3}\.jpg$", IO.Path.GetFileName(Saved))
        ' Checks the file's first two bytes, so the content and not only the name is confirmed to
        ' be JPEG.
        Assert.Equal(New Byte() {&HFF, &HD8}, IO.File.ReadAllBytes(Saved).Take(2).ToArray)
        Assert.Equal(Screen.PrimaryScreen.Bounds.Size, PreviousWindow.Image.Size)
        ' ClearClipWindow was set above, so after saving the cycle leaves neither a clip nor an
        ' image on the clipboard.
        Assert.False(PreviousWindow.ClipTheBoardOn)
        Assert.False(Clipboard.ContainsImage)
    End Sub

    <Fact>
    Public Sub FullVersionSavesTheChosenTypeAndThePartUnderTheScreenClipWindowOnce()
        Dim Folder As String = Ui.NewFolder
        Dim Picture As String = IO.Path.Combine(Folder, "picture.png")
        ' A blank 640x480 image that later becomes the clipboard content and the source of the
        ' metafile.
        Using Image As New Bitmap(640, 480)
            Image.Save(Picture, Imaging.ImageFormat.Png)
        End Using
        Ui.AsFullVersion(Sub()
                             Ui.Run(Sub()
                                        Dim Window As frmSettingsForm = Global.PrintScreen.My.Forms.frmSettingsForm
                                        ' The menu item shows the same default instance that
                                        ' Window already refers to.
                                        Ui.MainWindow.ctxSettings.PerformClick()
                                        Window.txtSaveDirectory.Text = Folder
                                        Window.cbClearClipWindow.Checked = False
                                        ' BMP can be chosen only inside AsFullVersion; the first
                                        ' test shows it disabled otherwise.
                                        Window.rbImgBmp.Checked = True
                                        Window.btnSave.PerformClick()
                                        Dim ClipWindow As frmClipTheBoard = Global.PrintScreen.My.Forms.frmClipTheBoard
                                        ClipWindow.Show()
                                        ' The saved clip is 200x100, that is 16 pixels narrower
                                        ' and 34 pixels shorter than these bounds.
                                        ClipWindow.Bounds = New Rectangle(100, 50, 216, 134)
                                    End Sub)
                             Ui.Bash("xclip -selection clipboard -t image/png -i " & Picture)
                             CycleUntil(Function() PreviousWindow.ImageFilename.StartsWith(Folder))
                             ' Closed inside AsFullVersion, so the trial settings come back only
                             ' after the clip window is gone.
                             Ui.Run(Sub() Global.PrintScreen.My.Forms.frmClipTheBoard.Close())
                         End Sub)
        Assert.EndsWith(".bmp", PreviousWindow.ImageFilename)
        ' Bitmap files begin with the ASCII letters "BM".
        Assert.Equal("BM", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(PreviousWindow.ImageFilename), 0, 2))
        Assert.True(PreviousWindow.ClipTheBoardOn)
        ' The clip's name is the capture's name with " Clip" put before the extension.
        Assert.Equal(PreviousWindow.ImageFilename.Replace(".bmp", " Clip.bmp"), PreviousWindow.ImageFilenameClip)
        Using Clip As Image = Image.FromFile(PreviousWindow.ImageFilenameClip)
            Assert.Equal(New Size(200, 100), Clip.Size)
        End Using
        ' The month folder holds only the full capture and its clip, so the extra cycle ticks did
        ' not save the same clipboard image again.
        Assert.Equal(2, IO.Directory.GetFiles(IO.Path.GetDirectoryName(PreviousWindow.ImageFilename)).Length)
        ' ClearClipWindow was unchecked above, so the image stays on the clipboard.
        Assert.True(Clipboard.ContainsImage)

        ' A metafile is written as one, not as PNG data under a .wmf name.
        Dim Metafile As String = IO.Path.Combine(Folder, "picture.wmf")
        SaveImageWMF(Metafile, New Bitmap(Picture))
        Using Saved As Image = Image.FromFile(Metafile)
            ' RawFormat comes from the file's content, so this fails if the file holds other data
            ' under a .wmf name.
            Assert.Equal(Imaging.ImageFormat.Wmf, Saved.RawFormat)
            Assert.Equal(New Size(640, 480), Saved.Size)
        End Using
    End Sub

    <Fact>
    Public Sub CleanClipTrimsTheClipboardTextAndClosesItselfWhileTheCycleGoesOnSaving()
        Dim Folder As String = Ui.NewFolder
        Ui.Run(Sub()
                   Settings.SaveFolder = Folder
                   Ui.MainWindow.LoadSettings(AppSettings)
               End Sub)
        ' Bounded, so that a window thread stuck on the clipboard fails the test instead of hanging it.
        Assert.True(Task.Run(Sub() CycleUntil(Function() PreviousWindow.ImageFilename.StartsWith(Folder),
                                              Sub()
                                                  ' Runs while the cycle is switched on, with each
                                                  ' form step on the window thread.
                                                  Ui.Run(Sub()
                                                             Clipboard.SetText("  trimmed text  ")
                                                             Ui.MainWindow.ctxCleanClip.PerformClick()
                                                             ' The preview shows the original text with its
                                                             ' spaces, while the clipboard now holds the trimmed
                                                             ' text.
                                                             Assert.Equal("  trimmed text  ", Ui.OpenWindows(Of frmCleanClip).Single.txtClipPreview.Text)
                                                             Assert.Equal("trimmed text", Clipboard.GetText)
                                                             ' A text box's copy leaves the clipboard with the program itself.
                                                             Ui.MainWindow.ctxTextBox.PerformClick()
                                                             With Ui.OpenWindows(Of frmText).Single.txtText
                                                                 .Text = "copied"
                                                                 .SelectAll()
                                                                 .Copy()
                                                             End With
                                                         End Sub)
                                                  ' Lets the cycle tick three times while the
                                                  ' clipboard holds text and not an image.
                                                  Threading.Thread.Sleep(3 * AppSettings.CycleInterval)
                                                  ' Only now does an image reach the clipboard, so the
                                                  ' save that CycleUntil waits for comes after the
                                                  ' text steps.
                                                  Ui.Bash("import -window root png:- | xclip -selection clipboard -t image/png -i")
                                              End Sub)).Wait(TimeSpan.FromSeconds(30)))
        ' The clean clip window closes itself, and the wait gives it up to 15 seconds.
        Assert.True(Ui.WaitFor(Function() Ui.OpenWindows(Of frmCleanClip).Count = 0))
        ' Closes the text window that ctxTextBox opened in the Meanwhile step.
        Ui.Run(Sub() Ui.OpenWindows(Of frmText).Single.Close())
    End Sub

    <Fact>
    Public Sub WindowToolsAndTextBoxesOpen()
        Ui.Run(Sub()
                   Dim Forms = Global.PrintScreen.My.Forms
                   Dim Tools As frmWindowTools = Forms.frmWindowTools
                   Tools.Show()
                   ' Each click opens a new blackout bar, so two clicks give the two windows
                   ' counted below.
                   Tools.btnBlackoutBar.PerformClick()
                   Tools.btnBlackoutBar.PerformClick()
                   Tools.btnFastClock.PerformClick()
                   Tools.btnVerticalRuler.PerformClick()
                   Tools.btnHorizRuler.PerformClick()
                   Tools.btnScreenClip.PerformClick()
                   Ui.MainWindow.ctxTextBox.PerformClick()
                   Assert.Equal(2, Ui.OpenWindows(Of frmBlackOutBar).Count)
                   Assert.True(Forms.frmFastClock.Visible AndAlso Forms.frmRulerVertical.Visible AndAlso Forms.frmRulerHorizontal.Visible AndAlso Forms.frmClipTheBoard.Visible)
                   Assert.Single(Ui.OpenWindows(Of frmText))
               End Sub)
        ' The clock's label is set by its timer, so the test waits for a time with milliseconds
        ' such as "08:05:04.045".
        Assert.True(Ui.WaitFor(Function() Regex.IsMatch(Global.PrintScreen.My.Forms.frmFastClock.lblTime.Text, "^\d\d:\d\d:\d\d\.\d{3}$")))
        Ui.Run(Sub()
                   ' Closes only the window types opened in this test and leaves the main window
                   ' running.
                   For Each Window As Form In Ui.OpenWindows(Of Form).Where(Function(W) TypeOf W Is frmBlackOutBar OrElse TypeOf W Is frmText OrElse TypeOf W Is frmFastClock OrElse TypeOf W Is frmRulerVertical OrElse TypeOf W Is frmRulerHorizontal OrElse TypeOf W Is frmClipTheBoard OrElse TypeOf W Is frmWindowTools)
                       Window.Close()
                   Next
               End Sub)
    End Sub
End Class
