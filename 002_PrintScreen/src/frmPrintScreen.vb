Module Definitions
    ''' <summary>
    ''' Application-wide shared instances, created once and used by every form.
    ''' </summary>
    Friend ExpiredMilk As New ScreenAssist.ExpiredMilkClass(My.Application.Info, ScreenAssist.ExpiredMilkClass.Product.PrintScreen)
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
        MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
        ' False lets several copies of the program run at the same time.
        Me.IsSingleInstance = False
        Me.EnableVisualStyles = True
        Me.SaveMySettingsOnExit = True
        ' The program exits only after every open form closes, including overlay windows opened
        ' through MultiWindowList.
        Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
    End Sub

    Protected Overrides Sub OnCreateMainForm()
        Me.MainForm = My.Forms.frmPrintScreen
    End Sub
End Class
End Namespace
