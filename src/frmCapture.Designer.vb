<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapture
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapture))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Lucaya1 = New LucayaCS.Lucaya
        Me.BTNRecord = New System.Windows.Forms.Button
        Me.BTNStop = New System.Windows.Forms.Button
        Me.BTNNext = New System.Windows.Forms.Button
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
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Record"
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
        Me.Lucaya1.State = LucayaCS.OutputState.CLOSED
        Me.Lucaya1.TabIndex = 0
        Me.Lucaya1.TabStop = False
        Me.Lucaya1.Volume = 0
        Me.Lucaya1.WithAudio = True
        '
        'BTNRecord
        '
        Me.BTNRecord.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTNRecord.Image = My.Resources.Resources.media_play_green
        Me.BTNRecord.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNRecord.Location = New System.Drawing.Point(12, 517)
        Me.BTNRecord.Name = "BTNRecord"
        Me.BTNRecord.Size = New System.Drawing.Size(75, 23)
        Me.BTNRecord.TabIndex = 1
        Me.BTNRecord.Text = "Record"
        Me.BTNRecord.UseVisualStyleBackColor = True
        '
        'BTNStop
        '
        Me.BTNStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTNStop.Enabled = False
        Me.BTNStop.Image = My.Resources.Resources.media_stop_red
        Me.BTNStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNStop.Location = New System.Drawing.Point(93, 517)
        Me.BTNStop.Name = "BTNStop"
        Me.BTNStop.Size = New System.Drawing.Size(75, 23)
        Me.BTNStop.TabIndex = 2
        Me.BTNStop.Text = "Stop"
        Me.BTNStop.UseVisualStyleBackColor = True
        '
        'BTNNext
        '
        Me.BTNNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTNNext.Enabled = False
        Me.BTNNext.Image = My.Resources.Resources.navigate_right
        Me.BTNNext.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNNext.Location = New System.Drawing.Point(583, 517)
        Me.BTNNext.Name = "BTNNext"
        Me.BTNNext.Size = New System.Drawing.Size(75, 23)
        Me.BTNNext.TabIndex = 3
        Me.BTNNext.Text = "Next"
        Me.BTNNext.UseVisualStyleBackColor = True
        '
        'frmCapture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 552)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BTNRecord)
        Me.Controls.Add(Me.BTNStop)
        Me.Controls.Add(Me.BTNNext)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCapture"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Freeport VM"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Lucaya1 As LucayaCS.Lucaya
    Friend WithEvents BTNRecord As System.Windows.Forms.Button
    Friend WithEvents BTNStop As System.Windows.Forms.Button
    Friend WithEvents BTNNext As System.Windows.Forms.Button
End Class
