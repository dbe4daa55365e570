''' <summary>
''' Shared helpers for the forms: the About text, date strings for file and folder names, a launch
''' of the purchase web page process, title-bar hiding and showing, ruler tick drawing and a Twitter
''' credential check. HideBar and ShowBar move the window by the same offsets in opposite
''' directions, so they are meant to be called alternately.
''' </summary>
Module Routines


    Friend Function About() As String
        Dim LineBreak As String = vbCrLf
        Dim App As String = My.Application.Info.Description & LineBreak & LineBreak

        About = Application.ProductName & LineBreak & "Version " & Application.ProductVersion & LineBreak & My.Application.Info.Copyright & LineBreak & "All Rights Reserved" & LineBreak & LineBreak & App & LineBreak
    End Function


    Friend Function FormatNameDate(ByRef PhotoDate As Date, ByRef Method As String) As String

        Dim yr As Integer, MD As Integer, dy As Integer, hr As Integer, mn As Integer, sc As Integer, ms As Integer
        Dim dayStr As String, monthStr As String, msStr As String, secStr As String, minuteStr As String, hourStr As String, yearStr As String

        yr = Year(PhotoDate)
        MD = Month(PhotoDate)
        dy = DateAndTime.Day(PhotoDate)

        hr = Hour(PhotoDate)
        mn = Minute(PhotoDate)
        sc = Second(PhotoDate)
        ms = PhotoDate.Millisecond

        yearStr = Right("0000" & yr.ToString, 4)
        monthStr = Right("00" & MD.ToString, 2)
        dayStr = Right("00" & dy.ToString, 2)

        hourStr = Right("00" & hr.ToString, 2)
        minuteStr = Right("00" & mn.ToString, 2)
        secStr = Right("00" & sc.ToString, 2)
        msStr = Right("000" & ms.ToString, 3)

        If Method = "File" Then
            FormatNameDate = yearStr & "-" & monthStr & "-" & dayStr & " " & hourStr & "." & minuteStr & "." & secStr & "." & msStr
        Else
            If Method = "Dir" Then
                FormatNameDate = yearStr & "-" & monthStr
            Else
                FormatNameDate = PhotoDate.ToString
            End If
        End If

    End Function


    Public Sub PurchaseProgram()

        frmPrintScreen.prcWebPage.Start()

    End Sub


    ''' <summary>
    ''' Removing the border shifts the window right 8 and down 26 pixels; calling it twice in a row
    ''' shifts it twice, because nothing records whether the bar is already hidden.
    ''' </summary>
    Friend Sub HideBar(ByRef Window As Form)

        Window.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Window.Location = New Point(Window.Location.X + 8, Window.Location.Y + 26)

    End Sub


    ''' <summary>
    ''' Undoes HideBar's offset, so a HideBar then ShowBar pair leaves the window where it started.
    ''' </summary>
    Friend Sub ShowBar(ByRef Window As Form)

        Window.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        Window.Location = New Point(Window.Location.X - 8, Window.Location.Y - 26)

    End Sub

    ''' <summary>
    ''' Pixel ticks along a ruler window: every 10 pixels, longer every 50, numbered every 100.
    ''' </summary>
    Friend Sub DrawRuler(ByVal Graphics As Graphics, ByVal Length As Integer, ByVal Vertical As Boolean, ByVal Font As Font)
        ' The loop stops at the last multiple of 10 not above Length: a Length of 95 draws its
        ' final tick at 90.
        For Position As Integer = 0 To Length Step 10
            ' Multiples of 50 (0, 50, 100...) get 14-pixel ticks and the rest 7, so every numbered
            ' position also has a long tick.
            Dim Tick As Integer = If(Position Mod 50 = 0, 14, 7)
            If Vertical Then
                Graphics.DrawLine(Pens.Black, 0, Position, Tick, Position)
            Else
                Graphics.DrawLine(Pens.Black, Position, 0, Position, Tick)
            End If
            If Position Mod 100 = 0 Then
                ' The label starts at the tick's far end: to the right of it on a vertical ruler,
                ' below it on a horizontal one.
                Graphics.DrawString(Position.ToString, Font, Brushes.Black, If(Vertical, New PointF(Tick, Position), New PointF(Position, Tick)))
            End If
        Next
    End Sub

    Friend Function VerifyTweeter(ByRef appset As AppSettingsClass) As Boolean
        ' The result is stored on the credentials before it is returned, so callers can read
        ' Verified later without another call to Twitter.
        appset.TweetUser.Credentials.Verified = TwitterVB.Twitter.VerifyCredentials(appset.TweetUser.Credentials.Username, appset.TweetUser.Credentials.Password)
        Return appset.TweetUser.Credentials.Verified
    End Function

End Module
