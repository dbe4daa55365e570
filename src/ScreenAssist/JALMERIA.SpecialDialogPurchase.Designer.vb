<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpecialDialogPurchase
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSpecialDialogPurchase))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDialog = New System.Windows.Forms.RichTextBox()
        Me.pctAboutPicture = New System.Windows.Forms.PictureBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnFullVersion = New System.Windows.Forms.Button()
        Me.btnTrialBuy = New System.Windows.Forms.Button()
        Me.btnTrialAbout = New System.Windows.Forms.Button()
        Me.prcPuchase = New System.Diagnostics.Process()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pctAboutPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(274, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(347, 235)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 0
        '
        'txtDialog
        '
        Me.txtDialog.BackColor = System.Drawing.SystemColors.Control
        Me.txtDialog.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDialog.Location = New System.Drawing.Point(280, 20)
        Me.txtDialog.Name = "txtDialog"
        Me.txtDialog.Size = New System.Drawing.Size(335, 213)
        Me.txtDialog.TabIndex = 5
        Me.txtDialog.Text = ""
        '
        'pctAboutPicture
        '
        Me.pctAboutPicture.Location = New System.Drawing.Point(12, 12)
        Me.pctAboutPicture.Name = "pctAboutPicture"
        Me.pctAboutPicture.Size = New System.Drawing.Size(256, 256)
        Me.pctAboutPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pctAboutPicture.TabIndex = 1
        Me.pctAboutPicture.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(546, 245)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnFullVersion
        '
        Me.btnFullVersion.Location = New System.Drawing.Point(274, 245)
        Me.btnFullVersion.Name = "btnFullVersion"
        Me.btnFullVersion.Size = New System.Drawing.Size(266, 23)
        Me.btnFullVersion.TabIndex = 1
        Me.btnFullVersion.Text = "How To Get The Full Version Of This Program"
        Me.btnFullVersion.UseVisualStyleBackColor = True
        '
        'btnTrialBuy
        '
        Me.btnTrialBuy.Location = New System.Drawing.Point(274, 245)
        Me.btnTrialBuy.Name = "btnTrialBuy"
        Me.btnTrialBuy.Size = New System.Drawing.Size(131, 23)
        Me.btnTrialBuy.TabIndex = 2
        Me.btnTrialBuy.Text = "Buy"
        Me.btnTrialBuy.UseVisualStyleBackColor = True
        '
        'btnTrialAbout
        '
        Me.btnTrialAbout.Location = New System.Drawing.Point(414, 245)
        Me.btnTrialAbout.Name = "btnTrialAbout"
        Me.btnTrialAbout.Size = New System.Drawing.Size(126, 23)
        Me.btnTrialAbout.TabIndex = 3
        Me.btnTrialAbout.Text = "About"
        Me.btnTrialAbout.UseVisualStyleBackColor = True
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
        'frmSpecialDialogPurchase
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(633, 280)
        Me.Controls.Add(Me.btnTrialAbout)
        Me.Controls.Add(Me.btnTrialBuy)
        Me.Controls.Add(Me.btnFullVersion)
        Me.Controls.Add(Me.txtDialog)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.pctAboutPicture)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "SpecialDialog"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pctAboutPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pctAboutPicture As System.Windows.Forms.PictureBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtDialog As System.Windows.Forms.RichTextBox
    Friend WithEvents btnFullVersion As System.Windows.Forms.Button
    Friend WithEvents btnTrialBuy As System.Windows.Forms.Button
    Friend WithEvents btnTrialAbout As System.Windows.Forms.Button
    Friend WithEvents prcPuchase As System.Diagnostics.Process
End Class
