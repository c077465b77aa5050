<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpload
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpload))
        Me.TBXMessage = New System.Windows.Forms.TextBox
        Me.DTPTime = New System.Windows.Forms.DateTimePicker
        Me.DTPDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.pbUpload = New System.Windows.Forms.ProgressBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.BTNPrevious = New System.Windows.Forms.Button
        Me.BTNUpload = New System.Windows.Forms.Button
        Me.BTNDone = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TBXSubject = New System.Windows.Forms.TextBox
        Me.LBLProgress = New System.Windows.Forms.Label
        Me.lblSpeed = New System.Windows.Forms.Label
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBXMessage
        '
        Me.TBXMessage.Location = New System.Drawing.Point(150, 77)
        Me.TBXMessage.Multiline = True
        Me.TBXMessage.Name = "TBXMessage"
        Me.TBXMessage.Size = New System.Drawing.Size(292, 160)
        Me.TBXMessage.TabIndex = 1025
        '
        'DTPTime
        '
        Me.DTPTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.DTPTime.Location = New System.Drawing.Point(256, 25)
        Me.DTPTime.Name = "DTPTime"
        Me.DTPTime.ShowUpDown = True
        Me.DTPTime.Size = New System.Drawing.Size(100, 20)
        Me.DTPTime.TabIndex = 1022
        Me.DTPTime.Visible = False
        '
        'DTPDate
        '
        Me.DTPDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPDate.Location = New System.Drawing.Point(150, 25)
        Me.DTPDate.Name = "DTPDate"
        Me.DTPDate.Size = New System.Drawing.Size(100, 20)
        Me.DTPDate.TabIndex = 1021
        Me.DTPDate.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(150, 246)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 1020
        Me.Label2.Text = "Upload Progress"
        '
        'pbUpload
        '
        Me.pbUpload.Location = New System.Drawing.Point(153, 265)
        Me.pbUpload.Name = "pbUpload"
        Me.pbUpload.Size = New System.Drawing.Size(289, 16)
        Me.pbUpload.TabIndex = 1019
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(150, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(285, 13)
        Me.Label1.TabIndex = 1018
        Me.Label1.Text = "Recording complete!  Ready to upload the file to the server"
        '
        'BTNPrevious
        '
        Me.BTNPrevious.Image = My.Resources.Resources.navigate_left
        Me.BTNPrevious.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNPrevious.Location = New System.Drawing.Point(153, 296)
        Me.BTNPrevious.Name = "BTNPrevious"
        Me.BTNPrevious.Size = New System.Drawing.Size(75, 23)
        Me.BTNPrevious.TabIndex = 1015
        Me.BTNPrevious.Text = "Previous"
        Me.BTNPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BTNPrevious.UseVisualStyleBackColor = True
        '
        'BTNUpload
        '
        Me.BTNUpload.Image = My.Resources.Resources.upload
        Me.BTNUpload.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BTNUpload.Location = New System.Drawing.Point(286, 296)
        Me.BTNUpload.Name = "BTNUpload"
        Me.BTNUpload.Size = New System.Drawing.Size(75, 23)
        Me.BTNUpload.TabIndex = 1017
        Me.BTNUpload.Text = "Upload"
        Me.BTNUpload.UseVisualStyleBackColor = True
        '
        'BTNDone
        '
        Me.BTNDone.Enabled = False
        Me.BTNDone.Image = My.Resources.Resources.check2
        Me.BTNDone.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNDone.Location = New System.Drawing.Point(367, 296)
        Me.BTNDone.Name = "BTNDone"
        Me.BTNDone.Size = New System.Drawing.Size(75, 23)
        Me.BTNDone.TabIndex = 1016
        Me.BTNDone.Text = "Done"
        Me.BTNDone.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = My.Resources.Resources.FreeportClient_LeftImage
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(144, 328)
        Me.PictureBox2.TabIndex = 42
        Me.PictureBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(150, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 1024
        Me.Label3.Text = "Subject"
        '
        'TBXSubject
        '
        Me.TBXSubject.Location = New System.Drawing.Point(199, 51)
        Me.TBXSubject.Name = "TBXSubject"
        Me.TBXSubject.Size = New System.Drawing.Size(243, 20)
        Me.TBXSubject.TabIndex = 1023
        '
        'LBLProgress
        '
        Me.LBLProgress.AutoSize = True
        Me.LBLProgress.Location = New System.Drawing.Point(256, 246)
        Me.LBLProgress.Name = "LBLProgress"
        Me.LBLProgress.Size = New System.Drawing.Size(30, 13)
        Me.LBLProgress.TabIndex = 1026
        Me.LBLProgress.Text = "0 / 0"
        '
        'lblSpeed
        '
        Me.lblSpeed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSpeed.AutoSize = True
        Me.lblSpeed.Location = New System.Drawing.Point(391, 246)
        Me.lblSpeed.Name = "lblSpeed"
        Me.lblSpeed.Size = New System.Drawing.Size(51, 13)
        Me.lblSpeed.TabIndex = 1027
        Me.lblSpeed.Text = "0 kB/sec"
        '
        'frmUpload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(456, 324)
        Me.Controls.Add(Me.lblSpeed)
        Me.Controls.Add(Me.LBLProgress)
        Me.Controls.Add(Me.TBXSubject)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TBXMessage)
        Me.Controls.Add(Me.BTNPrevious)
        Me.Controls.Add(Me.BTNUpload)
        Me.Controls.Add(Me.DTPTime)
        Me.Controls.Add(Me.BTNDone)
        Me.Controls.Add(Me.DTPDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pbUpload)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmUpload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Freeport VM"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TBXMessage As System.Windows.Forms.TextBox
    Friend WithEvents BTNPrevious As System.Windows.Forms.Button
    Friend WithEvents BTNUpload As System.Windows.Forms.Button
    Friend WithEvents DTPTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents BTNDone As System.Windows.Forms.Button
    Friend WithEvents DTPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pbUpload As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBXSubject As System.Windows.Forms.TextBox
    Friend WithEvents LBLProgress As System.Windows.Forms.Label
    Friend WithEvents lblSpeed As System.Windows.Forms.Label
End Class
