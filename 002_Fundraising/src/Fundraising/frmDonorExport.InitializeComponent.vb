Namespace fundraising
Partial Public Class frmDonorExport
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDonorExport))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblDetails = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.grbTxtCsv = New System.Windows.Forms.GroupBox()
        Me.chkFirstLine = New System.Windows.Forms.CheckBox()
        Me.cmbQuote = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbSeparator = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPreview = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grbColumns = New System.Windows.Forms.GroupBox()
        Me.chk35 = New System.Windows.Forms.CheckBox()
        Me.cmb35 = New System.Windows.Forms.ComboBox()
        Me.cmb33 = New System.Windows.Forms.ComboBox()
        Me.chk31 = New System.Windows.Forms.CheckBox()
        Me.cmb31 = New System.Windows.Forms.ComboBox()
        Me.chk32 = New System.Windows.Forms.CheckBox()
        Me.cmb32 = New System.Windows.Forms.ComboBox()
        Me.chk33 = New System.Windows.Forms.CheckBox()
        Me.chk34 = New System.Windows.Forms.CheckBox()
        Me.cmb34 = New System.Windows.Forms.ComboBox()
        Me.chk36 = New System.Windows.Forms.CheckBox()
        Me.cmb36 = New System.Windows.Forms.ComboBox()
        Me.chk1 = New System.Windows.Forms.CheckBox()
        Me.cmb1 = New System.Windows.Forms.ComboBox()
        Me.chk2 = New System.Windows.Forms.CheckBox()
        Me.cmb2 = New System.Windows.Forms.ComboBox()
        Me.chk3 = New System.Windows.Forms.CheckBox()
        Me.cmb3 = New System.Windows.Forms.ComboBox()
        Me.chk4 = New System.Windows.Forms.CheckBox()
        Me.cmb4 = New System.Windows.Forms.ComboBox()
        Me.chk5 = New System.Windows.Forms.CheckBox()
        Me.cmb5 = New System.Windows.Forms.ComboBox()
        Me.chk6 = New System.Windows.Forms.CheckBox()
        Me.cmb6 = New System.Windows.Forms.ComboBox()
        Me.chk7 = New System.Windows.Forms.CheckBox()
        Me.cmb7 = New System.Windows.Forms.ComboBox()
        Me.chk8 = New System.Windows.Forms.CheckBox()
        Me.cmb8 = New System.Windows.Forms.ComboBox()
        Me.chk9 = New System.Windows.Forms.CheckBox()
        Me.cmb9 = New System.Windows.Forms.ComboBox()
        Me.chk10 = New System.Windows.Forms.CheckBox()
        Me.cmb10 = New System.Windows.Forms.ComboBox()
        Me.chk11 = New System.Windows.Forms.CheckBox()
        Me.cmb11 = New System.Windows.Forms.ComboBox()
        Me.chk12 = New System.Windows.Forms.CheckBox()
        Me.cmb12 = New System.Windows.Forms.ComboBox()
        Me.chk14 = New System.Windows.Forms.CheckBox()
        Me.cmb14 = New System.Windows.Forms.ComboBox()
        Me.chk15 = New System.Windows.Forms.CheckBox()
        Me.cmb15 = New System.Windows.Forms.ComboBox()
        Me.chk16 = New System.Windows.Forms.CheckBox()
        Me.cmb16 = New System.Windows.Forms.ComboBox()
        Me.chk17 = New System.Windows.Forms.CheckBox()
        Me.cmb17 = New System.Windows.Forms.ComboBox()
        Me.chk18 = New System.Windows.Forms.CheckBox()
        Me.cmb18 = New System.Windows.Forms.ComboBox()
        Me.chk19 = New System.Windows.Forms.CheckBox()
        Me.cmb19 = New System.Windows.Forms.ComboBox()
        Me.chk20 = New System.Windows.Forms.CheckBox()
        Me.cmb20 = New System.Windows.Forms.ComboBox()
        Me.chk21 = New System.Windows.Forms.CheckBox()
        Me.cmb21 = New System.Windows.Forms.ComboBox()
        Me.chk22 = New System.Windows.Forms.CheckBox()
        Me.cmb22 = New System.Windows.Forms.ComboBox()
        Me.chk23 = New System.Windows.Forms.CheckBox()
        Me.cmb23 = New System.Windows.Forms.ComboBox()
        Me.chk24 = New System.Windows.Forms.CheckBox()
        Me.cmb24 = New System.Windows.Forms.ComboBox()
        Me.chk25 = New System.Windows.Forms.CheckBox()
        Me.cmb25 = New System.Windows.Forms.ComboBox()
        Me.chk26 = New System.Windows.Forms.CheckBox()
        Me.cmb26 = New System.Windows.Forms.ComboBox()
        Me.chk27 = New System.Windows.Forms.CheckBox()
        Me.cmb27 = New System.Windows.Forms.ComboBox()
        Me.chk28 = New System.Windows.Forms.CheckBox()
        Me.cmb28 = New System.Windows.Forms.ComboBox()
        Me.chk13 = New System.Windows.Forms.CheckBox()
        Me.cmb13 = New System.Windows.Forms.ComboBox()
        Me.chk29 = New System.Windows.Forms.CheckBox()
        Me.cmb29 = New System.Windows.Forms.ComboBox()
        Me.chk30 = New System.Windows.Forms.CheckBox()
        Me.cmb30 = New System.Windows.Forms.ComboBox()
        Me.grbXML = New System.Windows.Forms.GroupBox()
        Me.chkSchema = New System.Windows.Forms.CheckBox()
        Me.sFile = New System.Windows.Forms.SaveFileDialog()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.grbTxtCsv.SuspendLayout()
        Me.grbColumns.SuspendLayout()
        Me.grbXML.SuspendLayout()
        Me.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(712, 40)
        Me.Panel1.TabIndex = 120
        '
        'lblDetails
        '
        Me.lblDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.Location = New System.Drawing.Point(184, 8)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(504, 25)
        Me.lblDetails.TabIndex = 237
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(168, 24)
        Me.lblTitle.TabIndex = 99
        Me.lblTitle.Text = "Export Donors"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 331
        Me.Label2.Text = "File"
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(297, 50)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 23)
        Me.Button3.TabIndex = 330
        Me.Button3.Text = "Browse"
        '
        'txtFile
        '
        Me.txtFile.BackColor = System.Drawing.Color.White
        Me.txtFile.Enabled = False
        Me.txtFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFile.Location = New System.Drawing.Point(51, 51)
        Me.txtFile.MaxLength = 25
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(246, 21)
        Me.txtFile.TabIndex = 329
        '
        'grbTxtCsv
        '
        Me.grbTxtCsv.Controls.Add(Me.chkFirstLine)
        Me.grbTxtCsv.Controls.Add(Me.cmbQuote)
        Me.grbTxtCsv.Controls.Add(Me.Label3)
        Me.grbTxtCsv.Controls.Add(Me.cmbSeparator)
        Me.grbTxtCsv.Controls.Add(Me.Label8)
        Me.grbTxtCsv.Location = New System.Drawing.Point(12, 101)
        Me.grbTxtCsv.Name = "grbTxtCsv"
        Me.grbTxtCsv.Size = New System.Drawing.Size(340, 75)
        Me.grbTxtCsv.TabIndex = 522
        Me.grbTxtCsv.TabStop = False
        Me.grbTxtCsv.Text = "txt/csv options"
        '
        'chkFirstLine
        '
        Me.chkFirstLine.AutoSize = True
        Me.chkFirstLine.Checked = True
        Me.chkFirstLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFirstLine.Location = New System.Drawing.Point(6, 50)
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
        Me.cmbQuote.Location = New System.Drawing.Point(285, 23)
        Me.cmbQuote.Name = "cmbQuote"
        Me.cmbQuote.Size = New System.Drawing.Size(49, 21)
        Me.cmbQuote.TabIndex = 534
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(157, 26)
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
        Me.cmbSeparator.Location = New System.Drawing.Point(101, 23)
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
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(51, 78)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(64, 17)
        Me.RadioButton1.TabIndex = 523
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "txt / csv"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(121, 78)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(47, 17)
        Me.RadioButton2.TabIndex = 524
        Me.RadioButton2.Text = "XML"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 525
        Me.Label1.Text = "Type"
        '
        'txtPreview
        '
        Me.txtPreview.BackColor = System.Drawing.Color.White
        Me.txtPreview.Location = New System.Drawing.Point(13, 198)
        Me.txtPreview.Multiline = True
        Me.txtPreview.Name = "txtPreview"
        Me.txtPreview.ReadOnly = True
        Me.txtPreview.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPreview.Size = New System.Drawing.Size(340, 288)
        Me.txtPreview.TabIndex = 526
        Me.txtPreview.WordWrap = False
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(585, 492)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 23)
        Me.Button2.TabIndex = 527
        Me.Button2.Text = "Export"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(647, 492)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 23)
        Me.Button1.TabIndex = 528
        Me.Button1.Text = "Close"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 179)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 529
        Me.Label4.Text = "Preview"
        '
        'grbColumns
        '
        Me.grbColumns.Controls.Add(Me.chk35)
        Me.grbColumns.Controls.Add(Me.cmb35)
        Me.grbColumns.Controls.Add(Me.cmb33)
        Me.grbColumns.Controls.Add(Me.chk31)
        Me.grbColumns.Controls.Add(Me.cmb31)
        Me.grbColumns.Controls.Add(Me.chk32)
        Me.grbColumns.Controls.Add(Me.cmb32)
        Me.grbColumns.Controls.Add(Me.chk33)
        Me.grbColumns.Controls.Add(Me.chk34)
        Me.grbColumns.Controls.Add(Me.cmb34)
        Me.grbColumns.Controls.Add(Me.chk36)
        Me.grbColumns.Controls.Add(Me.cmb36)
        Me.grbColumns.Controls.Add(Me.chk1)
        Me.grbColumns.Controls.Add(Me.cmb1)
        Me.grbColumns.Controls.Add(Me.chk2)
        Me.grbColumns.Controls.Add(Me.cmb2)
        Me.grbColumns.Controls.Add(Me.chk3)
        Me.grbColumns.Controls.Add(Me.cmb3)
        Me.grbColumns.Controls.Add(Me.chk4)
        Me.grbColumns.Controls.Add(Me.cmb4)
        Me.grbColumns.Controls.Add(Me.chk5)
        Me.grbColumns.Controls.Add(Me.cmb5)
        Me.grbColumns.Controls.Add(Me.chk6)
        Me.grbColumns.Controls.Add(Me.cmb6)
        Me.grbColumns.Controls.Add(Me.chk7)
        Me.grbColumns.Controls.Add(Me.cmb7)
        Me.grbColumns.Controls.Add(Me.chk8)
        Me.grbColumns.Controls.Add(Me.cmb8)
        Me.grbColumns.Controls.Add(Me.chk9)
        Me.grbColumns.Controls.Add(Me.cmb9)
        Me.grbColumns.Controls.Add(Me.chk10)
        Me.grbColumns.Controls.Add(Me.cmb10)
        Me.grbColumns.Controls.Add(Me.chk11)
        Me.grbColumns.Controls.Add(Me.cmb11)
        Me.grbColumns.Controls.Add(Me.chk12)
        Me.grbColumns.Controls.Add(Me.cmb12)
        Me.grbColumns.Controls.Add(Me.chk14)
        Me.grbColumns.Controls.Add(Me.cmb14)
        Me.grbColumns.Controls.Add(Me.chk15)
        Me.grbColumns.Controls.Add(Me.cmb15)
        Me.grbColumns.Controls.Add(Me.chk16)
        Me.grbColumns.Controls.Add(Me.cmb16)
        Me.grbColumns.Controls.Add(Me.chk17)
        Me.grbColumns.Controls.Add(Me.cmb17)
        Me.grbColumns.Controls.Add(Me.chk18)
        Me.grbColumns.Controls.Add(Me.cmb18)
        Me.grbColumns.Controls.Add(Me.chk19)
        Me.grbColumns.Controls.Add(Me.cmb19)
        Me.grbColumns.Controls.Add(Me.chk20)
        Me.grbColumns.Controls.Add(Me.cmb20)
        Me.grbColumns.Controls.Add(Me.chk21)
        Me.grbColumns.Controls.Add(Me.cmb21)
        Me.grbColumns.Controls.Add(Me.chk22)
        Me.grbColumns.Controls.Add(Me.cmb22)
        Me.grbColumns.Controls.Add(Me.chk23)
        Me.grbColumns.Controls.Add(Me.cmb23)
        Me.grbColumns.Controls.Add(Me.chk24)
        Me.grbColumns.Controls.Add(Me.cmb24)
        Me.grbColumns.Controls.Add(Me.chk25)
        Me.grbColumns.Controls.Add(Me.cmb25)
        Me.grbColumns.Controls.Add(Me.chk26)
        Me.grbColumns.Controls.Add(Me.cmb26)
        Me.grbColumns.Controls.Add(Me.chk27)
        Me.grbColumns.Controls.Add(Me.cmb27)
        Me.grbColumns.Controls.Add(Me.chk28)
        Me.grbColumns.Controls.Add(Me.cmb28)
        Me.grbColumns.Controls.Add(Me.chk13)
        Me.grbColumns.Controls.Add(Me.cmb13)
        Me.grbColumns.Controls.Add(Me.chk29)
        Me.grbColumns.Controls.Add(Me.cmb29)
        Me.grbColumns.Controls.Add(Me.chk30)
        Me.grbColumns.Controls.Add(Me.cmb30)
        Me.grbColumns.Location = New System.Drawing.Point(359, 49)
        Me.grbColumns.Name = "grbColumns"
        Me.grbColumns.Size = New System.Drawing.Size(344, 437)
        Me.grbColumns.TabIndex = 530
        Me.grbColumns.TabStop = False
        Me.grbColumns.Text = "Columns"
        '
        'chk35
        '
        Me.chk35.AutoSize = True
        Me.chk35.Checked = True
        Me.chk35.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk35.Location = New System.Drawing.Point(8, 410)
        Me.chk35.Name = "chk35"
        Me.chk35.Size = New System.Drawing.Size(75, 17)
        Me.chk35.TabIndex = 728
        Me.chk35.Tag = "cDonorID"
        Me.chk35.Text = "Custom ID"
        Me.chk35.UseVisualStyleBackColor = True
        '
        'cmb35
        '
        Me.cmb35.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb35.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb35.Location = New System.Drawing.Point(107, 410)
        Me.cmb35.Name = "cmb35"
        Me.cmb35.Size = New System.Drawing.Size(50, 21)
        Me.cmb35.TabIndex = 729
        Me.cmb35.Tag = "cDonorID"
        '
        'cmb33
        '
        Me.cmb33.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb33.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb33.Location = New System.Drawing.Point(107, 387)
        Me.cmb33.Name = "cmb33"
        Me.cmb33.Size = New System.Drawing.Size(50, 21)
        Me.cmb33.TabIndex = 727
        Me.cmb33.Tag = "noexchange"
        '
        'chk31
        '
        Me.chk31.AutoSize = True
        Me.chk31.Checked = True
        Me.chk31.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk31.Location = New System.Drawing.Point(8, 364)
        Me.chk31.Name = "chk31"
        Me.chk31.Size = New System.Drawing.Size(71, 17)
        Me.chk31.TabIndex = 721
        Me.chk31.Tag = "nocall"
        Me.chk31.Text = "Don't Call"
        Me.chk31.UseVisualStyleBackColor = True
        '
        'cmb31
        '
        Me.cmb31.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb31.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb31.Location = New System.Drawing.Point(107, 364)
        Me.cmb31.Name = "cmb31"
        Me.cmb31.Size = New System.Drawing.Size(50, 21)
        Me.cmb31.TabIndex = 723
        Me.cmb31.Tag = "nocall"
        '
        'chk32
        '
        Me.chk32.AutoSize = True
        Me.chk32.Checked = True
        Me.chk32.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk32.Location = New System.Drawing.Point(185, 364)
        Me.chk32.Name = "chk32"
        Me.chk32.Size = New System.Drawing.Size(73, 17)
        Me.chk32.TabIndex = 720
        Me.chk32.Tag = "nomail"
        Me.chk32.Text = "Don't Mail"
        Me.chk32.UseVisualStyleBackColor = True
        '
        'cmb32
        '
        Me.cmb32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb32.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb32.Location = New System.Drawing.Point(284, 364)
        Me.cmb32.Name = "cmb32"
        Me.cmb32.Size = New System.Drawing.Size(50, 21)
        Me.cmb32.TabIndex = 722
        Me.cmb32.Tag = "nomail"
        '
        'chk33
        '
        Me.chk33.AutoSize = True
        Me.chk33.Checked = True
        Me.chk33.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk33.Location = New System.Drawing.Point(8, 387)
        Me.chk33.Name = "chk33"
        Me.chk33.Size = New System.Drawing.Size(102, 17)
        Me.chk33.TabIndex = 724
        Me.chk33.Tag = "noexchange"
        Me.chk33.Text = "Don't Exchange"
        Me.chk33.UseVisualStyleBackColor = True
        '
        'chk34
        '
        Me.chk34.AutoSize = True
        Me.chk34.Checked = True
        Me.chk34.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk34.Location = New System.Drawing.Point(185, 387)
        Me.chk34.Name = "chk34"
        Me.chk34.Size = New System.Drawing.Size(75, 17)
        Me.chk34.TabIndex = 725
        Me.chk34.Tag = "deceased"
        Me.chk34.Text = "Deceased"
        Me.chk34.UseVisualStyleBackColor = True
        '
        'cmb34
        '
        Me.cmb34.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb34.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb34.Location = New System.Drawing.Point(284, 387)
        Me.cmb34.Name = "cmb34"
        Me.cmb34.Size = New System.Drawing.Size(50, 21)
        Me.cmb34.TabIndex = 726
        Me.cmb34.Tag = "deceased"
        '
        'chk36
        '
        Me.chk36.AutoSize = True
        Me.chk36.Location = New System.Drawing.Point(185, 410)
        Me.chk36.Name = "chk36"
        Me.chk36.Size = New System.Drawing.Size(69, 17)
        Me.chk36.TabIndex = 652
        Me.chk36.Tag = "DonorID"
        Me.chk36.Text = "Donor ID"
        Me.chk36.UseVisualStyleBackColor = True
        '
        'cmb36
        '
        Me.cmb36.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb36.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb36.Location = New System.Drawing.Point(284, 410)
        Me.cmb36.Name = "cmb36"
        Me.cmb36.Size = New System.Drawing.Size(50, 21)
        Me.cmb36.TabIndex = 661
        Me.cmb36.Tag = "DonorID"
        '
        'chk1
        '
        Me.chk1.AutoSize = True
        Me.chk1.Checked = True
        Me.chk1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk1.Location = New System.Drawing.Point(8, 19)
        Me.chk1.Name = "chk1"
        Me.chk1.Size = New System.Drawing.Size(76, 17)
        Me.chk1.TabIndex = 653
        Me.chk1.Tag = "FirstName"
        Me.chk1.Text = "First Name"
        Me.chk1.UseVisualStyleBackColor = True
        '
        'cmb1
        '
        Me.cmb1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb1.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb1.Location = New System.Drawing.Point(107, 19)
        Me.cmb1.Name = "cmb1"
        Me.cmb1.Size = New System.Drawing.Size(50, 21)
        Me.cmb1.TabIndex = 660
        Me.cmb1.Tag = "FirstName"
        '
        'chk2
        '
        Me.chk2.AutoSize = True
        Me.chk2.Checked = True
        Me.chk2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk2.Location = New System.Drawing.Point(185, 19)
        Me.chk2.Name = "chk2"
        Me.chk2.Size = New System.Drawing.Size(84, 17)
        Me.chk2.TabIndex = 654
        Me.chk2.Tag = "MiddleInitial"
        Me.chk2.Text = "Middle Initial"
        Me.chk2.UseVisualStyleBackColor = True
        '
        'cmb2
        '
        Me.cmb2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb2.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb2.Location = New System.Drawing.Point(284, 19)
        Me.cmb2.Name = "cmb2"
        Me.cmb2.Size = New System.Drawing.Size(50, 21)
        Me.cmb2.TabIndex = 659
        Me.cmb2.Tag = "MiddleInitial"
        '
        'chk3
        '
        Me.chk3.AutoSize = True
        Me.chk3.Checked = True
        Me.chk3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk3.Location = New System.Drawing.Point(8, 42)
        Me.chk3.Name = "chk3"
        Me.chk3.Size = New System.Drawing.Size(77, 17)
        Me.chk3.TabIndex = 655
        Me.chk3.Tag = "LastName"
        Me.chk3.Text = "Last Name"
        Me.chk3.UseVisualStyleBackColor = True
        '
        'cmb3
        '
        Me.cmb3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb3.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb3.Location = New System.Drawing.Point(107, 42)
        Me.cmb3.Name = "cmb3"
        Me.cmb3.Size = New System.Drawing.Size(50, 21)
        Me.cmb3.TabIndex = 658
        Me.cmb3.Tag = "LastName"
        '
        'chk4
        '
        Me.chk4.AutoSize = True
        Me.chk4.Checked = True
        Me.chk4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk4.Location = New System.Drawing.Point(185, 42)
        Me.chk4.Name = "chk4"
        Me.chk4.Size = New System.Drawing.Size(74, 17)
        Me.chk4.TabIndex = 656
        Me.chk4.Tag = "Nickname"
        Me.chk4.Text = "Nickname"
        Me.chk4.UseVisualStyleBackColor = True
        '
        'cmb4
        '
        Me.cmb4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb4.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb4.Location = New System.Drawing.Point(284, 42)
        Me.cmb4.Name = "cmb4"
        Me.cmb4.Size = New System.Drawing.Size(50, 21)
        Me.cmb4.TabIndex = 657
        Me.cmb4.Tag = "Nickname"
        '
        'chk5
        '
        Me.chk5.AutoSize = True
        Me.chk5.Checked = True
        Me.chk5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk5.Location = New System.Drawing.Point(8, 65)
        Me.chk5.Name = "chk5"
        Me.chk5.Size = New System.Drawing.Size(46, 17)
        Me.chk5.TabIndex = 646
        Me.chk5.Tag = "dTitle"
        Me.chk5.Text = "Title"
        Me.chk5.UseVisualStyleBackColor = True
        '
        'cmb5
        '
        Me.cmb5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb5.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb5.Location = New System.Drawing.Point(107, 65)
        Me.cmb5.Name = "cmb5"
        Me.cmb5.Size = New System.Drawing.Size(50, 21)
        Me.cmb5.TabIndex = 651
        Me.cmb5.Tag = "dTitle"
        '
        'chk6
        '
        Me.chk6.AutoSize = True
        Me.chk6.Checked = True
        Me.chk6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk6.Location = New System.Drawing.Point(185, 65)
        Me.chk6.Name = "chk6"
        Me.chk6.Size = New System.Drawing.Size(46, 17)
        Me.chk6.TabIndex = 645
        Me.chk6.Tag = "Sex"
        Me.chk6.Text = "M/F"
        Me.chk6.UseVisualStyleBackColor = True
        '
        'cmb6
        '
        Me.cmb6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb6.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb6.Location = New System.Drawing.Point(284, 65)
        Me.cmb6.Name = "cmb6"
        Me.cmb6.Size = New System.Drawing.Size(50, 21)
        Me.cmb6.TabIndex = 650
        Me.cmb6.Tag = "Sex"
        '
        'chk7
        '
        Me.chk7.AutoSize = True
        Me.chk7.Checked = True
        Me.chk7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk7.Location = New System.Drawing.Point(8, 88)
        Me.chk7.Name = "chk7"
        Me.chk7.Size = New System.Drawing.Size(50, 17)
        Me.chk7.TabIndex = 643
        Me.chk7.Tag = "dType"
        Me.chk7.Text = "Type"
        Me.chk7.UseVisualStyleBackColor = True
        '
        'cmb7
        '
        Me.cmb7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb7.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb7.Location = New System.Drawing.Point(107, 88)
        Me.cmb7.Name = "cmb7"
        Me.cmb7.Size = New System.Drawing.Size(50, 21)
        Me.cmb7.TabIndex = 649
        Me.cmb7.Tag = "dType"
        '
        'chk8
        '
        Me.chk8.AutoSize = True
        Me.chk8.Checked = True
        Me.chk8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk8.Location = New System.Drawing.Point(185, 88)
        Me.chk8.Name = "chk8"
        Me.chk8.Size = New System.Drawing.Size(70, 17)
        Me.chk8.TabIndex = 644
        Me.chk8.Tag = "BirthDate"
        Me.chk8.Text = "BirthDate"
        Me.chk8.UseVisualStyleBackColor = True
        '
        'cmb8
        '
        Me.cmb8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb8.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb8.Location = New System.Drawing.Point(284, 88)
        Me.cmb8.Name = "cmb8"
        Me.cmb8.Size = New System.Drawing.Size(50, 21)
        Me.cmb8.TabIndex = 648
        Me.cmb8.Tag = "BirthDate"
        '
        'chk9
        '
        Me.chk9.AutoSize = True
        Me.chk9.Checked = True
        Me.chk9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk9.Location = New System.Drawing.Point(8, 111)
        Me.chk9.Name = "chk9"
        Me.chk9.Size = New System.Drawing.Size(90, 17)
        Me.chk9.TabIndex = 642
        Me.chk9.Tag = "dMaritalStatus"
        Me.chk9.Text = "Marital Status"
        Me.chk9.UseVisualStyleBackColor = True
        '
        'cmb9
        '
        Me.cmb9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb9.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb9.Location = New System.Drawing.Point(107, 111)
        Me.cmb9.Name = "cmb9"
        Me.cmb9.Size = New System.Drawing.Size(50, 21)
        Me.cmb9.TabIndex = 647
        Me.cmb9.Tag = "dMaritalStatus"
        '
        'chk10
        '
        Me.chk10.AutoSize = True
        Me.chk10.Checked = True
        Me.chk10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk10.Location = New System.Drawing.Point(185, 111)
        Me.chk10.Name = "chk10"
        Me.chk10.Size = New System.Drawing.Size(66, 17)
        Me.chk10.TabIndex = 677
        Me.chk10.Tag = "JobTitle"
        Me.chk10.Text = "Job Title"
        Me.chk10.UseVisualStyleBackColor = True
        '
        'cmb10
        '
        Me.cmb10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb10.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb10.Location = New System.Drawing.Point(284, 111)
        Me.cmb10.Name = "cmb10"
        Me.cmb10.Size = New System.Drawing.Size(50, 21)
        Me.cmb10.TabIndex = 682
        Me.cmb10.Tag = "JobTitle"
        '
        'chk11
        '
        Me.chk11.AutoSize = True
        Me.chk11.Checked = True
        Me.chk11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk11.Location = New System.Drawing.Point(8, 134)
        Me.chk11.Name = "chk11"
        Me.chk11.Size = New System.Drawing.Size(70, 17)
        Me.chk11.TabIndex = 678
        Me.chk11.Tag = "Company"
        Me.chk11.Text = "Company"
        Me.chk11.UseVisualStyleBackColor = True
        '
        'cmb11
        '
        Me.cmb11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb11.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb11.Location = New System.Drawing.Point(107, 134)
        Me.cmb11.Name = "cmb11"
        Me.cmb11.Size = New System.Drawing.Size(50, 21)
        Me.cmb11.TabIndex = 681
        Me.cmb11.Tag = "Company"
        '
        'chk12
        '
        Me.chk12.AutoSize = True
        Me.chk12.Checked = True
        Me.chk12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk12.Location = New System.Drawing.Point(185, 134)
        Me.chk12.Name = "chk12"
        Me.chk12.Size = New System.Drawing.Size(48, 17)
        Me.chk12.TabIndex = 679
        Me.chk12.Tag = "SSN"
        Me.chk12.Text = "SSN"
        Me.chk12.UseVisualStyleBackColor = True
        '
        'cmb12
        '
        Me.cmb12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb12.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb12.Location = New System.Drawing.Point(284, 134)
        Me.cmb12.Name = "cmb12"
        Me.cmb12.Size = New System.Drawing.Size(50, 21)
        Me.cmb12.TabIndex = 680
        Me.cmb12.Tag = "SSN"
        '
        'chk14
        '
        Me.chk14.AutoSize = True
        Me.chk14.Checked = True
        Me.chk14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk14.Location = New System.Drawing.Point(185, 157)
        Me.chk14.Name = "chk14"
        Me.chk14.Size = New System.Drawing.Size(88, 17)
        Me.chk14.TabIndex = 671
        Me.chk14.Tag = "PhoneHome"
        Me.chk14.Text = "Phone Home"
        Me.chk14.UseVisualStyleBackColor = True
        '
        'cmb14
        '
        Me.cmb14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb14.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb14.Location = New System.Drawing.Point(284, 157)
        Me.cmb14.Name = "cmb14"
        Me.cmb14.Size = New System.Drawing.Size(50, 21)
        Me.cmb14.TabIndex = 676
        Me.cmb14.Tag = "PhoneHome"
        '
        'chk15
        '
        Me.chk15.AutoSize = True
        Me.chk15.Checked = True
        Me.chk15.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk15.Location = New System.Drawing.Point(8, 180)
        Me.chk15.Name = "chk15"
        Me.chk15.Size = New System.Drawing.Size(86, 17)
        Me.chk15.TabIndex = 670
        Me.chk15.Tag = "PhoneWork"
        Me.chk15.Text = "Phone Work"
        Me.chk15.UseVisualStyleBackColor = True
        '
        'cmb15
        '
        Me.cmb15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb15.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb15.Location = New System.Drawing.Point(107, 180)
        Me.cmb15.Name = "cmb15"
        Me.cmb15.Size = New System.Drawing.Size(50, 21)
        Me.cmb15.TabIndex = 675
        Me.cmb15.Tag = "PhoneWork"
        '
        'chk16
        '
        Me.chk16.AutoSize = True
        Me.chk16.Checked = True
        Me.chk16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk16.Location = New System.Drawing.Point(185, 180)
        Me.chk16.Name = "chk16"
        Me.chk16.Size = New System.Drawing.Size(91, 17)
        Me.chk16.TabIndex = 668
        Me.chk16.Tag = "PhoneMobile"
        Me.chk16.Text = "Phone Mobile"
        Me.chk16.UseVisualStyleBackColor = True
        '
        'cmb16
        '
        Me.cmb16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb16.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb16.Location = New System.Drawing.Point(284, 180)
        Me.cmb16.Name = "cmb16"
        Me.cmb16.Size = New System.Drawing.Size(50, 21)
        Me.cmb16.TabIndex = 674
        Me.cmb16.Tag = "PhoneMobile"
        '
        'chk17
        '
        Me.chk17.AutoSize = True
        Me.chk17.Checked = True
        Me.chk17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk17.Location = New System.Drawing.Point(8, 203)
        Me.chk17.Name = "chk17"
        Me.chk17.Size = New System.Drawing.Size(51, 17)
        Me.chk17.TabIndex = 669
        Me.chk17.Tag = "Email"
        Me.chk17.Text = "Email"
        Me.chk17.UseVisualStyleBackColor = True
        '
        'cmb17
        '
        Me.cmb17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb17.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb17.Location = New System.Drawing.Point(107, 203)
        Me.cmb17.Name = "cmb17"
        Me.cmb17.Size = New System.Drawing.Size(50, 21)
        Me.cmb17.TabIndex = 673
        Me.cmb17.Tag = "Email"
        '
        'chk18
        '
        Me.chk18.AutoSize = True
        Me.chk18.Checked = True
        Me.chk18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk18.Location = New System.Drawing.Point(185, 203)
        Me.chk18.Name = "chk18"
        Me.chk18.Size = New System.Drawing.Size(73, 17)
        Me.chk18.TabIndex = 667
        Me.chk18.Tag = "Address1"
        Me.chk18.Text = "Address 1"
        Me.chk18.UseVisualStyleBackColor = True
        '
        'cmb18
        '
        Me.cmb18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb18.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb18.Location = New System.Drawing.Point(284, 203)
        Me.cmb18.Name = "cmb18"
        Me.cmb18.Size = New System.Drawing.Size(50, 21)
        Me.cmb18.TabIndex = 672
        Me.cmb18.Tag = "Address1"
        '
        'chk19
        '
        Me.chk19.AutoSize = True
        Me.chk19.Checked = True
        Me.chk19.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk19.Location = New System.Drawing.Point(8, 226)
        Me.chk19.Name = "chk19"
        Me.chk19.Size = New System.Drawing.Size(73, 17)
        Me.chk19.TabIndex = 697
        Me.chk19.Tag = "Address2"
        Me.chk19.Text = "Address 2"
        Me.chk19.UseVisualStyleBackColor = True
        '
        'cmb19
        '
        Me.cmb19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb19.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb19.Location = New System.Drawing.Point(107, 226)
        Me.cmb19.Name = "cmb19"
        Me.cmb19.Size = New System.Drawing.Size(50, 21)
        Me.cmb19.TabIndex = 706
        Me.cmb19.Tag = "Address2"
        '
        'chk20
        '
        Me.chk20.AutoSize = True
        Me.chk20.Checked = True
        Me.chk20.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk20.Location = New System.Drawing.Point(185, 226)
        Me.chk20.Name = "chk20"
        Me.chk20.Size = New System.Drawing.Size(86, 17)
        Me.chk20.TabIndex = 698
        Me.chk20.Tag = "BadAddress"
        Me.chk20.Text = "Bad Address"
        Me.chk20.UseVisualStyleBackColor = True
        '
        'cmb20
        '
        Me.cmb20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb20.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb20.Location = New System.Drawing.Point(284, 226)
        Me.cmb20.Name = "cmb20"
        Me.cmb20.Size = New System.Drawing.Size(50, 21)
        Me.cmb20.TabIndex = 705
        Me.cmb20.Tag = "BadAddress"
        '
        'chk21
        '
        Me.chk21.AutoSize = True
        Me.chk21.Checked = True
        Me.chk21.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk21.Location = New System.Drawing.Point(8, 249)
        Me.chk21.Name = "chk21"
        Me.chk21.Size = New System.Drawing.Size(43, 17)
        Me.chk21.TabIndex = 699
        Me.chk21.Tag = "City"
        Me.chk21.Text = "City"
        Me.chk21.UseVisualStyleBackColor = True
        '
        'cmb21
        '
        Me.cmb21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb21.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb21.Location = New System.Drawing.Point(107, 249)
        Me.cmb21.Name = "cmb21"
        Me.cmb21.Size = New System.Drawing.Size(50, 21)
        Me.cmb21.TabIndex = 704
        Me.cmb21.Tag = "City"
        '
        'chk22
        '
        Me.chk22.AutoSize = True
        Me.chk22.Checked = True
        Me.chk22.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk22.Location = New System.Drawing.Point(185, 249)
        Me.chk22.Name = "chk22"
        Me.chk22.Size = New System.Drawing.Size(51, 17)
        Me.chk22.TabIndex = 700
        Me.chk22.Tag = "State"
        Me.chk22.Text = "State"
        Me.chk22.UseVisualStyleBackColor = True
        '
        'cmb22
        '
        Me.cmb22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb22.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb22.Location = New System.Drawing.Point(284, 249)
        Me.cmb22.Name = "cmb22"
        Me.cmb22.Size = New System.Drawing.Size(50, 21)
        Me.cmb22.TabIndex = 703
        Me.cmb22.Tag = "State"
        '
        'chk23
        '
        Me.chk23.AutoSize = True
        Me.chk23.Checked = True
        Me.chk23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk23.Location = New System.Drawing.Point(8, 272)
        Me.chk23.Name = "chk23"
        Me.chk23.Size = New System.Drawing.Size(41, 17)
        Me.chk23.TabIndex = 701
        Me.chk23.Tag = "Zip"
        Me.chk23.Text = "Zip"
        Me.chk23.UseVisualStyleBackColor = True
        '
        'cmb23
        '
        Me.cmb23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb23.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb23.Location = New System.Drawing.Point(107, 272)
        Me.cmb23.Name = "cmb23"
        Me.cmb23.Size = New System.Drawing.Size(50, 21)
        Me.cmb23.TabIndex = 702
        Me.cmb23.Tag = "Zip"
        '
        'chk24
        '
        Me.chk24.AutoSize = True
        Me.chk24.Checked = True
        Me.chk24.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk24.Location = New System.Drawing.Point(185, 272)
        Me.chk24.Name = "chk24"
        Me.chk24.Size = New System.Drawing.Size(62, 17)
        Me.chk24.TabIndex = 691
        Me.chk24.Tag = "Country"
        Me.chk24.Text = "Country"
        Me.chk24.UseVisualStyleBackColor = True
        '
        'cmb24
        '
        Me.cmb24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb24.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb24.Location = New System.Drawing.Point(284, 272)
        Me.cmb24.Name = "cmb24"
        Me.cmb24.Size = New System.Drawing.Size(50, 21)
        Me.cmb24.TabIndex = 696
        Me.cmb24.Tag = "Country"
        '
        'chk25
        '
        Me.chk25.AutoSize = True
        Me.chk25.Checked = True
        Me.chk25.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk25.Location = New System.Drawing.Point(8, 295)
        Me.chk25.Name = "chk25"
        Me.chk25.Size = New System.Drawing.Size(71, 17)
        Me.chk25.TabIndex = 690
        Me.chk25.Tag = "AddDate"
        Me.chk25.Text = "Add Date"
        Me.chk25.UseVisualStyleBackColor = True
        '
        'cmb25
        '
        Me.cmb25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb25.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb25.Location = New System.Drawing.Point(107, 295)
        Me.cmb25.Name = "cmb25"
        Me.cmb25.Size = New System.Drawing.Size(50, 21)
        Me.cmb25.TabIndex = 695
        Me.cmb25.Tag = "AddDate"
        '
        'chk26
        '
        Me.chk26.AutoSize = True
        Me.chk26.Checked = True
        Me.chk26.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk26.Location = New System.Drawing.Point(185, 295)
        Me.chk26.Name = "chk26"
        Me.chk26.Size = New System.Drawing.Size(70, 17)
        Me.chk26.TabIndex = 688
        Me.chk26.Tag = "AddUser"
        Me.chk26.Text = "Add User"
        Me.chk26.UseVisualStyleBackColor = True
        '
        'cmb26
        '
        Me.cmb26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb26.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb26.Location = New System.Drawing.Point(284, 295)
        Me.cmb26.Name = "cmb26"
        Me.cmb26.Size = New System.Drawing.Size(50, 21)
        Me.cmb26.TabIndex = 694
        Me.cmb26.Tag = "AddUser"
        '
        'chk27
        '
        Me.chk27.AutoSize = True
        Me.chk27.Checked = True
        Me.chk27.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk27.Location = New System.Drawing.Point(8, 318)
        Me.chk27.Name = "chk27"
        Me.chk27.Size = New System.Drawing.Size(83, 17)
        Me.chk27.TabIndex = 689
        Me.chk27.Tag = "ModifyDate"
        Me.chk27.Text = "Modify Date"
        Me.chk27.UseVisualStyleBackColor = True
        '
        'cmb27
        '
        Me.cmb27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb27.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb27.Location = New System.Drawing.Point(107, 318)
        Me.cmb27.Name = "cmb27"
        Me.cmb27.Size = New System.Drawing.Size(50, 21)
        Me.cmb27.TabIndex = 693
        Me.cmb27.Tag = "ModifyDate"
        '
        'chk28
        '
        Me.chk28.AutoSize = True
        Me.chk28.Checked = True
        Me.chk28.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk28.Location = New System.Drawing.Point(185, 318)
        Me.chk28.Name = "chk28"
        Me.chk28.Size = New System.Drawing.Size(82, 17)
        Me.chk28.TabIndex = 687
        Me.chk28.Tag = "ModifyUser"
        Me.chk28.Text = "Modify User"
        Me.chk28.UseVisualStyleBackColor = True
        '
        'cmb28
        '
        Me.cmb28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb28.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb28.Location = New System.Drawing.Point(284, 318)
        Me.cmb28.Name = "cmb28"
        Me.cmb28.Size = New System.Drawing.Size(50, 21)
        Me.cmb28.TabIndex = 692
        Me.cmb28.Tag = "ModifyUser"
        '
        'chk13
        '
        Me.chk13.AutoSize = True
        Me.chk13.Checked = True
        Me.chk13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk13.Location = New System.Drawing.Point(8, 157)
        Me.chk13.Name = "chk13"
        Me.chk13.Size = New System.Drawing.Size(48, 17)
        Me.chk13.TabIndex = 715
        Me.chk13.Tag = "Misc"
        Me.chk13.Text = "Misc"
        Me.chk13.UseVisualStyleBackColor = True
        '
        'cmb13
        '
        Me.cmb13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb13.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb13.Location = New System.Drawing.Point(107, 157)
        Me.cmb13.Name = "cmb13"
        Me.cmb13.Size = New System.Drawing.Size(50, 21)
        Me.cmb13.TabIndex = 719
        Me.cmb13.Tag = "Misc"
        '
        'chk29
        '
        Me.chk29.AutoSize = True
        Me.chk29.Checked = True
        Me.chk29.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk29.Location = New System.Drawing.Point(8, 341)
        Me.chk29.Name = "chk29"
        Me.chk29.Size = New System.Drawing.Size(93, 17)
        Me.chk29.TabIndex = 713
        Me.chk29.Tag = "SpecialDonor"
        Me.chk29.Text = "Special Donor"
        Me.chk29.UseVisualStyleBackColor = True
        '
        'cmb29
        '
        Me.cmb29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb29.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb29.Location = New System.Drawing.Point(107, 341)
        Me.cmb29.Name = "cmb29"
        Me.cmb29.Size = New System.Drawing.Size(50, 21)
        Me.cmb29.TabIndex = 718
        Me.cmb29.Tag = "SpecialDonor"
        '
        'chk30
        '
        Me.chk30.AutoSize = True
        Me.chk30.Checked = True
        Me.chk30.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk30.Location = New System.Drawing.Point(185, 341)
        Me.chk30.Name = "chk30"
        Me.chk30.Size = New System.Drawing.Size(81, 17)
        Me.chk30.TabIndex = 714
        Me.chk30.Tag = "Active"
        Me.chk30.Text = "Active User"
        Me.chk30.UseVisualStyleBackColor = True
        '
        'cmb30
        '
        Me.cmb30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb30.Items.AddRange(New Object() {"-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36-", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36"})
        Me.cmb30.Location = New System.Drawing.Point(284, 341)
        Me.cmb30.Name = "cmb30"
        Me.cmb30.Size = New System.Drawing.Size(50, 21)
        Me.cmb30.TabIndex = 717
        Me.cmb30.Tag = "Active"
        '
        'grbXML
        '
        Me.grbXML.Controls.Add(Me.chkSchema)
        Me.grbXML.Location = New System.Drawing.Point(12, 101)
        Me.grbXML.Name = "grbXML"
        Me.grbXML.Size = New System.Drawing.Size(340, 75)
        Me.grbXML.TabIndex = 531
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
        Me.chkSchema.Size = New System.Drawing.Size(136, 17)
        Me.chkSchema.TabIndex = 536
        Me.chkSchema.Text = "Put XML Schema in file"
        Me.chkSchema.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(523, 492)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 23)
        Me.Button4.TabIndex = 532
        Me.Button4.Text = "Preview"
        '
        'frmDonorExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(712, 521)
        Me.Controls.Add(Me.grbXML)
        Me.Controls.Add(Me.grbTxtCsv)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.grbColumns)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtPreview)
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
        Me.Name = "frmDonorExport"
        Me.Text = "Export Donors"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.grbTxtCsv.ResumeLayout(False)
        Me.grbTxtCsv.PerformLayout()
        Me.grbColumns.ResumeLayout(False)
        Me.grbColumns.PerformLayout()
        Me.grbXML.ResumeLayout(False)
        Me.grbXML.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
End Namespace
