<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCleanClip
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
        Me.components = New System.ComponentModel.Container
        Me.tmrDelay = New System.Windows.Forms.Timer(Me.components)
        Me.txtClipPreview = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'tmrDelay
        '
        Me.tmrDelay.Interval = 500
        '
        'txtClipPreview
        '
        Me.txtClipPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClipPreview.Location = New System.Drawing.Point(1, 2)
        Me.txtClipPreview.Multiline = True
        Me.txtClipPreview.Name = "txtClipPreview"
        Me.txtClipPreview.Size = New System.Drawing.Size(587, 181)
        Me.txtClipPreview.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 185)
        Me.Controls.Add(Me.txtClipPreview)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Form1"
        Me.Text = "Clean Clip"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tmrDelay As System.Windows.Forms.Timer
    Friend WithEvents txtClipPreview As System.Windows.Forms.TextBox

End Class
