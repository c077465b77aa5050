<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportContacts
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportContacts))
        Me.DGV = New System.Windows.Forms.DataGridView
        Me.DGVColChecked = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DGVColFirstName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVColLastName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVColEmail = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BTNImport = New System.Windows.Forms.Button
        Me.BTNCancel = New System.Windows.Forms.Button
        Me.PRBProgress = New System.Windows.Forms.ProgressBar
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGVColChecked, Me.DGVColFirstName, Me.DGVColLastName, Me.DGVColEmail})
        Me.DGV.Location = New System.Drawing.Point(12, 12)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.RowHeadersVisible = False
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV.Size = New System.Drawing.Size(442, 294)
        Me.DGV.TabIndex = 0
        '
        'DGVColChecked
        '
        Me.DGVColChecked.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVColChecked.HeaderText = "Import"
        Me.DGVColChecked.Name = "DGVColChecked"
        Me.DGVColChecked.Width = 42
        '
        'DGVColFirstName
        '
        Me.DGVColFirstName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVColFirstName.HeaderText = "First Name"
        Me.DGVColFirstName.Name = "DGVColFirstName"
        Me.DGVColFirstName.Width = 82
        '
        'DGVColLastName
        '
        Me.DGVColLastName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DGVColLastName.HeaderText = "Last Name"
        Me.DGVColLastName.Name = "DGVColLastName"
        Me.DGVColLastName.Width = 83
        '
        'DGVColEmail
        '
        Me.DGVColEmail.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DGVColEmail.HeaderText = "Email"
        Me.DGVColEmail.Name = "DGVColEmail"
        Me.DGVColEmail.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVColEmail.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BTNImport
        '
        Me.BTNImport.Image = My.Resources.Resources.book_blue_edit
        Me.BTNImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNImport.Location = New System.Drawing.Point(379, 312)
        Me.BTNImport.Name = "BTNImport"
        Me.BTNImport.Size = New System.Drawing.Size(75, 23)
        Me.BTNImport.TabIndex = 1
        Me.BTNImport.Text = "Import"
        Me.BTNImport.UseVisualStyleBackColor = True
        '
        'BTNCancel
        '
        Me.BTNCancel.Image = My.Resources.Resources.delete2
        Me.BTNCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTNCancel.Location = New System.Drawing.Point(12, 312)
        Me.BTNCancel.Name = "BTNCancel"
        Me.BTNCancel.Size = New System.Drawing.Size(75, 23)
        Me.BTNCancel.TabIndex = 2
        Me.BTNCancel.Text = "Cancel"
        Me.BTNCancel.UseVisualStyleBackColor = True
        '
        'PRBProgress
        '
        Me.PRBProgress.Location = New System.Drawing.Point(93, 312)
        Me.PRBProgress.Name = "PRBProgress"
        Me.PRBProgress.Size = New System.Drawing.Size(280, 23)
        Me.PRBProgress.TabIndex = 3
        '
        'frmImportContacts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(466, 347)
        Me.Controls.Add(Me.PRBProgress)
        Me.Controls.Add(Me.BTNCancel)
        Me.Controls.Add(Me.BTNImport)
        Me.Controls.Add(Me.DGV)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmImportContacts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Freeport VM"
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents BTNImport As System.Windows.Forms.Button
    Friend WithEvents BTNCancel As System.Windows.Forms.Button
    Friend WithEvents PRBProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents DGVColChecked As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DGVColFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVColLastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGVColEmail As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
