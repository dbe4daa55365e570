''' <summary>
''' Shows an expired-trial notice for the product held by an ExpiredMilkClass object. Display must
''' run before any button is clicked, because it stores the object that every click handler reads to
''' choose a web link, which is then opened by starting prcPuchase with that link as its file name.
''' </summary>
Public Class frmExpiredMilk

    Private Sub frmExpiredMilk_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    ''' <summary>
    ''' Front end to show this form an give it an expired milk object
    ''' to study... When everything is to your liking... Show yourself
    ''' friends.
    ''' </summary>
    ''' <param name="ExpiredMilk"></param>
    ''' <param name="Icon"></param>
    ''' <remarks></remarks>
    Public Sub Display(ByRef ExpiredMilk As ExpiredMilkClass, ByRef Icon As System.Drawing.Icon, ByRef Artwork As Bitmap)
        Me.ExpiredMilkFrm = ExpiredMilk
        Me.Show()
        Me.Icon = Icon

        Me.Text = ExpiredMilk.RefAppInfo.AssemblyName & " Trial Expired."

        ' Every "<APPNAME>" placeholder in the resource text becomes the assembly title.
        Me.txtChoices.Text = My.Resources.ExpiredMilk.Replace("<APPNAME>", Me.ExpiredMilkFrm.RefAppInfo.Title)

        ' Without artwork, the blank icon resource is shown instead.
        If IsNothing(Artwork) Then
            Me.pctAboutPicture.Image = My.Resources._2008_12_23_21_12_39___Blank_SeltaRa_icon
        Else
            Me.pctAboutPicture.Image = Artwork
        End If
        txtChoices.DeselectAll()

    End Sub
    Private ExpiredMilkFrm As ExpiredMilkClass
    Private Sub btnBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click
        ' BuyLink gives the purchase link for the stored product, or the home page for Other and
        ' unlisted values.
        prcPuchase.StartInfo.FileName = ExpiredMilkFrm.BuyLink
        prcPuchase.Start()
    End Sub

    Private Sub btnPeruse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeruse.Click
        prcPuchase.StartInfo.FileName = ExpiredMilkFrm.AppsWebPage
        prcPuchase.Start()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' This ends the whole application, not just this form.
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub pctAboutPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pctAboutPicture.Click
        prcPuchase.StartInfo.FileName = ExpiredMilkFrm.AppsWebPage
        prcPuchase.Start()
    End Sub
End Class
