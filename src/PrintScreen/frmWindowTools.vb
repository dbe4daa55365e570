''' <summary>
''' A small palette of buttons that each open one screen tool. The blackout bar is created through
''' MultiWindowList as a new BlackOut window on each click, while the other buttons call Show on
''' their named forms.
''' </summary>
Public Class frmWindowTools

    Private Sub WindowTools_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = frmPrintScreen.Icon
        Me.Text = "Window Tools"
    End Sub

    Private Sub btnBlackoutBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBlackoutBar.Click
        ' Each click asks MultiWindowList for another BlackOut window rather than reusing an
        ' existing one.
        MultiWindowList.CreateNewWindow(MultipleWindowClass.WindowType.BlackOut)
    End Sub

    Private Sub btnFastClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFastClock.Click
        frmFastClock.Show()
    End Sub

    Private Sub btnVerticalRuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerticalRuler.Click
        frmRulerVertical.Show()
    End Sub

    Private Sub btnHorizRuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHorizRuler.Click
        frmRulerHorizontal.Show()
    End Sub

    Private Sub btnScreenClip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScreenClip.Click
        frmClipTheBoard.Show()
    End Sub
End Class
