''' <summary>
''' A top-most, see-through cover window. While it is active it shows its border at 75% opacity;
''' when it loses focus it drops the border through HideBar and turns fully opaque, hiding what lies
''' beneath.
''' </summary>
Public Class frmBlackOutBar
    Private OpaqueValue As Double = 0.75

    Private Sub frmBlackOutBar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources._2008_12_23_21_12_19___Blank_SeltaRa_icon
        Me.Text = "Blackout Bar"
        Me.Opacity = OpaqueValue
        Me.TopMost = True
    End Sub

    Private Sub frmBlackOutBar_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ShowBar(Me)
        Me.Opacity = OpaqueValue
    End Sub

    Private Sub frmBlackOutBar_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        HideBar(Me)
        Me.Opacity = 1
    End Sub


End Class
