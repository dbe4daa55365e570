''' <summary>
''' The time of day to the millisecond, refreshed by a timer.
''' </summary>
Public Class frmFastClock

    Private Sub frmFastClock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources._2008_12_23_21_12_19___Blank_SeltaRa_icon
        Me.Text = "Fast Clock"
        Me.BackgroundImage = My.Resources.FastTimeBack_A
        tmrClock.Enabled = True
    End Sub

    Private Sub tmrClock_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClock.Tick
        lblTime.Text = Now.ToString("HH:mm:ss.fff")
    End Sub
End Class
