<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.CHKSaveInfo = New System.Windows.Forms.CheckBox
        Me.TBXPassword = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TBXUsername = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.STBStatus = New System.Windows.Forms.StatusBar
        Me.STBStatus01 = New System.Windows.Forms.StatusBarPanel
        Me.SBPVersionNum = New System.Windows.Forms.StatusBarPanel
        Me.BTNCreateAccount = New System.Windows.Forms.Button
        Me.BTNAdvanced = New System.Windows.Forms.Button
        Me.BTNCancel = New System.Windows.Forms.Button
        Me.BTNConnect = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LNKForgotPWD = New System.Windows.Forms.LinkLabel
        Me.LNKAdmin = New System.Windows.Forms.LinkLabel
        Me.BTNUseFile = New System.Windows.Forms.Button
        CType(Me.STBStatus01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SBPVersionNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CHKSaveInfo
        '
        Me.CHKSaveInfo.Location = New System.Drawing.Point(12, 208)
        Me.CHKSaveInfo.Name = "CHKSaveInfo"
        Me.CHKSaveInfo.Size = New System.Drawing.Size(296, 16)
        Me.CHKSaveInfo.TabIndex = 43
        Me.CHKSaveInfo.Text = "Save this user name and password for this account"
        '
        'TBXPassword
        '
        Me.TBXPassword.Location = New System.Drawing.Point(108, 176)
        Me.TBXPassword.MaxLength = 50
        Me.TBXPassword.Name = "TBXPassword"
        Me.TBXPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TBXPassword.Size = New System.Drawing.Size(194, 20)
        Me.TBXPassword.TabIndex = 42
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 176)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 21)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Password:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TBXUsername
        '
        Me.TBXUsername.Location = New System.Drawing.Point(108, 144)
        Me.TBXUsername.MaxLength = 50
        Me.TBXUsername.Name = "TBXUsername"
        Me.TBXUsername.Size = New System.Drawing.Size(194, 20)
        Me.TBXUsername.TabIndex = 40
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 21)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "User Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'STBStatus
        '
        Me.STBStatus.Location = New System.Drawing.Point(0, 313)
        Me.STBStatus.Name = "STBStatus"
        Me.STBStatus.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.STBStatus01, Me.SBPVersionNum})
        Me.STBStatus.ShowPanels = True
        Me.STBStatus.Size = New System.Drawing.Size(314, 16)
        Me.STBStatus.TabIndex = 37
        '
        'STBStatus01
        '
        Me.STBStatus01.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.STBStatus01.Name = "STBStatus01"
        Me.STBStatus01.Text = "FreePort VM: Ready"
        Me.STBStatus01.Width = 274
        '
        'SBPVersionNum
        '
        Me.SBPVersionNum.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.SBPVersionNum.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.SBPVersionNum.Name = "SBPVersionNum"
        Me.SBPVersionNum.Text = "v."
        Me.SBPVersionNum.Width = 23
        '
        'BTNCreateAccount
        '
        Me.BTNCreateAccount.Image = My.Resources.Resources.contract
        Me.BTNCreateAccount.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNCreateAccount.Location = New System.Drawing.Point(12, 252)
        Me.BTNCreateAccount.Name = "BTNCreateAccount"
        Me.BTNCreateAccount.Size = New System.Drawing.Size(88, 24)
        Me.BTNCreateAccount.TabIndex = 46
        Me.BTNCreateAccount.Text = "Sign Up"
        Me.BTNCreateAccount.UseVisualStyleBackColor = True
        '
        'BTNAdvanced
        '
        Me.BTNAdvanced.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTNAdvanced.Image = My.Resources.Resources.gear
        Me.BTNAdvanced.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNAdvanced.Location = New System.Drawing.Point(12, 282)
        Me.BTNAdvanced.Name = "BTNAdvanced"
        Me.BTNAdvanced.Size = New System.Drawing.Size(88, 24)
        Me.BTNAdvanced.TabIndex = 48
        Me.BTNAdvanced.Text = "&Advanced"
        Me.BTNAdvanced.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BTNCancel
        '
        Me.BTNCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTNCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNCancel.Image = My.Resources.Resources.delete2
        Me.BTNCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNCancel.Location = New System.Drawing.Point(214, 282)
        Me.BTNCancel.Name = "BTNCancel"
        Me.BTNCancel.Size = New System.Drawing.Size(88, 24)
        Me.BTNCancel.TabIndex = 52
        Me.BTNCancel.Text = "Exit"
        '
        'BTNConnect
        '
        Me.BTNConnect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNConnect.Image = My.Resources.Resources.check2
        Me.BTNConnect.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNConnect.Location = New System.Drawing.Point(214, 252)
        Me.BTNConnect.Name = "BTNConnect"
        Me.BTNConnect.Size = New System.Drawing.Size(88, 24)
        Me.BTNConnect.TabIndex = 1
        Me.BTNConnect.Text = "&Login"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = My.Resources.Resources.FreeportClient_LoginLogo
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(317, 136)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'LNKForgotPWD
        '
        Me.LNKForgotPWD.AutoSize = True
        Me.LNKForgotPWD.Location = New System.Drawing.Point(12, 227)
        Me.LNKForgotPWD.Name = "LNKForgotPWD"
        Me.LNKForgotPWD.Size = New System.Drawing.Size(114, 13)
        Me.LNKForgotPWD.TabIndex = 53
        Me.LNKForgotPWD.TabStop = True
        Me.LNKForgotPWD.Text = "Forgot your password?"
        '
        'LNKAdmin
        '
        Me.LNKAdmin.AutoSize = True
        Me.LNKAdmin.Location = New System.Drawing.Point(200, 227)
        Me.LNKAdmin.Name = "LNKAdmin"
        Me.LNKAdmin.Size = New System.Drawing.Size(102, 13)
        Me.LNKAdmin.TabIndex = 54
        Me.LNKAdmin.TabStop = True
        Me.LNKAdmin.Text = "Your account online"
        '
        'BTNUseFile
        '
        Me.BTNUseFile.Location = New System.Drawing.Point(120, 283)
        Me.BTNUseFile.Name = "BTNUseFile"
        Me.BTNUseFile.Size = New System.Drawing.Size(75, 23)
        Me.BTNUseFile.TabIndex = 55
        Me.BTNUseFile.Text = "Use File"
        Me.BTNUseFile.UseVisualStyleBackColor = True
        Me.BTNUseFile.Visible = False
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(314, 329)
        Me.Controls.Add(Me.BTNUseFile)
        Me.Controls.Add(Me.LNKAdmin)
        Me.Controls.Add(Me.LNKForgotPWD)
        Me.Controls.Add(Me.BTNCreateAccount)
        Me.Controls.Add(Me.BTNAdvanced)
        Me.Controls.Add(Me.CHKSaveInfo)
        Me.Controls.Add(Me.TBXPassword)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TBXUsername)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BTNCancel)
        Me.Controls.Add(Me.BTNConnect)
        Me.Controls.Add(Me.STBStatus)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Freeport VM"
        CType(Me.STBStatus01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SBPVersionNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BTNAdvanced As System.Windows.Forms.Button
    Friend WithEvents CHKSaveInfo As System.Windows.Forms.CheckBox
    Friend WithEvents TBXPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBXUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BTNCancel As System.Windows.Forms.Button
    Friend WithEvents BTNConnect As System.Windows.Forms.Button
    Friend WithEvents STBStatus As System.Windows.Forms.StatusBar
    Friend WithEvents STBStatus01 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents BTNCreateAccount As System.Windows.Forms.Button
    Friend WithEvents SBPVersionNum As System.Windows.Forms.StatusBarPanel
    Friend WithEvents LNKForgotPWD As System.Windows.Forms.LinkLabel
    Friend WithEvents LNKAdmin As System.Windows.Forms.LinkLabel
    Friend WithEvents BTNUseFile As System.Windows.Forms.Button
End Class
