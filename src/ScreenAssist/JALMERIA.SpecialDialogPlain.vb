''' <summary>
''' Shows a simple text dialog: Display copies the given title, icon and text onto the form, shows
''' it non-modally, then fills the picture box with Artwork or, when Artwork is Nothing, a bundled
''' blank image, and deselects the text. The close button closes the form.
''' </summary>
Public Class frmSpecialDialogPlain

    Private Sub frmSpecialDialogPlain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub


    Public Sub Display(ByVal Title As String, ByVal Text As String, ByRef ExpiredMilk As ExpiredMilkClass, _
                   ByRef Icon As System.Drawing.Icon, ByRef Artwork As System.Drawing.Bitmap)
        Me.Icon = Icon
        Me.Text = Title
        txtDialog.Text = Text
        Me.Show()
        If IsNothing(Artwork) = True Then
            pctAboutPicture.Image = My.Resources._2008_12_23_21_12_39___Blank_SeltaRa_icon
        Else
            pctAboutPicture.Image = Artwork
        End If
        Updatescreen()
        txtDialog.DeselectAll()
    End Sub

    Private Sub Updatescreen()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
