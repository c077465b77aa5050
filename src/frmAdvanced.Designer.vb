<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvanced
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvanced))
        Me.Label1 = New System.Windows.Forms.Label
        Me.LSTProfiles = New System.Windows.Forms.ListBox
        Me.BTNOK = New System.Windows.Forms.Button
        Me.BTNCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(260, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Encoding profile:"
        '
        'LSTProfiles
        '
        Me.LSTProfiles.Location = New System.Drawing.Point(12, 28)
        Me.LSTProfiles.Name = "LSTProfiles"
        Me.LSTProfiles.Size = New System.Drawing.Size(260, 108)
        Me.LSTProfiles.TabIndex = 1
        '
        'BTNOK
        '
        Me.BTNOK.Image = My.Resources.Resources.check2
        Me.BTNOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNOK.Location = New System.Drawing.Point(90, 146)
        Me.BTNOK.Name = "BTNOK"
        Me.BTNOK.Size = New System.Drawing.Size(88, 24)
        Me.BTNOK.TabIndex = 2
        Me.BTNOK.Text = "OK"
        '
        'BTNCancel
        '
        Me.BTNCancel.Image = My.Resources.Resources.delete2
        Me.BTNCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNCancel.Location = New System.Drawing.Point(184, 146)
        Me.BTNCancel.Name = "BTNCancel"
        Me.BTNCancel.Size = New System.Drawing.Size(88, 24)
        Me.BTNCancel.TabIndex = 3
        Me.BTNCancel.Text = "Cancel"
        '
        'frmAdvanced
        '
        Me.AcceptButton = Me.BTNOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTNCancel
        Me.ClientSize = New System.Drawing.Size(284, 182)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LSTProfiles)
        Me.Controls.Add(Me.BTNOK)
        Me.Controls.Add(Me.BTNCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdvanced"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Freeport VM - Advanced"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LSTProfiles As System.Windows.Forms.ListBox
    Friend WithEvents BTNOK As System.Windows.Forms.Button
    Friend WithEvents BTNCancel As System.Windows.Forms.Button
End Class
