Imports System.Collections.Concurrent
Imports System.Threading
Imports Microsoft.VisualBasic.ApplicationServices
Imports ScreenAssist

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' window work on one thread that pumps messages between jobs, as the program's
''' own thread does: the default form instances belong to the thread that made them.
''' </summary>
Friend Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        Dim Pump As New Thread(Sub()
                                   Do
                                       Dim Job As Action = Nothing
                                       If Work.TryTake(Job, 10) Then Job() Else Application.DoEvents()
                                   Loop
                               End Sub)
        Pump.IsBackground = True
        Pump.SetApartmentState(ApartmentState.STA)
        Pump.Start()
        Return Pump
    End Function

    Friend Sub Run(ByVal Job As Action)
        Dim Failure As Exception = Nothing
        Using Done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             Job()
                         Catch ex As Exception
                             Failure = ex
                         End Try
                         Done.Set()
                     End Sub)
            Done.Wait()
        End Using
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    Friend Function Run(Of T)(ByVal Job As Func(Of T)) As T
        Dim Result As T = Nothing
        Run(Sub() Result = Job())
        Return Result
    End Function

    ''' <summary>
    ''' Waits while the window thread handles its timers, until Condition holds or 15 seconds pass.
    ''' </summary>
    Friend Function WaitFor(ByVal Condition As Func(Of Boolean)) As Boolean
        Dim Deadline As Date = Now.AddSeconds(15)
        Do Until Run(Condition)
            If Now > Deadline Then Return False
            Thread.Sleep(100)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' The program's main window, started once as the program starts it. Only on the window thread.
    ''' </summary>
    Friend Function MainWindow() As frmPrintScreen
        Dim Main As frmPrintScreen = Global.PrintScreen.My.Forms.frmPrintScreen
        If Not Main.Visible Then
            Global.PrintScreen.My.Settings.InstallDate = ""
            Main.Show()
        End If
        Return Main
    End Function

    ''' <summary>
    ''' Runs Job with the full version, set by the test itself; the trial comes back afterwards.
    ''' </summary>
    Friend Sub AsFullVersion(ByVal Job As Action)
        Dim Trial As ExpiredMilkClass = ExpiredMilk
        ExpiredMilk = New ExpiredMilkClass(New AssemblyInfo(GetType(Object).Assembly), ExpiredMilkClass.Product.PrintScreen)
        AppSettings.ThisIsATrialVersion = False
        Try
            Job()
        Finally
            ExpiredMilk = Trial
            AppSettings.ThisIsATrialVersion = Trial.ThisIsATrialVersion
        End Try
    End Sub

    Friend Function OpenWindows(Of T As Form)() As List(Of T)
        Return Application.OpenForms.OfType(Of T).ToList
    End Function

    Friend Function NewFolder() As String
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath, "PrintScreen.Tests", Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    Friend Sub Bash(ByVal Command As String)
        Using Shell As Process = Process.Start(New ProcessStartInfo("bash", "-c """ & Command & """") With {.UseShellExecute = False})
            Shell.WaitForExit()
        End Using
    End Sub
End Module
