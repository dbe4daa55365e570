<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintScreen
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
        Me.components = New System.ComponentModel.Container()
        Me.ctxMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxEnabled = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTweet = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxWindowTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxTextBox = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxCleanClip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxPurchase = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrCycle = New System.Windows.Forms.Timer(Me.components)
        Me.prcWebPage = New System.Diagnostics.Process()
        Me.ctxMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctxMenu
        '
        Me.ctxMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxEnabled, Me.ctxTweet, Me.ctxSettings, Me.ctxWindowTools, Me.ctxTextBox, Me.ctxCleanClip, Me.ctxAbout, Me.ctxPurchase, Me.ctxExit})
        Me.ctxMenu.Name = "ctxMenu"
        Me.ctxMenu.Size = New System.Drawing.Size(153, 202)
        '
        'ctxEnabled
        '
        Me.ctxEnabled.CheckOnClick = True
        Me.ctxEnabled.Name = "ctxEnabled"
        Me.ctxEnabled.Size = New System.Drawing.Size(152, 22)
        Me.ctxEnabled.Text = "Enabled"
        '
        'ctxTweet
        '
        Me.ctxTweet.Name = "ctxTweet"
        Me.ctxTweet.Size = New System.Drawing.Size(152, 22)
        Me.ctxTweet.Text = "Tweet"
        '
        'ctxSettings
        '
        Me.ctxSettings.Name = "ctxSettings"
        Me.ctxSettings.Size = New System.Drawing.Size(152, 22)
        Me.ctxSettings.Text = "Settings"
        '
        'ctxWindowTools
        '
        Me.ctxWindowTools.Name = "ctxWindowTools"
        Me.ctxWindowTools.Size = New System.Drawing.Size(152, 22)
        Me.ctxWindowTools.Text = "Window Tools"
        '
        'ctxTextBox
        '
        Me.ctxTextBox.Name = "ctxTextBox"
        Me.ctxTextBox.Size = New System.Drawing.Size(152, 22)
        Me.ctxTextBox.Text = "Text Box"
        '
        'ctxCleanClip
        '
        Me.ctxCleanClip.Name = "ctxCleanClip"
        Me.ctxCleanClip.Size = New System.Drawing.Size(152, 22)
        Me.ctxCleanClip.Text = "Clean Clip"
        '
        'ctxAbout
        '
        Me.ctxAbout.Name = "ctxAbout"
        Me.ctxAbout.Size = New System.Drawing.Size(152, 22)
        Me.ctxAbout.Text = "About"
        '
        'ctxPurchase
        '
        Me.ctxPurchase.Name = "ctxPurchase"
        Me.ctxPurchase.Size = New System.Drawing.Size(152, 22)
        Me.ctxPurchase.Text = "Purchase"
        '
        'ctxExit
        '
        Me.ctxExit.Name = "ctxExit"
        Me.ctxExit.Size = New System.Drawing.Size(152, 22)
        Me.ctxExit.Text = "Exit"
        '
        'tmrCycle
        '
        Me.tmrCycle.Interval = 500
        '
        'prcWebPage
        '
        Me.prcWebPage.StartInfo.Domain = ""
        Me.prcWebPage.StartInfo.LoadUserProfile = False
        Me.prcWebPage.StartInfo.Password = Nothing
        Me.prcWebPage.StartInfo.StandardErrorEncoding = Nothing
        Me.prcWebPage.StartInfo.StandardOutputEncoding = Nothing
        Me.prcWebPage.StartInfo.UserName = ""
        Me.prcWebPage.SynchronizingObject = Me
        '
        'frmPrintScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.PrintScreen.My.Resources.Resources.Print_Screen_icon1
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(128, 64)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "frmPrintScreen"
        Me.Text = "PrintScreen"
        Me.ctxMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ctxMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ctxEnabled As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxTweet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxWindowTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxTextBox As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxCleanClip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxPurchase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrCycle As System.Windows.Forms.Timer
    Friend WithEvents prcWebPage As System.Diagnostics.Process
End Class
