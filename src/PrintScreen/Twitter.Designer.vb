<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Twitter
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtTweet = New System.Windows.Forms.TextBox()
        Me.cbPhoto = New System.Windows.Forms.CheckBox()
        Me.lblLength = New System.Windows.Forms.Label()
        Me.cbStayOpen = New System.Windows.Forms.CheckBox()
        Me.cbWatch = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'txtTweet
        '
        Me.txtTweet.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTweet.Location = New System.Drawing.Point(3, 17)
        Me.txtTweet.Multiline = True
        Me.txtTweet.Name = "txtTweet"
        Me.txtTweet.Size = New System.Drawing.Size(784, 64)
        Me.txtTweet.TabIndex = 0
        '
        'cbPhoto
        '
        Me.cbPhoto.AutoSize = True
        Me.cbPhoto.Location = New System.Drawing.Point(50, 1)
        Me.cbPhoto.Name = "cbPhoto"
        Me.cbPhoto.Size = New System.Drawing.Size(121, 17)
        Me.cbPhoto.TabIndex = 1
        Me.cbPhoto.Text = "Send Recent Image"
        Me.cbPhoto.UseVisualStyleBackColor = True
        '
        'lblLength
        '
        Me.lblLength.AutoSize = True
        Me.lblLength.Location = New System.Drawing.Point(12, 2)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.Size = New System.Drawing.Size(25, 13)
        Me.lblLength.TabIndex = 2
        Me.lblLength.Text = "140"
        Me.lblLength.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cbStayOpen
        '
        Me.cbStayOpen.AutoSize = True
        Me.cbStayOpen.Location = New System.Drawing.Point(177, 1)
        Me.cbStayOpen.Name = "cbStayOpen"
        Me.cbStayOpen.Size = New System.Drawing.Size(76, 17)
        Me.cbStayOpen.TabIndex = 3
        Me.cbStayOpen.Text = "Stay Open"
        Me.cbStayOpen.UseVisualStyleBackColor = True
        '
        'cbWatch
        '
        Me.cbWatch.AutoSize = True
        Me.cbWatch.Location = New System.Drawing.Point(259, 2)
        Me.cbWatch.Name = "cbWatch"
        Me.cbWatch.Size = New System.Drawing.Size(86, 17)
        Me.cbWatch.TabIndex = 4
        Me.cbWatch.Text = "Auto TwitPic"
        Me.cbWatch.UseVisualStyleBackColor = True
        Me.cbWatch.Visible = False
        '
        'Twitter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 84)
        Me.Controls.Add(Me.txtTweet)
        Me.Controls.Add(Me.cbStayOpen)
        Me.Controls.Add(Me.lblLength)
        Me.Controls.Add(Me.cbPhoto)
        Me.Controls.Add(Me.cbWatch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "Twitter"
        Me.Text = "Twitter"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTweet As System.Windows.Forms.TextBox
    Friend WithEvents cbPhoto As System.Windows.Forms.CheckBox
    Friend WithEvents lblLength As System.Windows.Forms.Label
    Friend WithEvents cbStayOpen As System.Windows.Forms.CheckBox
    Friend WithEvents cbWatch As System.Windows.Forms.CheckBox

End Class
