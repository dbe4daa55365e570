<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettingsForm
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
        Me.txtSaveDirectory = New System.Windows.Forms.TextBox()
        Me.rbImgBmp = New System.Windows.Forms.RadioButton()
        Me.rbImgJpeg = New System.Windows.Forms.RadioButton()
        Me.txtCycleInterval = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbImgWmf = New System.Windows.Forms.RadioButton()
        Me.rbImgPng = New System.Windows.Forms.RadioButton()
        Me.rbImgTiff = New System.Windows.Forms.RadioButton()
        Me.rbImgGif = New System.Windows.Forms.RadioButton()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.cbClearClipWindow = New System.Windows.Forms.CheckBox()
        Me.btnFolder = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tbPrintscreen = New System.Windows.Forms.TabPage()
        Me.tbTwitter = New System.Windows.Forms.TabPage()
        Me.lblAccepted = New System.Windows.Forms.Label()
        Me.btnVerify = New System.Windows.Forms.Button()
        Me.txtTwitterPassword = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTwitterUsername = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbDirectoryMoniter = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lbDirectories = New System.Windows.Forms.ListBox()
        Me.cbDirectoryMoniterEnabled = New System.Windows.Forms.CheckBox()
        Me.btnAddDirectory = New System.Windows.Forms.Button()
        Me.fldSaveFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.fldWatch = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tbPrintscreen.SuspendLayout()
        Me.tbTwitter.SuspendLayout()
        Me.tbDirectoryMoniter.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSaveDirectory
        '
        Me.txtSaveDirectory.Location = New System.Drawing.Point(86, 69)
        Me.txtSaveDirectory.Name = "txtSaveDirectory"
        Me.txtSaveDirectory.Size = New System.Drawing.Size(184, 20)
        Me.txtSaveDirectory.TabIndex = 1
        '
        'rbImgBmp
        '
        Me.rbImgBmp.AutoSize = True
        Me.rbImgBmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbImgBmp.Location = New System.Drawing.Point(6, 25)
        Me.rbImgBmp.Name = "rbImgBmp"
        Me.rbImgBmp.Size = New System.Drawing.Size(89, 17)
        Me.rbImgBmp.TabIndex = 0
        Me.rbImgBmp.TabStop = True
        Me.rbImgBmp.Text = "Bitmap Image"
        Me.rbImgBmp.UseVisualStyleBackColor = True
        '
        'rbImgJpeg
        '
        Me.rbImgJpeg.AutoSize = True
        Me.rbImgJpeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbImgJpeg.Location = New System.Drawing.Point(6, 48)
        Me.rbImgJpeg.Name = "rbImgJpeg"
        Me.rbImgJpeg.Size = New System.Drawing.Size(80, 17)
        Me.rbImgJpeg.TabIndex = 2
        Me.rbImgJpeg.TabStop = True
        Me.rbImgJpeg.Text = "Jpeg Image"
        Me.rbImgJpeg.UseVisualStyleBackColor = True
        '
        'txtCycleInterval
        '
        Me.txtCycleInterval.Location = New System.Drawing.Point(86, 115)
        Me.txtCycleInterval.Name = "txtCycleInterval"
        Me.txtCycleInterval.Size = New System.Drawing.Size(60, 20)
        Me.txtCycleInterval.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(69, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Save Directory"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(69, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(199, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Cycle Interval (miliseconds)"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(592, 252)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(511, 252)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbImgWmf)
        Me.GroupBox1.Controls.Add(Me.rbImgPng)
        Me.GroupBox1.Controls.Add(Me.rbImgTiff)
        Me.GroupBox1.Controls.Add(Me.rbImgGif)
        Me.GroupBox1.Controls.Add(Me.rbImgBmp)
        Me.GroupBox1.Controls.Add(Me.rbImgJpeg)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(328, 49)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(229, 100)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Image Type"
        '
        'rbImgWmf
        '
        Me.rbImgWmf.AutoSize = True
        Me.rbImgWmf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbImgWmf.Location = New System.Drawing.Point(126, 71)
        Me.rbImgWmf.Name = "rbImgWmf"
        Me.rbImgWmf.Size = New System.Drawing.Size(79, 17)
        Me.rbImgWmf.TabIndex = 5
        Me.rbImgWmf.TabStop = True
        Me.rbImgWmf.Text = "Wmf Image"
        Me.rbImgWmf.UseVisualStyleBackColor = True
        '
        'rbImgPng
        '
        Me.rbImgPng.AutoSize = True
        Me.rbImgPng.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbImgPng.Location = New System.Drawing.Point(6, 71)
        Me.rbImgPng.Name = "rbImgPng"
        Me.rbImgPng.Size = New System.Drawing.Size(76, 17)
        Me.rbImgPng.TabIndex = 4
        Me.rbImgPng.TabStop = True
        Me.rbImgPng.Text = "Png Image"
        Me.rbImgPng.UseVisualStyleBackColor = True
        '
        'rbImgTiff
        '
        Me.rbImgTiff.AutoSize = True
        Me.rbImgTiff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbImgTiff.Location = New System.Drawing.Point(126, 25)
        Me.rbImgTiff.Name = "rbImgTiff"
        Me.rbImgTiff.Size = New System.Drawing.Size(72, 17)
        Me.rbImgTiff.TabIndex = 1
        Me.rbImgTiff.TabStop = True
        Me.rbImgTiff.Text = "Tiff Image"
        Me.rbImgTiff.UseVisualStyleBackColor = True
        '
        'rbImgGif
        '
        Me.rbImgGif.AutoSize = True
        Me.rbImgGif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbImgGif.Location = New System.Drawing.Point(126, 48)
        Me.rbImgGif.Name = "rbImgGif"
        Me.rbImgGif.Size = New System.Drawing.Size(70, 17)
        Me.rbImgGif.TabIndex = 3
        Me.rbImgGif.TabStop = True
        Me.rbImgGif.Text = "Gif Image"
        Me.rbImgGif.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(430, 252)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 6
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'cbClearClipWindow
        '
        Me.cbClearClipWindow.AutoSize = True
        Me.cbClearClipWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClearClipWindow.Location = New System.Drawing.Point(73, 141)
        Me.cbClearClipWindow.Name = "cbClearClipWindow"
        Me.cbClearClipWindow.Size = New System.Drawing.Size(249, 24)
        Me.cbClearClipWindow.TabIndex = 3
        Me.cbClearClipWindow.Text = "Clear the clip window after save"
        Me.cbClearClipWindow.UseVisualStyleBackColor = True
        '
        'btnFolder
        '
        Me.btnFolder.Location = New System.Drawing.Point(276, 67)
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.Size = New System.Drawing.Size(25, 23)
        Me.btnFolder.TabIndex = 9
        Me.btnFolder.Text = "..."
        Me.btnFolder.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tbPrintscreen)
        Me.TabControl1.Controls.Add(Me.tbTwitter)
        Me.TabControl1.Controls.Add(Me.tbDirectoryMoniter)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(659, 234)
        Me.TabControl1.TabIndex = 10
        '
        'tbPrintscreen
        '
        Me.tbPrintscreen.Controls.Add(Me.Label1)
        Me.tbPrintscreen.Controls.Add(Me.btnFolder)
        Me.tbPrintscreen.Controls.Add(Me.txtSaveDirectory)
        Me.tbPrintscreen.Controls.Add(Me.cbClearClipWindow)
        Me.tbPrintscreen.Controls.Add(Me.txtCycleInterval)
        Me.tbPrintscreen.Controls.Add(Me.Label2)
        Me.tbPrintscreen.Controls.Add(Me.GroupBox1)
        Me.tbPrintscreen.Location = New System.Drawing.Point(4, 22)
        Me.tbPrintscreen.Name = "tbPrintscreen"
        Me.tbPrintscreen.Padding = New System.Windows.Forms.Padding(3)
        Me.tbPrintscreen.Size = New System.Drawing.Size(651, 208)
        Me.tbPrintscreen.TabIndex = 0
        Me.tbPrintscreen.Text = "Printscreen"
        Me.tbPrintscreen.UseVisualStyleBackColor = True
        '
        'tbTwitter
        '
        Me.tbTwitter.Controls.Add(Me.lblAccepted)
        Me.tbTwitter.Controls.Add(Me.btnVerify)
        Me.tbTwitter.Controls.Add(Me.txtTwitterPassword)
        Me.tbTwitter.Controls.Add(Me.Label4)
        Me.tbTwitter.Controls.Add(Me.txtTwitterUsername)
        Me.tbTwitter.Controls.Add(Me.Label3)
        Me.tbTwitter.Location = New System.Drawing.Point(4, 22)
        Me.tbTwitter.Name = "tbTwitter"
        Me.tbTwitter.Size = New System.Drawing.Size(651, 208)
        Me.tbTwitter.TabIndex = 1
        Me.tbTwitter.Text = "Twitter"
        Me.tbTwitter.UseVisualStyleBackColor = True
        '
        'lblAccepted
        '
        Me.lblAccepted.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccepted.Location = New System.Drawing.Point(286, 166)
        Me.lblAccepted.Name = "lblAccepted"
        Me.lblAccepted.Size = New System.Drawing.Size(78, 20)
        Me.lblAccepted.TabIndex = 5
        Me.lblAccepted.Text = "Verified"
        Me.lblAccepted.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnVerify
        '
        Me.btnVerify.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerify.Location = New System.Drawing.Point(287, 131)
        Me.btnVerify.Name = "btnVerify"
        Me.btnVerify.Size = New System.Drawing.Size(75, 32)
        Me.btnVerify.TabIndex = 4
        Me.btnVerify.Text = "Verify"
        Me.btnVerify.UseVisualStyleBackColor = True
        '
        'txtTwitterPassword
        '
        Me.txtTwitterPassword.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.txtTwitterPassword.Location = New System.Drawing.Point(210, 92)
        Me.txtTwitterPassword.Name = "txtTwitterPassword"
        Me.txtTwitterPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(108)
        Me.txtTwitterPassword.Size = New System.Drawing.Size(237, 20)
        Me.txtTwitterPassword.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(191, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(129, 20)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Twitter Password"
        '
        'txtTwitterUsername
        '
        Me.txtTwitterUsername.Location = New System.Drawing.Point(210, 46)
        Me.txtTwitterUsername.Name = "txtTwitterUsername"
        Me.txtTwitterUsername.Size = New System.Drawing.Size(237, 20)
        Me.txtTwitterUsername.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(191, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(145, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Twitter Login Name"
        '
        'tbDirectoryMoniter
        '
        Me.tbDirectoryMoniter.Controls.Add(Me.Label5)
        Me.tbDirectoryMoniter.Controls.Add(Me.btnDelete)
        Me.tbDirectoryMoniter.Controls.Add(Me.lbDirectories)
        Me.tbDirectoryMoniter.Controls.Add(Me.cbDirectoryMoniterEnabled)
        Me.tbDirectoryMoniter.Controls.Add(Me.btnAddDirectory)
        Me.tbDirectoryMoniter.Location = New System.Drawing.Point(4, 22)
        Me.tbDirectoryMoniter.Name = "tbDirectoryMoniter"
        Me.tbDirectoryMoniter.Padding = New System.Windows.Forms.Padding(3)
        Me.tbDirectoryMoniter.Size = New System.Drawing.Size(651, 208)
        Me.tbDirectoryMoniter.TabIndex = 2
        Me.tbDirectoryMoniter.Text = "Directory Moniter"
        Me.tbDirectoryMoniter.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(137, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Montoring Folders"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(570, 29)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'lbDirectories
        '
        Me.lbDirectories.FormattingEnabled = True
        Me.lbDirectories.Location = New System.Drawing.Point(6, 58)
        Me.lbDirectories.Name = "lbDirectories"
        Me.lbDirectories.Size = New System.Drawing.Size(639, 147)
        Me.lbDirectories.TabIndex = 2
        '
        'cbDirectoryMoniterEnabled
        '
        Me.cbDirectoryMoniterEnabled.AutoSize = True
        Me.cbDirectoryMoniterEnabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDirectoryMoniterEnabled.Location = New System.Drawing.Point(6, 6)
        Me.cbDirectoryMoniterEnabled.Name = "cbDirectoryMoniterEnabled"
        Me.cbDirectoryMoniterEnabled.Size = New System.Drawing.Size(184, 24)
        Me.cbDirectoryMoniterEnabled.TabIndex = 1
        Me.cbDirectoryMoniterEnabled.Text = "Enable Folder Moniter"
        Me.cbDirectoryMoniterEnabled.UseVisualStyleBackColor = True
        '
        'btnAddDirectory
        '
        Me.btnAddDirectory.Location = New System.Drawing.Point(473, 29)
        Me.btnAddDirectory.Name = "btnAddDirectory"
        Me.btnAddDirectory.Size = New System.Drawing.Size(91, 23)
        Me.btnAddDirectory.TabIndex = 0
        Me.btnAddDirectory.Text = "Add Directory"
        Me.btnAddDirectory.UseVisualStyleBackColor = True
        '
        'frmSettingsForm
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(683, 280)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSettingsForm"
        Me.Text = "Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tbPrintscreen.ResumeLayout(False)
        Me.tbPrintscreen.PerformLayout()
        Me.tbTwitter.ResumeLayout(False)
        Me.tbTwitter.PerformLayout()
        Me.tbDirectoryMoniter.ResumeLayout(False)
        Me.tbDirectoryMoniter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtSaveDirectory As System.Windows.Forms.TextBox
    Friend WithEvents rbImgBmp As System.Windows.Forms.RadioButton
    Friend WithEvents rbImgJpeg As System.Windows.Forms.RadioButton
    Friend WithEvents txtCycleInterval As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbImgPng As System.Windows.Forms.RadioButton
    Friend WithEvents rbImgTiff As System.Windows.Forms.RadioButton
    Friend WithEvents rbImgGif As System.Windows.Forms.RadioButton
    Friend WithEvents rbImgWmf As System.Windows.Forms.RadioButton
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents cbClearClipWindow As System.Windows.Forms.CheckBox
    Friend WithEvents btnFolder As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbPrintscreen As System.Windows.Forms.TabPage
    Friend WithEvents fldSaveFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents tbTwitter As System.Windows.Forms.TabPage
    Friend WithEvents lblAccepted As System.Windows.Forms.Label
    Friend WithEvents btnVerify As System.Windows.Forms.Button
    Friend WithEvents txtTwitterPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTwitterUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbDirectoryMoniter As System.Windows.Forms.TabPage
    Friend WithEvents btnAddDirectory As System.Windows.Forms.Button
    Friend WithEvents cbDirectoryMoniterEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents lbDirectories As System.Windows.Forms.ListBox
    Friend WithEvents fldWatch As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
