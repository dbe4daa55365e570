''' <summary>
''' Paints the form through DrawRuler with its client width, False and its own font. Each resize
''' invalidates the form, so the next Paint draws again at the new width. Load sets only the icon
''' and title.
''' </summary>
Public Class frmRulerHorizontal

    Private Sub frmRulerHorizontal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources._2008_12_23_21_12_19___Blank_SeltaRa_icon
        Me.Text = "Horizontal Ruler"
    End Sub

    Private Sub frmRulerHorizontal_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        DrawRuler(e.Graphics, Me.ClientSize.Width, False, Me.Font)
    End Sub

    Private Sub frmRulerHorizontal_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Invalidate()
    End Sub
End Class
