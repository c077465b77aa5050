<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecipients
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecipients))
        Me.Label1 = New System.Windows.Forms.Label
        Me.DGVAddresses = New System.Windows.Forms.DataGridView
        Me.DGVColID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVColChecked = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DGVColName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVColFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVColLastName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVColEmail = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BTNEdit = New System.Windows.Forms.Button
        Me.BTNNext = New System.Windows.Forms.Button
        Me.BTNPrevious = New System.Windows.Forms.Button
        Me.BTNRemove = New System.Windows.Forms.Button
        Me.BTNAdd = New System.Windows.Forms.Button
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.BTNImportFromOutlook = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DGVAddresses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(154, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(290, 28)
        Me.Label1.TabIndex = 1021
        Me.Label1.Text = "Recording complete!  Please check the contacts you wish to send this video to"
        '
        'DGVAddresses
        '
        Me.DGVAddresses.AllowUserToAddRows = False
        Me.DGVAddresses.AllowUserToDeleteRows = False
        Me.DGVAddresses.AllowUserToResizeRows = False
        Me.DGVAddresses.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGVAddresses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAddresses.ColumnHeadersVisible = False
        Me.DGVAddresses.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGVColID, Me.DGVColChecked, Me.DGVColName, Me.DGVColFirstName, Me.DGVColLastName, Me.DGVColEmail})
        Me.DGVAddresses.Location = New System.Drawing.Point(154, 40)
        Me.DGVAddresses.MultiSelect = False
        Me.DGVAddresses.Name = "DGVAddresses"
        Me.DGVAddresses.RowHeadersVisible = False
        Me.DGVAddresses.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVAddresses.Size = New System.Drawing.Size(290, 221)
        Me.DGVAddresses.TabIndex = 1020
        Me.ToolTip1.SetToolTip(Me.DGVAddresses, "Check the contacts you want to send the video to")
        '
        'DGVColID
        '
        Me.DGVColID.HeaderText = "ID"
        Me.DGVColID.Name = "DGVColID"
        Me.DGVColID.ReadOnly = True
        Me.DGVColID.Visible = False
        '
        'DGVColChecked
        '
        Me.DGVColChecked.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVColChecked.HeaderText = "Checked"
        Me.DGVColChecked.Name = "DGVColChecked"
        Me.DGVColChecked.Width = 5
        '
        'DGVColName
        '
        Me.DGVColName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVColName.HeaderText = "Name"
        Me.DGVColName.Name = "DGVColName"
        Me.DGVColName.ReadOnly = True
        Me.DGVColName.Width = 5
        '
        'DGVColFirstName
        '
        Me.DGVColFirstName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVColFirstName.HeaderText = "FirstName"
        Me.DGVColFirstName.Name = "DGVColFirstName"
        Me.DGVColFirstName.ReadOnly = True
        Me.DGVColFirstName.Visible = False
        '
        'DGVColLastName
        '
        Me.DGVColLastName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVColLastName.HeaderText = "LastName"
        Me.DGVColLastName.Name = "DGVColLastName"
        Me.DGVColLastName.ReadOnly = True
        Me.DGVColLastName.Visible = False
        '
        'DGVColEmail
        '
        Me.DGVColEmail.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGVColEmail.HeaderText = "Email"
        Me.DGVColEmail.Name = "DGVColEmail"
        Me.DGVColEmail.ReadOnly = True
        '
        'BTNEdit
        '
        Me.BTNEdit.Image = My.Resources.Resources.contract
        Me.BTNEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNEdit.Location = New System.Drawing.Point(238, 267)
        Me.BTNEdit.Name = "BTNEdit"
        Me.BTNEdit.Size = New System.Drawing.Size(75, 23)
        Me.BTNEdit.TabIndex = 1029
        Me.BTNEdit.Text = "Edit"
        Me.ToolTip1.SetToolTip(Me.BTNEdit, "Edit the selected contact")
        Me.BTNEdit.UseVisualStyleBackColor = True
        '
        'BTNNext
        '
        Me.BTNNext.Image = My.Resources.Resources.navigate_right
        Me.BTNNext.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BTNNext.Location = New System.Drawing.Point(371, 296)
        Me.BTNNext.Name = "BTNNext"
        Me.BTNNext.Size = New System.Drawing.Size(75, 23)
        Me.BTNNext.TabIndex = 1028
        Me.BTNNext.Text = "Next"
        Me.ToolTip1.SetToolTip(Me.BTNNext, "Proceed to the upload screen")
        Me.BTNNext.UseVisualStyleBackColor = True
        '
        'BTNPrevious
        '
        Me.BTNPrevious.Image = My.Resources.Resources.navigate_left
        Me.BTNPrevious.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNPrevious.Location = New System.Drawing.Point(157, 296)
        Me.BTNPrevious.Name = "BTNPrevious"
        Me.BTNPrevious.Size = New System.Drawing.Size(75, 23)
        Me.BTNPrevious.TabIndex = 1027
        Me.BTNPrevious.Text = "Previous"
        Me.BTNPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BTNPrevious, "go back to the recording screen")
        Me.BTNPrevious.UseVisualStyleBackColor = True
        '
        'BTNRemove
        '
        Me.BTNRemove.Image = My.Resources.Resources.delete2
        Me.BTNRemove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNRemove.Location = New System.Drawing.Point(319, 267)
        Me.BTNRemove.Name = "BTNRemove"
        Me.BTNRemove.Size = New System.Drawing.Size(75, 23)
        Me.BTNRemove.TabIndex = 1026
        Me.BTNRemove.Text = "Remove"
        Me.BTNRemove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.BTNRemove, "remove the selected contact from your address book")
        Me.BTNRemove.UseVisualStyleBackColor = True
        '
        'BTNAdd
        '
        Me.BTNAdd.Image = My.Resources.Resources.add2
        Me.BTNAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNAdd.Location = New System.Drawing.Point(157, 267)
        Me.BTNAdd.Name = "BTNAdd"
        Me.BTNAdd.Size = New System.Drawing.Size(75, 23)
        Me.BTNAdd.TabIndex = 1025
        Me.BTNAdd.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.BTNAdd, "Add a contact to your address book")
        Me.BTNAdd.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = My.Resources.Resources.FreeportClient_LeftImage
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(144, 328)
        Me.PictureBox2.TabIndex = 43
        Me.PictureBox2.TabStop = False
        '
        'BTNImportFromOutlook
        '
        Me.BTNImportFromOutlook.Image = My.Resources.Resources.book_blue_edit
        Me.BTNImportFromOutlook.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNImportFromOutlook.Location = New System.Drawing.Point(238, 296)
        Me.BTNImportFromOutlook.Name = "BTNImportFromOutlook"
        Me.BTNImportFromOutlook.Size = New System.Drawing.Size(75, 23)
        Me.BTNImportFromOutlook.TabIndex = 1030
        Me.BTNImportFromOutlook.Text = "Import"
        Me.ToolTip1.SetToolTip(Me.BTNImportFromOutlook, "Import contacts from Outlook")
        Me.BTNImportFromOutlook.UseVisualStyleBackColor = True
        '
        'frmRecipients
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(456, 324)
        Me.Controls.Add(Me.BTNImportFromOutlook)
        Me.Controls.Add(Me.BTNEdit)
        Me.Controls.Add(Me.BTNNext)
        Me.Controls.Add(Me.BTNPrevious)
        Me.Controls.Add(Me.BTNRemove)
        Me.Controls.Add(Me.BTNAdd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DGVAddresses)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmRecipients"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Freeport VM"
        CType(Me.DGVAddresses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents BTNNext As System.Windows.Forms.Button
    Friend WithEvents BTNPrevious As System.Windows.Forms.Button
    Friend WithEvents BTNRemove As System.Windows.Forms.Button
    Friend WithEvents BTNAdd As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGVAddresses As System.Windows.Forms.DataGridView
    Friend WithEvents BTNEdit As System.Windows.Forms.Button
    Friend WithEvents BTNImportFromOutlook As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DGVColID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVColChecked As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DGVColName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVColFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVColLastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVColEmail As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
