''' <summary>
''' A clipping window. GetWindowBitmapRectangle gives its area in screen coordinates, inset by 8
''' pixels on the sides and bottom and 26 pixels at the top.
''' </summary>
Public Class frmClipTheBoard

    Private Sub ClipTheBoard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources._2008_12_23_21_12_19___Blank_SeltaRa_icon
        Me.Text = "Clip the Clipboard"
    End Sub

    Friend Function GetWindowBitmapRectangle() As Rectangle

        GetWindowBitmapRectangle = New Rectangle(Me.Location.X + 8, Me.Location.Y + 26, Me.Width - 8 - 8, (Me.Height - 26) - 8)


    End Function

End Class
