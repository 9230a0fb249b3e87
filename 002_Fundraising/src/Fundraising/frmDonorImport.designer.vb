Namespace fundraising
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDonorImport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDonorImport))
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.txtFile = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblDetails = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.dg = New System.Windows.Forms.DataGridView
        Me.FileDialog = New System.Windows.Forms.OpenFileDialog
        Me.grbTxtCsv = New System.Windows.Forms.GroupBox
        Me.chkFirstLine = New System.Windows.Forms.CheckBox
        Me.cmbQuote = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbSeparator = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.lvColumnNo = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.lvColumnName = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.lvRelations = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.txtColumnNo = New System.Windows.Forms.TextBox
        Me.txtColumnName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.grbXML = New System.Windows.Forms.GroupBox
        Me.chkSchema = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbTxtCsv.SuspendLayout()
        Me.grbXML.SuspendLayout()
        Me.SuspendLayout()
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(51, 51)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(64, 17)
        Me.RadioButton1.TabIndex = 530
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "txt / csv"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 532
        Me.Label1.Text = "Type"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(121, 51)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(47, 17)
        Me.RadioButton2.TabIndex = 531
        Me.RadioButton2.Text = "XML"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'txtFile
        '
        Me.txtFile.BackColor = System.Drawing.Color.White
        Me.txtFile.Enabled = False
        Me.txtFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFile.Location = New System.Drawing.Point(51, 74)
        Me.txtFile.MaxLength = 25
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(161, 21)
        Me.txtFile.TabIndex = 527
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 529
        Me.Label2.Text = "File"
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(156, 94)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 23)
        Me.Button3.TabIndex = 528
        Me.Button3.Text = "Browse"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lblDetails)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(657, 40)
        Me.Panel1.TabIndex = 526
        '
        'lblDetails
        '
        Me.lblDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.Location = New System.Drawing.Point(184, 8)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(461, 25)
        Me.lblDetails.TabIndex = 237
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(168, 24)
        Me.lblTitle.TabIndex = 99
        Me.lblTitle.Text = "Import Donors"
        '
        'dg
        '
        Me.dg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg.Location = New System.Drawing.Point(13, 284)
        Me.dg.Name = "dg"
        Me.dg.ReadOnly = True
        Me.dg.Size = New System.Drawing.Size(635, 158)
        Me.dg.TabIndex = 533
        '
        'grbTxtCsv
        '
        Me.grbTxtCsv.Controls.Add(Me.chkFirstLine)
        Me.grbTxtCsv.Controls.Add(Me.cmbQuote)
        Me.grbTxtCsv.Controls.Add(Me.Label3)
        Me.grbTxtCsv.Controls.Add(Me.cmbSeparator)
        Me.grbTxtCsv.Controls.Add(Me.Label8)
        Me.grbTxtCsv.Location = New System.Drawing.Point(12, 123)
        Me.grbTxtCsv.Name = "grbTxtCsv"
        Me.grbTxtCsv.Size = New System.Drawing.Size(200, 109)
        Me.grbTxtCsv.TabIndex = 535
        Me.grbTxtCsv.TabStop = False
        Me.grbTxtCsv.Text = "txt/csv options"
        '
        'chkFirstLine
        '
        Me.chkFirstLine.AutoSize = True
        Me.chkFirstLine.Checked = True
        Me.chkFirstLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFirstLine.Location = New System.Drawing.Point(5, 86)
        Me.chkFirstLine.Name = "chkFirstLine"
        Me.chkFirstLine.Size = New System.Drawing.Size(151, 17)
        Me.chkFirstLine.TabIndex = 536
        Me.chkFirstLine.Text = "Put field names on first line"
        Me.chkFirstLine.UseVisualStyleBackColor = True
        '
        'cmbQuote
        '
        Me.cmbQuote.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQuote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbQuote.Items.AddRange(New Object() {"""", "'", "\", " "})
        Me.cmbQuote.Location = New System.Drawing.Point(134, 53)
        Me.cmbQuote.Name = "cmbQuote"
        Me.cmbQuote.Size = New System.Drawing.Size(49, 21)
        Me.cmbQuote.TabIndex = 534
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(127, 13)
        Me.Label3.TabIndex = 535
        Me.Label3.Text = "Text quote character"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbSeparator
        '
        Me.cmbSeparator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeparator.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSeparator.Items.AddRange(New Object() {",", ";", "TAB"})
        Me.cmbSeparator.Location = New System.Drawing.Point(133, 23)
        Me.cmbSeparator.Name = "cmbSeparator"
        Me.cmbSeparator.Size = New System.Drawing.Size(50, 21)
        Me.cmbSeparator.TabIndex = 532
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 13)
        Me.Label8.TabIndex = 533
        Me.Label8.Text = "Field separator"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(530, 448)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 23)
        Me.Button2.TabIndex = 536
        Me.Button2.Text = "Import"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(592, 448)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 23)
        Me.Button1.TabIndex = 537
        Me.Button1.Text = "Close"
        '
        'lvColumnNo
        '
        Me.lvColumnNo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvColumnNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvColumnNo.FullRowSelect = True
        Me.lvColumnNo.GridLines = True
        Me.lvColumnNo.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvColumnNo.Location = New System.Drawing.Point(229, 74)
        Me.lvColumnNo.MultiSelect = False
        Me.lvColumnNo.Name = "lvColumnNo"
        Me.lvColumnNo.Size = New System.Drawing.Size(104, 175)
        Me.lvColumnNo.TabIndex = 538
        Me.lvColumnNo.UseCompatibleStateImageBehavior = False
        Me.lvColumnNo.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 75
        '
        'lvColumnName
        '
        Me.lvColumnName.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.lvColumnName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvColumnName.FullRowSelect = True
        Me.lvColumnName.GridLines = True
        Me.lvColumnName.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvColumnName.Location = New System.Drawing.Point(339, 74)
        Me.lvColumnName.MultiSelect = False
        Me.lvColumnName.Name = "lvColumnName"
        Me.lvColumnName.Size = New System.Drawing.Size(114, 175)
        Me.lvColumnName.TabIndex = 539
        Me.lvColumnName.UseCompatibleStateImageBehavior = False
        Me.lvColumnName.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 85
        '
        'lvRelations
        '
        Me.lvRelations.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.lvRelations.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvRelations.FullRowSelect = True
        Me.lvRelations.GridLines = True
        Me.lvRelations.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvRelations.Location = New System.Drawing.Point(459, 74)
        Me.lvRelations.Name = "lvRelations"
        Me.lvRelations.Size = New System.Drawing.Size(189, 175)
        Me.lvRelations.TabIndex = 540
        Me.lvRelations.UseCompatibleStateImageBehavior = False
        Me.lvRelations.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 160
        '
        'txtColumnNo
        '
        Me.txtColumnNo.BackColor = System.Drawing.Color.White
        Me.txtColumnNo.Enabled = False
        Me.txtColumnNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColumnNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtColumnNo.Location = New System.Drawing.Point(229, 255)
        Me.txtColumnNo.MaxLength = 25
        Me.txtColumnNo.Name = "txtColumnNo"
        Me.txtColumnNo.Size = New System.Drawing.Size(96, 21)
        Me.txtColumnNo.TabIndex = 541
        '
        'txtColumnName
        '
        Me.txtColumnName.BackColor = System.Drawing.Color.White
        Me.txtColumnName.Enabled = False
        Me.txtColumnName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtColumnName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtColumnName.Location = New System.Drawing.Point(357, 255)
        Me.txtColumnName.MaxLength = 25
        Me.txtColumnName.Name = "txtColumnName"
        Me.txtColumnName.Size = New System.Drawing.Size(96, 21)
        Me.txtColumnName.TabIndex = 542
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(334, 259)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 13)
        Me.Label4.TabIndex = 543
        Me.Label4.Text = "+"
        '
        'cmdAdd
        '
        Me.cmdAdd.Enabled = False
        Me.cmdAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.Location = New System.Drawing.Point(459, 255)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(56, 23)
        Me.cmdAdd.TabIndex = 544
        Me.cmdAdd.Text = "Add"
        '
        'cmdDelete
        '
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Location = New System.Drawing.Point(592, 255)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(56, 23)
        Me.cmdDelete.TabIndex = 545
        Me.cmdDelete.Text = "Delete"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(243, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 13)
        Me.Label5.TabIndex = 546
        Me.Label5.Text = "Column in file"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(336, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 13)
        Me.Label6.TabIndex = 547
        Me.Label6.Text = "Column in database"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(527, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 548
        Me.Label7.Text = "Relation"
        '
        'grbXML
        '
        Me.grbXML.Controls.Add(Me.chkSchema)
        Me.grbXML.Location = New System.Drawing.Point(12, 123)
        Me.grbXML.Name = "grbXML"
        Me.grbXML.Size = New System.Drawing.Size(200, 109)
        Me.grbXML.TabIndex = 550
        Me.grbXML.TabStop = False
        Me.grbXML.Text = "XML options"
        '
        'chkSchema
        '
        Me.chkSchema.AutoSize = True
        Me.chkSchema.Checked = True
        Me.chkSchema.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSchema.Location = New System.Drawing.Point(6, 21)
        Me.chkSchema.Name = "chkSchema"
        Me.chkSchema.Size = New System.Drawing.Size(149, 17)
        Me.chkSchema.TabIndex = 536
        Me.chkSchema.Text = "Get XML Schema from file"
        Me.chkSchema.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 265)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 551
        Me.Label9.Text = "Preview"
        '
        'frmDonorImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(657, 480)
        Me.Controls.Add(Me.grbTxtCsv)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.grbXML)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtColumnName)
        Me.Controls.Add(Me.txtColumnNo)
        Me.Controls.Add(Me.lvRelations)
        Me.Controls.Add(Me.lvColumnName)
        Me.Controls.Add(Me.lvColumnNo)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDonorImport"
        Me.Text = "Import Donors"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbTxtCsv.ResumeLayout(False)
        Me.grbTxtCsv.PerformLayout()
        Me.grbXML.ResumeLayout(False)
        Me.grbXML.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents FileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents grbTxtCsv As System.Windows.Forms.GroupBox
    Friend WithEvents chkFirstLine As System.Windows.Forms.CheckBox
    Friend WithEvents cmbQuote As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbSeparator As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lvColumnNo As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvColumnName As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvRelations As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtColumnNo As System.Windows.Forms.TextBox
    Friend WithEvents txtColumnName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grbXML As System.Windows.Forms.GroupBox
    Friend WithEvents chkSchema As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
End Namespace
