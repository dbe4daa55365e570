''' <summary>
''' Runs as the main form. On load it copies the trial flag into the shared AppSettings, restores
''' stored settings, applies the command line and then starts tmrCycle, which polls the clipboard
''' and the watched folders. SaveSettings and LoadSettings copy AppSettings to and from My.Settings
''' one field at a time, so a new setting needs a line in both. Each saved clipboard image or newly
''' found folder file is recorded in the shared PreviousWindow, where the Twitter window picks it
''' up. The context menu opens the other windows, and they all share the instances declared in
''' Definitions.
''' </summary>
Public Class frmPrintScreen
    ''' <summary>
    ''' Holds the BMP bytes of the last saved image only while the clipboard is left uncleared after
    ''' saving; when it is Nothing the comparison is skipped.
    ''' </summary>
    Private LastClip As Byte()                      'Image kept on the clipboard, not to be saved again

    Private Sub frmPrintScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Print_Screen_icon
        Me.Text = My.Application.Info.Title
        ' This must come before LoadSettings, which reads ThisIsATrialVersion to force JPEG
        ' saving.
        AppSettings.ThisIsATrialVersion = ExpiredMilk.ThisIsATrialVersion
        Call LoadSettings(AppSettings)
        ' Runs after LoadSettings so that a folder given on the command line replaces the stored
        ' one.
        Call ReadCommandLine(My.Application.CommandLineArgs)
        prcWebPage.StartInfo.FileName = ExpiredMilk.BuyLink

        ' The trial runs from the first start; once it is over only the expired dialog shows.
        If My.Settings.InstallDate = "" Then My.Settings.InstallDate = Now.ToString("yyyy-MM-dd HH:mm:ss")
        ' The early exit skips attaching the context menu and enabling tmrCycle below, so an
        ' expired copy never polls.
        If ExpiredMilk.ThisIsATrialVersion AndAlso ExpiredMilk.IsExpired(CDate(My.Settings.InstallDate)) Then
            Dim Expired As New ScreenAssist.frmExpiredMilk
            Expired.Display(ExpiredMilk, Me.Icon, Nothing)
            Exit Sub
        End If

        ' The changes dialog shows once per new version string, because the stored version is
        ' updated straight after it.
        If My.Settings.Version <> My.Application.Info.Version.ToString Then
            Dim Changes As New ScreenAssist.frmSpecialDialogPlain
            Changes.Display("Changes - " & Me.Text, My.Resources.Changes, ExpiredMilk, Me.Icon, Nothing)
            My.Settings.Version = My.Application.Info.Version.ToString
        End If
        Me.ContextMenuStrip = ctxMenu
        tmrCycle.Enabled = True
    End Sub

    ''' <summary>
    ''' "/s FOLDER", or a first bare argument, sets the save folder.
    ''' </summary>
    Friend Sub ReadCommandLine(ByVal Arguments As System.Collections.ObjectModel.ReadOnlyCollection(Of String))
        Call SetArgumentLine(Arguments)
        Call ScanOption(Options.SaveDirectory)
        Call ScanOptionPos(0, Options.SaveDirectory)
        ' Value is empty when no folder was given. Directory.Exists("") is False, so SetSaveFolder
        ' returns False and the folder loaded from settings stays.
        AppSettings.SetSaveFolder(Options.SaveDirectory.Value)
    End Sub

    ''' <summary>
    ''' Enabled and the watch list are not written here, so capture starts switched off on every
    ''' run.
    ''' </summary>
    Friend Sub SaveSettings(ByVal Settings As AppSettingsClass)
        My.Settings.SaveFolder = Settings.SaveFolder
        My.Settings.SoundFileName = Settings.SoundFilename
        My.Settings.CycleInterval = Settings.CycleInterval
        My.Settings.ImageSaveType = Settings.ImageSaveType
        My.Settings.ClearClipWindow = Settings.ClearClipWindow
        My.Settings.TwitterUser = Settings.TweetUser.Credentials.Username
        My.Settings.TwitterPassword = Settings.TweetUser.Credentials.Password
        My.Settings.TwitterVerified = Settings.TweetUser.Credentials.Verified
        My.Settings.DirectoryMoniterEnabled = Settings.DirectoryMoniterEnable
    End Sub

    Friend Sub LoadSettings(ByVal Settings As AppSettingsClass)
        Settings.SetSaveFolder(My.Settings.SaveFolder)
        Settings.SoundFilename = My.Settings.SoundFileName
        Settings.CycleInterval = My.Settings.CycleInterval
        ' CType does no range check. A stored value outside the enum, for example 9, falls to Case
        ' Else in SaveImage and is saved as .bmp.
        Settings.ImageSaveType = CType(My.Settings.ImageSaveType, AppSettingsClass.ImageSaveTypeList)
        ' Trial copies save JPEG only, as the settings window shows.
        If Settings.ThisIsATrialVersion Then Settings.ImageSaveType = AppSettingsClass.ImageSaveTypeList.Jpeg
        Settings.ClearClipWindow = My.Settings.ClearClipWindow
        Settings.TweetUser.Credentials.Username = My.Settings.TwitterUser
        Settings.TweetUser.Credentials.Password = My.Settings.TwitterPassword
        Settings.TweetUser.Credentials.Verified = My.Settings.TwitterVerified
        Settings.DirectoryMoniterEnable = My.Settings.DirectoryMoniterEnabled
        tmrCycle.Interval = Settings.CycleInterval

        ' Reset comes first because AddFile has no duplicate check, so reloading without it would
        ' list every file twice. Files already present are marked as seen, so only files created
        ' later are reported.
        Dim WatchList As New TextListClass
        Call WatchList.Load(Settings.ListFilename)
        Settings.DirList.Reset()
        For Each Folder As String In WatchList.TextList
            Settings.DirList.AddDirectroy(Folder)
        Next
    End Sub

    ''' <summary>
    ''' Saves a new clipboard image and takes a new file from the watched folders; either becomes
    ''' the recent image, which Auto TwitPic sends.
    ''' </summary>
    Private Sub tmrCycle_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCycle.Tick
        Dim NewImage As Boolean = False

        ' With Enabled off, clipboard images are ignored but the watched folders are still polled.
        If AppSettings.Enabled AndAlso Clipboard.ContainsImage Then NewImage = SaveClipboardImage()
        If AppSettings.DirectoryMoniterEnable Then
            ' When several files appear in one tick, only the last is returned; the rest are
            ' recorded and never reported.
            Dim NewFile As String = AppSettings.DirList.SearchForNewFile
            If NewFile <> "" Then
                ' A folder file has no Screen Clip part, so ClipTheBoardOn is cleared. Image and
                ' Timestamp keep their earlier values.
                PreviousWindow.ImageFilename = NewFile
                PreviousWindow.ClipTheBoardOn = False
                NewImage = True
            End If
        End If
        ' The image is sent only while the Twitter window is visible and cbWatch is checked.
        If NewImage AndAlso Twitter.Visible AndAlso Twitter.cbWatch.Checked Then Twitter.SendRecentClipImage()
    End Sub

    ''' <summary>
    ''' Saves the clipboard image in the month's folder, and the part under the Screen Clip window
    ''' while it is shown. False when it is the image kept on the clipboard since the last save.
    ''' </summary>
    Private Function SaveClipboardImage() As Boolean
        ' The clipboard image is copied into a new Bitmap and encoded as BMP, so that it can be
        ' compared byte for byte with LastClip.
        Dim ClipImage As New Bitmap(Clipboard.GetImage)
        Dim ClipBytes As Byte()
        Using Buffer As New IO.MemoryStream
            ClipImage.Save(Buffer, Imaging.ImageFormat.Bmp)
            ClipBytes = Buffer.ToArray
        End Using
        ' Without this check an uncleared clipboard would save the same image again on every tick,
        ' which is every 500 ms by default.
        If LastClip IsNot Nothing AndAlso ClipBytes.SequenceEqual(LastClip) Then Return False

        Dim Stamp As Date = Now
        ' Both names come from one Stamp, so folder and file always agree. SaveFolder already ends
        ' in a separator, or is empty if none was set, which makes the path relative to the
        ' working directory.
        Dim Folder As String = AppSettings.SaveFolder & SavingTime.FormatNameDate(Stamp, SavingTime.FormatMethod.Folder) & IO.Path.DirectorySeparatorChar
        Dim Filename As String = Folder & SavingTime.FormatNameDate(Stamp, SavingTime.FormatMethod.File)
        ' CreateDirectory does nothing if the folder exists, so the first capture in a new folder
        ' period creates it.
        IO.Directory.CreateDirectory(Folder)
        PreviousWindow.Image = ClipImage
        PreviousWindow.Timestamp = Stamp
        PreviousWindow.ImageFilename = SaveImage(Filename, ClipImage)

        ' Clipping to the image bounds keeps Clone inside the bitmap. For example, a window at
        ' (-10,0) sized 100x100 becomes (0,0) sized 90x100, and a window entirely off the image
        ' gives an empty rectangle, so no clip is saved.
        Dim Part As Rectangle = Rectangle.Intersect(frmClipTheBoard.GetWindowBitmapRectangle, New Rectangle(Point.Empty, ClipImage.Size))
        PreviousWindow.ClipTheBoardOn = frmClipTheBoard.Visible AndAlso Not Part.IsEmpty
        If PreviousWindow.ClipTheBoardOn Then
            PreviousWindow.ClipTheBoardRectangle = Part
            ' The clip shares the base name, with " Clip" placed before the extension: "Shot"
            ' becomes "Shot Clip.png".
            PreviousWindow.ImageFilenameClip = SaveImage(Filename & " Clip", ClipImage.Clone(Part, ClipImage.PixelFormat))
        End If

        ' File.Exists is False for an empty name, so no sound plays until a file is chosen.
        If IO.File.Exists(AppSettings.SoundFilename) Then
            ClipSound.SoundLocation = AppSettings.SoundFilename
            ClipSound.Play()
        End If
        If AppSettings.ClearClipWindow Then Clipboard.Clear()
        ' After a clear there is nothing left to compare, so LastClip is dropped; otherwise the
        ' saved bytes block a resave of the same image.
        LastClip = If(AppSettings.ClearClipWindow, Nothing, ClipBytes)
        Return True
    End Function

    ''' <summary>
    ''' Saves Image in the chosen type, with that type's extension added to Filename.
    ''' </summary>
    Private Function SaveImage(ByVal Filename As String, ByVal Image As Bitmap) As String
        ' Case Else covers Bitmap and any out-of-range value.
        Select Case AppSettings.ImageSaveType
            Case AppSettingsClass.ImageSaveTypeList.Jpeg
                Filename &= ".jpg"
                SaveImageJPG(Filename, Image)
            Case AppSettingsClass.ImageSaveTypeList.Png
                Filename &= ".png"
                SaveImagePNG(Filename, Image)
            Case AppSettingsClass.ImageSaveTypeList.Tiff
                Filename &= ".tif"
                SaveImageTIF(Filename, Image)
            Case AppSettingsClass.ImageSaveTypeList.Gif
                Filename &= ".gif"
                SaveImageGIF(Filename, Image)
            Case AppSettingsClass.ImageSaveTypeList.Wmf
                Filename &= ".wmf"
                SaveImageWMF(Filename, Image)
            Case Else
                Filename &= ".bmp"
                SaveImageBMP(Filename, Image)
        End Select
        Return Filename
    End Function

    Private Sub ctxEnabled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxEnabled.Click
        AppSettings.Enabled = ctxEnabled.Checked
    End Sub

    Private Sub ctxTweet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxTweet.Click
        Twitter.Display(AppSettings)
    End Sub

    Private Sub ctxSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxSettings.Click
        frmSettingsForm.Display(AppSettings)
    End Sub

    Private Sub ctxWindowTools_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxWindowTools.Click
        frmWindowTools.Show()
    End Sub

    Private Sub ctxTextBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxTextBox.Click
        MultiWindowList.CreateNewWindow(MultipleWindowClass.WindowType.Text)
    End Sub

    Private Sub ctxCleanClip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxCleanClip.Click
        Dim CleanClip As New frmCleanClip
        ' A fresh instance is created each time; it closes itself after its timer tick, so no
        ' reference is kept.
        CleanClip.Show()
    End Sub

    Private Sub ctxAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxAbout.Click
        Dim AboutText As String = My.Resources.AboutInfo
        Dim AboutDialog As New ScreenAssist.frmSpecialDialogPurchase

        ' Trial copies show the trial text in place of the normal about text.
        If ExpiredMilk.ThisIsATrialVersion Then AboutText = My.Resources.AboutInfo___Trial
        AboutDialog.Display("About " & My.Application.Info.Title, About() & AboutText, ExpiredMilk, Me.Icon, My.Resources.Print_Screen_icon1)
    End Sub

    Private Sub ctxPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxPurchase.Click
        PurchaseProgram()
    End Sub

    Private Sub ctxExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxExit.Click
        ' Closes every open form, which lets the AfterAllFormsClose shutdown finish and the
        ' settings be saved on exit.
        Application.Exit()
    End Sub
End Class

''' <summary>
''' These fields are shared by every form, so a change made through one window is seen by the timer
''' tick here.
''' </summary>
Module Definitions
    ''' <summary>
    ''' Application-wide shared instances, created once and used by every form.
    ''' </summary>
    Friend ExpiredMilk As New ScreenAssist.ExpiredMilkClass(My.Application.Info, ScreenAssist.ExpiredMilkClass.Product.PrintScreen)
    ''' <summary>
    ''' The settings and Twitter windows receive this same instance through Display, so their edits
    ''' act on the next tick without any copy step.
    ''' </summary>
    Friend AppSettings As New AppSettingsClass                                              'Program Settings
    Friend Options As New OptionsNames                                                      'Option Names
    Friend ClipSound As New System.Media.SoundPlayer                                        'Sound mangement routine.

    'Control the multi window creation
    Friend MultiWindowList As New MultipleWindowClass
    'Record the last window
    Friend PreviousWindow As New PreviousWindowClass
    'twitter Class
    Friend twii As New TwitterVB.Twitter


    'List of files allready found last time
    Friend DirectoryData As New DirectoryDataClass

    'Default color from the system for the background color of a form
    Friend SysBackColor As Color = SystemColors.Control
    Friend WaitColor As Color = Color.LightSalmon                                           'Wait color

End Module

Namespace My
Partial Friend Class MyApplication
    Public Sub New()
        ' AuthenticationMode.Windows makes My.User report the current Windows account.
        MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
        ' False lets several copies of the program run at the same time.
        Me.IsSingleInstance = False
        Me.EnableVisualStyles = True
        ' Values that SaveSettings puts into My.Settings reach disk only at shutdown, so a crash
        ' loses them.
        Me.SaveMySettingsOnExit = True
        ' The program exits only after every open form closes, including overlay windows opened
        ' through MultiWindowList.
        Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
    End Sub

    Protected Overrides Sub OnCreateMainForm()
        ' My.Forms returns the default instance, the same object that other code reaches by the
        ' name frmPrintScreen.
        Me.MainForm = My.Forms.frmPrintScreen
    End Sub
End Class
End Namespace
