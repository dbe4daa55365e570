<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExpiredMilk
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
        Me.pctAboutPicture = New System.Windows.Forms.PictureBox
        Me.lblTheNews = New System.Windows.Forms.Label
        Me.txtChoices = New System.Windows.Forms.TextBox
        Me.btnBuy = New System.Windows.Forms.Button
        Me.btnPeruse = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.prcPuchase = New System.Diagnostics.Process
        CType(Me.pctAboutPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pctAboutPicture
        '
        Me.pctAboutPicture.Location = New System.Drawing.Point(12, 12)
        Me.pctAboutPicture.Name = "pctAboutPicture"
        Me.pctAboutPicture.Size = New System.Drawing.Size(256, 256)
        Me.pctAboutPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctAboutPicture.TabIndex = 2
        Me.pctAboutPicture.TabStop = False
        '
        'lblTheNews
        '
        Me.lblTheNews.AutoSize = True
        Me.lblTheNews.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTheNews.Location = New System.Drawing.Point(274, 12)
        Me.lblTheNews.Name = "lblTheNews"
        Me.lblTheNews.Size = New System.Drawing.Size(171, 29)
        Me.lblTheNews.TabIndex = 3
        Me.lblTheNews.Text = "Expired Milk?"
        '
        'txtChoices
        '
        Me.txtChoices.AcceptsReturn = True
        Me.txtChoices.BackColor = System.Drawing.SystemColors.Control
        Me.txtChoices.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtChoices.Location = New System.Drawing.Point(295, 44)
        Me.txtChoices.Multiline = True
        Me.txtChoices.Name = "txtChoices"
        Me.txtChoices.ReadOnly = True
        Me.txtChoices.Size = New System.Drawing.Size(387, 224)
        Me.txtChoices.TabIndex = 4
        '
        'btnBuy
        '
        Me.btnBuy.Location = New System.Drawing.Point(319, 157)
        Me.btnBuy.Name = "btnBuy"
        Me.btnBuy.Size = New System.Drawing.Size(340, 23)
        Me.btnBuy.TabIndex = 1
        Me.btnBuy.Text = "Purchase the program via PayPal and download the full version."
        Me.btnBuy.UseVisualStyleBackColor = True
        '
        'btnPeruse
        '
        Me.btnPeruse.Location = New System.Drawing.Point(319, 186)
        Me.btnPeruse.Name = "btnPeruse"
        Me.btnPeruse.Size = New System.Drawing.Size(340, 23)
        Me.btnPeruse.TabIndex = 2
        Me.btnPeruse.Text = "Visit the program's website and ponder your decision."
        Me.btnPeruse.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(319, 215)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(113, 23)
        Me.btnExit.TabIndex = 0
        Me.btnExit.Text = "Exit the application"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(438, 220)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 39)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "--- though you will need to go to the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Control Panel and Uninstal" & _
            "l the trial " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "program yourself."
        '
        'prcPuchase
        '
        Me.prcPuchase.StartInfo.Domain = ""
        Me.prcPuchase.StartInfo.LoadUserProfile = False
        Me.prcPuchase.StartInfo.Password = Nothing
        Me.prcPuchase.StartInfo.StandardErrorEncoding = Nothing
        Me.prcPuchase.StartInfo.StandardOutputEncoding = Nothing
        Me.prcPuchase.StartInfo.UserName = ""
        Me.prcPuchase.SynchronizingObject = Me
        '
        'frmExpiredMilk
        '
        Me.AcceptButton = Me.btnExit
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(705, 284)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnPeruse)
        Me.Controls.Add(Me.btnBuy)
        Me.Controls.Add(Me.txtChoices)
        Me.Controls.Add(Me.lblTheNews)
        Me.Controls.Add(Me.pctAboutPicture)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmExpiredMilk"
        Me.Text = "frmExpiredMilk"
        Me.TopMost = True
        CType(Me.pctAboutPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pctAboutPicture As System.Windows.Forms.PictureBox
    Friend WithEvents lblTheNews As System.Windows.Forms.Label
    Friend WithEvents txtChoices As System.Windows.Forms.TextBox
    Friend WithEvents btnBuy As System.Windows.Forms.Button
    Friend WithEvents btnPeruse As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents prcPuchase As System.Diagnostics.Process
End Class
