Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

''' <summary>
''' The stand-in server from stubs/TwitterServer on a free port of 127.0.0.1, with one account;
''' the program is pointed at it through TWITTERVB_SERVER and the TwitPicAddress setting.
''' </summary>
Public Class TwitterServerFixture
    Implements IDisposable

    ''' <summary>
    ''' The server's working directory; its "media" subfolder is where uploaded pictures are looked
    ''' for.
    ''' </summary>
    Friend ReadOnly Folder As String = Ui.NewFolder
    ''' <summary>
    ''' Every line the server prints; the output handler runs on another thread than Saw, so both
    ''' lock the list.
    ''' </summary>
    Friend ReadOnly Printed As New List(Of String)
    Private ReadOnly Server As Process

    Public Sub New()
        ' Port 0 lets the system choose a free port, which is read and released so the server can
        ' bind to it.
        Dim Probe As New TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        Dim Port As Integer = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
        ' Starts TwitterServer.exe from the test output folder under mono, with the port and the
        ' one account "tester:secret" as arguments.
        Server = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TwitterServer.exe") & """ " & Port & " tester:secret") With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Folder})
        AddHandler Server.OutputDataReceived, Sub(Sender, Line)
                                                  SyncLock Printed
                                                      Printed.Add(Line.Data)
                                                  End SyncLock
                                              End Sub
        ' Output events are raised only after asynchronous reading has begun.
        Server.BeginOutputReadLine()
        ' Waits until the server prints that it is listening, so no test sends a request before
        ' then.
        Assert.True(Ui.WaitFor(Function() Saw("listening on ")))
        ' Both the program's server address and its picture upload address are pointed at this
        ' server's local port.
        Environment.SetEnvironmentVariable("TWITTERVB_SERVER", "http://127.0.0.1:" & Port & "/")
        Global.PrintScreen.My.Settings("TwitPicAddress") = "http://127.0.0.1:" & Port & "/api/uploadAndPost"
    End Sub

    Friend Function Saw(ByVal Text As String) As Boolean
        SyncLock Printed
            ' OutputDataReceived gives a line of Nothing when the output ends, so those entries
            ' are skipped.
            Return Printed.Any(Function(Line) Line IsNot Nothing AndAlso Line.StartsWith(Text))
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs once, after all tests in the class, since the fixture is shared through
        ' IClassFixture.
        Server.Kill()
    End Sub
End Class

Public Class TwitterTests
    Implements IClassFixture(Of TwitterServerFixture)

    Private ReadOnly Server As TwitterServerFixture

    ''' <summary>
    ''' xUnit makes a new instance for each test, so every test starts with the server's account,
    ''' logged out.
    ''' </summary>
    Public Sub New(ByVal Server As TwitterServerFixture)
        Me.Server = Server
        AppSettings.TweetUser.Credentials.Username = "tester"
        AppSettings.TweetUser.Credentials.Password = "secret"
        AppSettings.TweetUser.Credentials.LoggedIn = False
    End Sub

    ''' <summary>
    ''' Calls one of the window's private event handlers, as the control's event would.
    ''' </summary>
    Private Shared Sub Handle(ByVal Window As Twitter, ByVal Handler As String, ByVal Sender As Control, ByVal Args As EventArgs)
        ' Finds the handler as a private instance method and calls it with the sender and
        ' arguments the event would pass.
        GetType(Twitter).GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Window, {Sender, Args})
    End Sub

    Private Shared Sub Press(ByVal Window As Twitter, ByVal Key As Keys)
        ' Keys.Enter is 13 and Keys.Escape is 27, the same codes as the carriage return and escape
        ' characters, so ChrW turns the key into the character a key press delivers.
        Handle(Window, "txtTweet_KeyPress", Window.txtTweet, New KeyPressEventArgs(ChrW(Key)))
    End Sub

    ''' <summary>
    ''' Runs Job and gives the text of each message box it showed, closing each one as a user
    ''' would. Only on the window thread.
    ''' </summary>
    Private Shared Function Boxes(ByVal Job As Action) As List(Of String)
        Dim Texts As New List(Of String)
        ' A WinForms timer, so Tick runs on the window thread while a shown message box pumps
        ' messages, and every 100 ms it reads and closes any open box through Mono's private
        ' MessageBoxForm type and its msgbox_text field.
        Using Closer As New Timer With {.Interval = 100}
            AddHandler Closer.Tick, Sub()
                                        For Each Box As Form In Ui.OpenWindows(Of Form).Where(Function(Open) Open.GetType.Name = "MessageBoxForm")
                                            Texts.Add(Box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box))
                                            Box.Close()
                                        Next
                                    End Sub
            Closer.Start()
            ' Job runs to its end here, and any box it shows blocks until the timer closes it.
            Job()
        End Using
        Return Texts
    End Function

    <Fact>
    Public Sub VerifySaysAcceptedOrNotAccepted()
        Ui.Run(Sub()
                   Dim Window As frmSettingsForm = Global.PrintScreen.My.Forms.frmSettingsForm
                   Window.Display(AppSettings)
                   Window.TabControl1.SelectedTab = Window.tbTwitter
                   Window.txtTwitterUsername.Text = "tester"
                   Window.txtTwitterPassword.Text = "secret"
                   ' Verify asks the server, so the right password gives "Accepted" and a wrong
                   ' one "Not Accepted".
                   Window.btnVerify.PerformClick()
                   Assert.Equal("Accepted", Window.lblAccepted.Text)
                   Window.txtTwitterPassword.Text = "wrong"
                   Window.btnVerify.PerformClick()
                   Assert.Equal("Not Accepted", Window.lblAccepted.Text)
                   Window.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub EnterPostsTheTweetAndEscClosesTheWindow()
        Ui.Run(Sub()
                   Dim Window As Twitter = Global.PrintScreen.My.Forms.Twitter
                   Window.Display(AppSettings)
                   ' Posting a photo is disabled outside the full version.
                   Assert.False(Window.cbPhoto.Enabled)
                   Window.cbStayOpen.Checked = True
                   ' With a wrong password the server refuses the tweet, which shows one box and
                   ' leaves LoggedIn false.
                   AppSettings.TweetUser.Credentials.Password = "wrong"
                   Window.txtTweet.Text = "not sent"
                   Assert.Equal({"Wrong Login Credentials"}, Boxes(Sub() Press(Window, Keys.Enter)))
                   Assert.False(AppSettings.TweetUser.Credentials.LoggedIn)
                   AppSettings.TweetUser.Credentials.Password = "secret"
                   Window.txtTweet.Text = New String("x"c, 150)
                   ' The label shows 140 minus the text's length: 150 characters give -10, and
                   ' "first tweet", 11 characters, gives 129.
                   Assert.Equal("-10", Window.lblLength.Text)
                   Window.txtTweet.Text = "first tweet"
                   Assert.Equal("129", Window.lblLength.Text)
                   Press(Window, Keys.Enter)
                   ' With stay open checked, a sent tweet clears the text and keeps the window.
                   Assert.Equal("", Window.txtTweet.Text)
                   Assert.True(Window.Visible)
                   Window.cbStayOpen.Checked = False
                   Press(Window, Keys.Escape)
                   ' With stay open unchecked, Escape closes and disposes the window.
                   Assert.True(Window.IsDisposed)
               End Sub)
        ' The server prints a status line only for the accepted tweet.
        Assert.True(Server.Saw("status tester: first tweet"))
        Assert.False(Server.Saw("status tester: not sent"))
    End Sub

    <Fact>
    Public Sub SendRecentImageUploadsTheLastCaptureWithTheText()
        Dim Picture As String = IO.Path.Combine(Ui.NewFolder, "recent.png")
        Using Image As New Bitmap(32, 16)
            ' The red pixel gives this picture its own bytes, so one stored media file can be
            ' matched to it below.
            Image.SetPixel(3, 4, Color.Red)
            Image.Save(Picture, Imaging.ImageFormat.Png)
        End Using
        Ui.Run(Sub()
                   Ui.AsFullVersion(Sub()
                                     Dim Window As Twitter = Global.PrintScreen.My.Forms.Twitter
                                     Window.Display(AppSettings)
                                     ' Makes this file the recent capture, with no clip.
                                     PreviousWindow.ClipTheBoardOn = False
                                     PreviousWindow.ImageFilename = Picture
                                     Window.cbPhoto.Checked = True
                                     Window.cbStayOpen.Checked = True
                                     AppSettings.TweetUser.Credentials.Password = "wrong"
                                     Window.txtTweet.Text = "refused picture"
                                     ' The refused upload shows exactly "Tweet Error " with its
                                     ' trailing space.
                                     Assert.Equal({"Tweet Error "}, Boxes(Sub() Press(Window, Keys.Enter)))
                                     AppSettings.TweetUser.Credentials.Password = "secret"
                                     Window.cbStayOpen.Checked = False
                                     Window.txtTweet.Text = "with picture"
                                     Press(Window, Keys.Enter)
                                 End Sub)
               End Sub)
        ' The posted status is the text followed by the uploaded picture's address on the local
        ' server.
        Assert.True(Server.Saw("status tester: with picture http://127.0.0.1:"))
        ' Single fails unless exactly one stored file has the same bytes as the picture.
        Dim Stored As String = IO.Directory.GetFiles(IO.Path.Combine(Server.Folder, "media")).Single(Function(File) IO.File.ReadAllBytes(File).SequenceEqual(IO.File.ReadAllBytes(Picture)))

        Ui.Run(Sub()
                   Dim Window As New Twitter
                   ' On success TwitPicUpload returns the picture's address on the server; with a
                   ' wrong password it returns "" and posts no status, as checked below.
                   Dim Address As String = Window.TwitPicUpload(Picture, "", "tester", "secret")
                   Assert.Matches("^http://127\.0\.0\.1:\d+/media/\w+\.png$", Address)
                   ' Downloading from the returned address gives back the uploaded bytes.
                   Assert.Equal(IO.File.ReadAllBytes(Picture), New WebClient().DownloadData(Address))
                   Assert.Equal("", Window.TwitPicUpload(Picture, "refused", "tester", "wrong"))
                   Window.Dispose()
               End Sub)
        Assert.False(Server.Saw("status tester: refused"))
    End Sub

    <Fact>
    Public Sub NewFileInAWatchedFolderBecomesTheRecentImageAndAutoTwitPicSendsIt()
        Dim Watched As String = Ui.NewFolder
        Dim Picture As String = IO.Path.Combine(Watched, "watched.png")
        Ui.Run(Sub()
                   ' Makes sure the main window has been started before the monitoring settings
                   ' are saved.
                   Ui.MainWindow()
                   Dim Settings As frmSettingsForm = Global.PrintScreen.My.Forms.frmSettingsForm
                   Settings.Display(AppSettings)
                   ' The watch list holds only this test's new folder.
                   Settings.lbDirectories.Items.Clear()
                   Settings.lbDirectories.Items.Add(Watched)
                   Settings.cbDirectoryMoniterEnabled.Checked = True
                   Settings.txtTwitterUsername.Text = "tester"
                   Settings.txtTwitterPassword.Text = "secret"
                   Settings.btnSave.PerformClick()
                   Ui.AsFullVersion(Sub()
                                     Dim Window As Twitter = Global.PrintScreen.My.Forms.Twitter
                                     Window.Display(AppSettings)
                                     ' Calling the label's click handler is what leaves cbWatch
                                     ' checked, as asserted below.
                                     Handle(Window, "lblLength_Click", Window.lblLength, EventArgs.Empty)
                                     Window.txtTweet.Text = "watched"
                                 End Sub)
                   Assert.True(Global.PrintScreen.My.Forms.Twitter.cbWatch.Checked)
               End Sub)
        Try
            Using Image As New Bitmap(8, 8)
                ' A new file in the watched folder becomes the recent image and is then posted
                ' with the tweet text.
                Image.Save(Picture, Imaging.ImageFormat.Png)
            End Using
            Assert.True(Ui.WaitFor(Function() PreviousWindow.ImageFilename = Picture))
            Assert.True(Ui.WaitFor(Function() Server.Saw("status tester: watched http://127.0.0.1:")))
        Finally
            Ui.Run(Sub()
                       ' Runs even when a wait fails, so monitoring stops and no later test reacts
                       ' to new files.
                       AppSettings.DirectoryMoniterEnable = False
                       Global.PrintScreen.My.Forms.Twitter.Close()
                   End Sub)
        End Try
    End Sub
End Class
