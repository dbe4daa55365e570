''' <summary>
''' Shows a dialog whose buttons depend on the trial state of the ExpiredMilkClass instance passed
''' to Display. Display stores that instance and its trial flag, then Updatescreen chooses between
''' one full-version button and a pair of trial buttons. Each button and the picture open a link
''' from the stored instance through prcPuchase, so Display must run before any click.
''' </summary>
Public Class frmSpecialDialogPurchase

    ''' <summary>
    ''' Kept from Display so the click handlers can read its links later.
    ''' </summary>
    Private ExpiredMilkFrm As ExpiredMilkClass
    Private ThisIsATrialVersion As Boolean = True

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Public Sub Display(ByVal Title As String, ByVal Text As String, ByRef ExpiredMilk As ExpiredMilkClass, _
                       ByRef Icon As System.Drawing.Icon, ByRef Artwork As System.Drawing.Bitmap)
        'uses just one window
        Me.Icon = Icon
        Me.Text = Title
        txtDialog.Text = Text
        ' The flag is copied into the field because Updatescreen reads the field, not the stored
        ' instance.
        ThisIsATrialVersion = ExpiredMilk.ThisIsATrialVersion
        ExpiredMilkFrm = ExpiredMilk
        If IsNothing(Artwork) = True Then
            pctAboutPicture.Image = My.Resources._2008_12_23_21_12_39___Blank_SeltaRa_icon
        Else
            pctAboutPicture.Image = Artwork
        End If
        Updatescreen()
        ' Runs after Updatescreen, so for the Other product this caption replaces the one
        ' Updatescreen set; in trial mode that button is hidden anyway.
        If ExpiredMilkFrm.ThisProduct = ExpiredMilkClass.Product.Other Then
            btnFullVersion.Text = "More About SeltaRa"
        End If
        txtDialog.DeselectAll()
        ' Shown only after text, image and buttons are in place.
        Me.Show()
    End Sub

    Private Sub Updatescreen()

        If ThisIsATrialVersion = False Then
            btnFullVersion.Visible = True
            btnTrialAbout.Visible = False
            btnTrialBuy.Visible = False
            btnFullVersion.Text = "More About This Program"
        Else
            btnFullVersion.Visible = False
            btnTrialAbout.Visible = True
            btnTrialBuy.Visible = True
            btnTrialAbout.Text = "About This Program"
            btnTrialBuy.Text = "Purchase This Program"
        End If
    End Sub

    Private Sub SpecialDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub


    Private Sub btnFullVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFullVersion.Click
        ProgramInfo()
    End Sub

    Private Sub pctAboutPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pctAboutPicture.Click
        CompanyInfo()
    End Sub

    Private Sub btnTrialBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrialBuy.Click
        BuyProgram()
    End Sub

    Private Sub btnTrialAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrialAbout.Click
        ProgramInfo()
    End Sub

    Private Sub BuyProgram()
        ' The same process component serves every link, with only its FileName changed before each
        ' Start.
        prcPuchase.StartInfo.FileName = ExpiredMilkFrm.BuyLink
        prcPuchase.Start()
    End Sub

    Private Sub ProgramInfo()
        prcPuchase.StartInfo.FileName = ExpiredMilkFrm.AppsWebPage
        prcPuchase.Start()
    End Sub

    Private Sub CompanyInfo()
        prcPuchase.StartInfo.FileName = ExpiredMilkFrm.SeltaRaHomepage
        prcPuchase.Start()
    End Sub

End Class
