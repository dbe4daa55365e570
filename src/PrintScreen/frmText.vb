''' <summary>
''' A resizable text window whose text box width follows the form and whose font size scales with
''' the form's height; activating and deactivating it shows and hides the bar.
''' </summary>
Public Class frmText

    Private Sub frmText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources._2008_12_23_21_12_19___Blank_SeltaRa_icon
        Me.Text = "Text Box"
    End Sub

    Private Sub frmText_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Borderless windows keep their current size and font.
        If Me.FormBorderStyle <> Windows.Forms.FormBorderStyle.None Then
            Dim fntSize As Single = 8.25

            txtText.Width = (Me.Width - 16)
            ' For example, a height of 100 gives (100 - 42) * 0.663 = 38.45 points. Heights of 48
            ' or less give at most 3.98, which is skipped, so the previous font stays.
            fntSize = (Me.Height - 42) * 0.663F
            If (fntSize > 4) Then
                Dim OldFont As System.Drawing.Font = txtText.Font
                txtText.Font = New System.Drawing.Font(txtText.Font.Name, fntSize, Drawing.FontStyle.Regular)
                ' The font made by the previous resize is released; the window's own font is kept.
                If OldFont IsNot Me.Font Then OldFont.Dispose()
            End If

        End If
    End Sub

    Private Sub frmText_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ShowBar(Me)
    End Sub

    Private Sub frmText_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        HideBar(Me)
    End Sub

End Class
