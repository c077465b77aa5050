<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlay
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlay))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Lucaya1 = New LucayaCS.Lucaya
        Me.BTNStop = New System.Windows.Forms.Button
        Me.BTNPause = New System.Windows.Forms.Button
        Me.BTNPlay = New System.Windows.Forms.Button
        Me.BTNNext = New System.Windows.Forms.Button
        Me.BTNPrev = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Lucaya1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(646, 499)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Play"
        '
        'Lucaya1
        '
        Me.Lucaya1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lucaya1.Filename = Nothing
        Me.Lucaya1.Location = New System.Drawing.Point(3, 16)
        Me.Lucaya1.Mode = LucayaCS.OutputMode.NOTHING
        Me.Lucaya1.Name = "Lucaya1"
        Me.Lucaya1.Position = 0L
        Me.Lucaya1.Profile = Nothing
        Me.Lucaya1.Size = New System.Drawing.Size(640, 480)
        Me.Lucaya1.State = LucayaCS.OutputState.CLOSEDBUSY
        Me.Lucaya1.TabIndex = 0
        Me.Lucaya1.TabStop = False
        Me.Lucaya1.Volume = 0
        Me.Lucaya1.WithAudio = True
        '
        'BTNStop
        '
        Me.BTNStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTNStop.Enabled = False
        Me.BTNStop.Image = My.Resources.Resources.media_stop_red
        Me.BTNStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNStop.Location = New System.Drawing.Point(255, 517)
        Me.BTNStop.Name = "BTNStop"
        Me.BTNStop.Size = New System.Drawing.Size(75, 23)
        Me.BTNStop.TabIndex = 4
        Me.BTNStop.Text = "Stop"
        Me.BTNStop.UseVisualStyleBackColor = True
        '
        'BTNPause
        '
        Me.BTNPause.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTNPause.Enabled = False
        Me.BTNPause.Image = My.Resources.Resources.media_pause
        Me.BTNPause.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNPause.Location = New System.Drawing.Point(174, 517)
        Me.BTNPause.Name = "BTNPause"
        Me.BTNPause.Size = New System.Drawing.Size(75, 23)
        Me.BTNPause.TabIndex = 3
        Me.BTNPause.Text = "Pause"
        Me.BTNPause.UseVisualStyleBackColor = True
        '
        'BTNPlay
        '
        Me.BTNPlay.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTNPlay.Image = My.Resources.Resources.media_play_green
        Me.BTNPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNPlay.Location = New System.Drawing.Point(93, 517)
        Me.BTNPlay.Name = "BTNPlay"
        Me.BTNPlay.Size = New System.Drawing.Size(75, 23)
        Me.BTNPlay.TabIndex = 2
        Me.BTNPlay.Text = "Play"
        Me.BTNPlay.UseVisualStyleBackColor = True
        '
        'BTNNext
        '
        Me.BTNNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTNNext.Image = My.Resources.Resources.navigate_right
        Me.BTNNext.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNNext.Location = New System.Drawing.Point(583, 517)
        Me.BTNNext.Name = "BTNNext"
        Me.BTNNext.Size = New System.Drawing.Size(75, 23)
        Me.BTNNext.TabIndex = 5
        Me.BTNNext.Text = "Next"
        Me.BTNNext.UseVisualStyleBackColor = True
        '
        'BTNPrev
        '
        Me.BTNPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTNPrev.Image = My.Resources.Resources.navigate_left
        Me.BTNPrev.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNPrev.Location = New System.Drawing.Point(12, 517)
        Me.BTNPrev.Name = "BTNPrev"
        Me.BTNPrev.Size = New System.Drawing.Size(75, 23)
        Me.BTNPrev.TabIndex = 1
        Me.BTNPrev.Text = "Previous"
        Me.BTNPrev.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BTNPrev.UseVisualStyleBackColor = True
        '
        'frmPlay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 552)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BTNStop)
        Me.Controls.Add(Me.BTNPause)
        Me.Controls.Add(Me.BTNPlay)
        Me.Controls.Add(Me.BTNNext)
        Me.Controls.Add(Me.BTNPrev)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPlay"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Freeport VM"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BTNPrev As System.Windows.Forms.Button
    Friend WithEvents BTNNext As System.Windows.Forms.Button
    Friend WithEvents BTNPlay As System.Windows.Forms.Button
    Friend WithEvents BTNPause As System.Windows.Forms.Button
    Friend WithEvents BTNStop As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Lucaya1 As LucayaCS.Lucaya
End Class
