Namespace fundraising
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJournalPageTypes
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJournalPageTypes))
    Me.lblDetails = New System.Windows.Forms.Label
    Me.chkActive = New System.Windows.Forms.CheckBox
    Me.chkDeleted = New System.Windows.Forms.CheckBox
    Me.txtName = New System.Windows.Forms.TextBox
    Me.Label30 = New System.Windows.Forms.Label
    Me.Button5 = New System.Windows.Forms.Button
    Me.Button4 = New System.Windows.Forms.Button
    Me.Button3 = New System.Windows.Forms.Button
    Me.Button2 = New System.Windows.Forms.Button
    Me.Button1 = New System.Windows.Forms.Button
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.lblTitle = New System.Windows.Forms.Label
    Me.txtCID = New System.Windows.Forms.TextBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.lvTypes = New System.Windows.Forms.ListView
    Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
    Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
    Me.txtPrice = New System.Windows.Forms.TextBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.Panel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'lblDetails
    '
    Me.lblDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDetails.Location = New System.Drawing.Point(210, 149)
    Me.lblDetails.Name = "lblDetails"
    Me.lblDetails.Size = New System.Drawing.Size(225, 43)
    Me.lblDetails.TabIndex = 578
    '
    'chkActive
    '
    Me.chkActive.AutoSize = True
    Me.chkActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkActive.Location = New System.Drawing.Point(268, 127)
    Me.chkActive.Name = "chkActive"
    Me.chkActive.Size = New System.Drawing.Size(110, 17)
    Me.chkActive.TabIndex = 4
    Me.chkActive.Text = "Active Page Type"
    '
    'chkDeleted
    '
    Me.chkDeleted.AutoSize = True
    Me.chkDeleted.Checked = True
    Me.chkDeleted.CheckState = System.Windows.Forms.CheckState.Checked
    Me.chkDeleted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkDeleted.Location = New System.Drawing.Point(12, 198)
    Me.chkDeleted.Name = "chkDeleted"
    Me.chkDeleted.Size = New System.Drawing.Size(110, 17)
    Me.chkDeleted.TabIndex = 576
    Me.chkDeleted.Text = "Show Only Active"
    '
    'txtName
    '
    Me.txtName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtName.Location = New System.Drawing.Point(268, 46)
    Me.txtName.MaxLength = 100
    Me.txtName.Name = "txtName"
    Me.txtName.Size = New System.Drawing.Size(172, 21)
    Me.txtName.TabIndex = 1
    '
    'Label30
    '
    Me.Label30.AutoSize = True
    Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label30.Location = New System.Drawing.Point(206, 49)
    Me.Label30.Name = "Label30"
    Me.Label30.Size = New System.Drawing.Size(39, 13)
    Me.Label30.TabIndex = 575
    Me.Label30.Text = "Name"
    '
    'Button5
    '
    Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button5.Location = New System.Drawing.Point(128, 198)
    Me.Button5.Name = "Button5"
    Me.Button5.Size = New System.Drawing.Size(56, 23)
    Me.Button5.TabIndex = 572
    Me.Button5.Text = "Cancel"
    '
    'Button4
    '
    Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button4.Location = New System.Drawing.Point(192, 198)
    Me.Button4.Name = "Button4"
    Me.Button4.Size = New System.Drawing.Size(56, 23)
    Me.Button4.TabIndex = 571
    Me.Button4.Text = "Delete"
    '
    'Button3
    '
    Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button3.Location = New System.Drawing.Point(256, 198)
    Me.Button3.Name = "Button3"
    Me.Button3.Size = New System.Drawing.Size(56, 23)
    Me.Button3.TabIndex = 570
    Me.Button3.Text = "Update"
    '
    'Button2
    '
    Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button2.Location = New System.Drawing.Point(320, 198)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(56, 23)
    Me.Button2.TabIndex = 5
    Me.Button2.Text = "Add"
    '
    'Button1
    '
    Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button1.Location = New System.Drawing.Point(384, 198)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(56, 23)
    Me.Button1.TabIndex = 568
    Me.Button1.Text = "Close"
    '
    'Panel1
    '
    Me.Panel1.BackColor = System.Drawing.Color.White
    Me.Panel1.Controls.Add(Me.lblTitle)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(447, 40)
    Me.Panel1.TabIndex = 567
    '
    'lblTitle
    '
    Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTitle.Location = New System.Drawing.Point(8, 8)
    Me.lblTitle.Name = "lblTitle"
    Me.lblTitle.Size = New System.Drawing.Size(266, 24)
    Me.lblTitle.TabIndex = 99
    Me.lblTitle.Text = "Journal Page Types"
    '
    'txtCID
    '
    Me.txtCID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtCID.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtCID.Location = New System.Drawing.Point(268, 100)
    Me.txtCID.MaxLength = 100
    Me.txtCID.Name = "txtCID"
    Me.txtCID.Size = New System.Drawing.Size(172, 21)
    Me.txtCID.TabIndex = 3
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(206, 103)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(63, 13)
    Me.Label1.TabIndex = 580
    Me.Label1.Text = "CustomID"
    '
    'lvTypes
    '
    Me.lvTypes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
    Me.lvTypes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lvTypes.FullRowSelect = True
    Me.lvTypes.GridLines = True
    Me.lvTypes.Location = New System.Drawing.Point(12, 46)
    Me.lvTypes.Name = "lvTypes"
    Me.lvTypes.Size = New System.Drawing.Size(192, 146)
    Me.lvTypes.TabIndex = 581
    Me.lvTypes.UseCompatibleStateImageBehavior = False
    Me.lvTypes.View = System.Windows.Forms.View.Details
    '
    'ColumnHeader1
    '
    Me.ColumnHeader1.Text = "Name"
    Me.ColumnHeader1.Width = 117
    '
    'ColumnHeader2
    '
    Me.ColumnHeader2.Text = "cID"
    Me.ColumnHeader2.Width = 44
    '
    'txtPrice
    '
    Me.txtPrice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtPrice.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtPrice.Location = New System.Drawing.Point(268, 73)
    Me.txtPrice.MaxLength = 100
    Me.txtPrice.Name = "txtPrice"
    Me.txtPrice.Size = New System.Drawing.Size(172, 21)
    Me.txtPrice.TabIndex = 2
    '
    'Label2
    '
    Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(206, 70)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(63, 27)
    Me.Label2.TabIndex = 583
    Me.Label2.Text = "Default Price"
    '
    'frmJournalPageTypes
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(447, 228)
    Me.Controls.Add(Me.txtPrice)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.lvTypes)
    Me.Controls.Add(Me.txtCID)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.lblDetails)
    Me.Controls.Add(Me.chkActive)
    Me.Controls.Add(Me.chkDeleted)
    Me.Controls.Add(Me.txtName)
    Me.Controls.Add(Me.Label30)
    Me.Controls.Add(Me.Button5)
    Me.Controls.Add(Me.Button4)
    Me.Controls.Add(Me.Button3)
    Me.Controls.Add(Me.Button2)
    Me.Controls.Add(Me.Button1)
    Me.Controls.Add(Me.Panel1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "frmJournalPageTypes"
    Me.Text = "Journal Page Types"
    Me.Panel1.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents lblDetails As System.Windows.Forms.Label
  Friend WithEvents chkActive As System.Windows.Forms.CheckBox
  Friend WithEvents chkDeleted As System.Windows.Forms.CheckBox
  Friend WithEvents txtName As System.Windows.Forms.TextBox
  Friend WithEvents Label30 As System.Windows.Forms.Label
  Friend WithEvents Button5 As System.Windows.Forms.Button
  Friend WithEvents Button4 As System.Windows.Forms.Button
  Friend WithEvents Button3 As System.Windows.Forms.Button
  Friend WithEvents Button2 As System.Windows.Forms.Button
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents lblTitle As System.Windows.Forms.Label
  Friend WithEvents txtCID As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents lvTypes As System.Windows.Forms.ListView
  Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
  Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
  Friend WithEvents txtPrice As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
End Namespace
