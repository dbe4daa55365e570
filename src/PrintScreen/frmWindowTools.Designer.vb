<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWindowTools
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
        Me.btnBlackoutBar = New System.Windows.Forms.Button
        Me.btnFastClock = New System.Windows.Forms.Button
        Me.btnVerticalRuler = New System.Windows.Forms.Button
        Me.btnHorizRuler = New System.Windows.Forms.Button
        Me.btnScreenClip = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnBlackoutBar
        '
        Me.btnBlackoutBar.Location = New System.Drawing.Point(12, 12)
        Me.btnBlackoutBar.Name = "btnBlackoutBar"
        Me.btnBlackoutBar.Size = New System.Drawing.Size(75, 23)
        Me.btnBlackoutBar.TabIndex = 0
        Me.btnBlackoutBar.Text = "Blackout Bar"
        Me.btnBlackoutBar.UseVisualStyleBackColor = True
        '
        'btnFastClock
        '
        Me.btnFastClock.Location = New System.Drawing.Point(12, 41)
        Me.btnFastClock.Name = "btnFastClock"
        Me.btnFastClock.Size = New System.Drawing.Size(75, 23)
        Me.btnFastClock.TabIndex = 1
        Me.btnFastClock.Text = "Fast Clock"
        Me.btnFastClock.UseVisualStyleBackColor = True
        '
        'btnVerticalRuler
        '
        Me.btnVerticalRuler.Location = New System.Drawing.Point(12, 70)
        Me.btnVerticalRuler.Name = "btnVerticalRuler"
        Me.btnVerticalRuler.Size = New System.Drawing.Size(75, 23)
        Me.btnVerticalRuler.TabIndex = 2
        Me.btnVerticalRuler.Text = "Vertical Ruler"
        Me.btnVerticalRuler.UseVisualStyleBackColor = True
        '
        'btnHorizRuler
        '
        Me.btnHorizRuler.Location = New System.Drawing.Point(12, 99)
        Me.btnHorizRuler.Name = "btnHorizRuler"
        Me.btnHorizRuler.Size = New System.Drawing.Size(75, 23)
        Me.btnHorizRuler.TabIndex = 3
        Me.btnHorizRuler.Text = "Horiz Ruler"
        Me.btnHorizRuler.UseVisualStyleBackColor = True
        '
        'btnScreenClip
        '
        Me.btnScreenClip.Location = New System.Drawing.Point(12, 128)
        Me.btnScreenClip.Name = "btnScreenClip"
        Me.btnScreenClip.Size = New System.Drawing.Size(75, 23)
        Me.btnScreenClip.TabIndex = 4
        Me.btnScreenClip.Text = "Screen Clip"
        Me.btnScreenClip.UseVisualStyleBackColor = True
        '
        'frmWindowTools
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(101, 161)
        Me.Controls.Add(Me.btnScreenClip)
        Me.Controls.Add(Me.btnHorizRuler)
        Me.Controls.Add(Me.btnVerticalRuler)
        Me.Controls.Add(Me.btnFastClock)
        Me.Controls.Add(Me.btnBlackoutBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "WindowTools"
        Me.Text = "WindowTools"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnBlackoutBar As System.Windows.Forms.Button
    Friend WithEvents btnFastClock As System.Windows.Forms.Button
    Friend WithEvents btnVerticalRuler As System.Windows.Forms.Button
    Friend WithEvents btnHorizRuler As System.Windows.Forms.Button
    Friend WithEvents btnScreenClip As System.Windows.Forms.Button
End Class
