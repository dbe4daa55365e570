Imports System.Collections.ObjectModel
Imports Microsoft.VisualBasic.ApplicationServices
Imports ScreenAssist

Public Class StartTests
    ''' <summary>
    ''' The program's own settings object, changed here to fake a first start or an old install.
    ''' </summary>
    Private ReadOnly Settings As Global.PrintScreen.My.MySettings = Global.PrintScreen.My.Settings

    <Fact>
    Public Sub StartShowsTheChangesOnceAndArmsTheMenuAndCycle()
        Ui.Run(Sub()
                   ' Closes dialogs left by earlier tests, so Single below finds only this start's
                   ' dialog.
                   Ui.OpenWindows(Of frmSpecialDialogPlain).ForEach(Sub(Dialog) Dialog.Close())
                   ' Empty install date and version make Show act as on a first start: it shows
                   ' what changed and records both values.
                   Settings.InstallDate = ""
                   Settings.Version = ""
                   Dim Main As New frmPrintScreen
                   Main.Show()
                   Dim Changes As frmSpecialDialogPlain = Ui.OpenWindows(Of frmSpecialDialogPlain).Single
                   Assert.StartsWith("What changed", Changes.txtDialog.Text)
                   ' The recorded version is the program's assembly version.
                   Assert.Equal("1.0.0.1", Settings.Version)
                   Assert.NotEqual("", Settings.InstallDate)
                   ' A running trial gets its menu, starts the cycle timer and points the web page
                   ' process at the buy link.
                   Assert.Same(Main.ctxMenu, Main.ContextMenuStrip)
                   Assert.True(Main.tmrCycle.Enabled)
                   Assert.Equal(ExpiredMilk.BuyLink, Main.prcWebPage.StartInfo.FileName)
                   Changes.Close()
                   Main.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub ExpiredTrialShowsOnlyTheExpiredDialog()
        Ui.Run(Sub()
                   ' Twenty days back is past the 15-day trial.
                   Settings.InstallDate = Now.AddDays(-20).ToString("yyyy-MM-dd HH:mm:ss")
                   Dim Main As New frmPrintScreen
                   Main.Show()
                   Dim Expired As frmExpiredMilk = Ui.OpenWindows(Of frmExpiredMilk).Single
                   ' Replacing CRLF with LF and then LF with CRLF gives CRLF line ends whichever
                   ' ending the text used.
                   Assert.StartsWith("Dear PrintScreen," & vbCrLf & "It appears that the trial period has expired.", Expired.txtChoices.Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf))
                   ' An expired trial leaves the window without a menu and with the cycle stopped.
                   Assert.Null(Main.ContextMenuStrip)
                   Assert.False(Main.tmrCycle.Enabled)
                   Expired.Close()
                   Main.Close()
                   ' Resets the install date so later starts are not treated as expired.
                   Settings.InstallDate = ""
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsBuyAndAboutForTheTrialAndOneButtonForTheFullVersion()
        Ui.Run(Sub()
                   Dim Main As New frmPrintScreen
                   ' The About item works on a window that has not been shown.
                   Main.ctxAbout.PerformClick()
                   Dim About As frmSpecialDialogPurchase = Ui.OpenWindows(Of frmSpecialDialogPurchase).Single
                   Assert.Contains("15-day trial", About.txtDialog.Text)
                   Assert.True(About.btnTrialBuy.Visible AndAlso About.btnTrialAbout.Visible)
                   Assert.False(About.btnFullVersion.Visible)
                   About.Close()

                   Dim Full As New ExpiredMilkClass(New AssemblyInfo(GetType(Object).Assembly), ExpiredMilkClass.Product.PrintScreen)
                   About = New frmSpecialDialogPurchase
                   ' Display takes the ExpiredMilkClass as an argument, so the full version can be
                   ' shown without AsFullVersion.
                   About.Display("About", "", Full, Nothing, Nothing)
                   Assert.True(About.btnFullVersion.Visible)
                   Assert.False(About.btnTrialBuy.Visible OrElse About.btnTrialAbout.Visible)
                   About.Close()
                   Main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveFolderComesFromTheCommandLine()
        ' A relative folder name, created under the current directory.
        Dim Folder As String = "shots-" & Guid.NewGuid.ToString("N")
        IO.Directory.CreateDirectory(Folder)
        Using Main As New frmPrintScreen
            ' "/s" followed by a folder sets the save folder, which gains a trailing separator.
            Main.ReadCommandLine(New ReadOnlyCollection(Of String)({"/s", Folder}))
        End Using
        Assert.Equal(Folder & IO.Path.DirectorySeparatorChar, AppSettings.SaveFolder)
    End Sub
End Class
