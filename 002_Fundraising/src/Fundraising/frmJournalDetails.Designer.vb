Namespace fundraising
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJournalDetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents cmbTypes As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCampaign As System.Windows.Forms.ComboBox
    Friend WithEvents lblDonor As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdDeleteCommunication As System.Windows.Forms.Button
    Friend WithEvents lvCommunications As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader37 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader60 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader38 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdNewCommunication As System.Windows.Forms.Button
    Friend WithEvents cmbDonors As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAddDonor As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteSelected As System.Windows.Forms.Button
    Friend WithEvents lvDonors As System.Windows.Forms.ListView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMisc As System.Windows.Forms.TextBox
    Friend WithEvents cmbCurrencies As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbPage As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAddHonoree As System.Windows.Forms.Button
    Friend WithEvents cmbDeleteHonoree As System.Windows.Forms.Button
    Friend WithEvents lvHonorees As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmbDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtHonoreeLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtHonoreeFirstName As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJournalDetails))
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblDetails = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txtValue = New System.Windows.Forms.TextBox
        Me.cmbDate = New System.Windows.Forms.DateTimePicker
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbPage = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMisc = New System.Windows.Forms.TextBox
        Me.cmbCurrencies = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbTypes = New System.Windows.Forms.ComboBox
        Me.cmbCampaign = New System.Windows.Forms.ComboBox
        Me.lblDonor = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.cmbDonors = New System.Windows.Forms.ComboBox
        Me.cmdAddDonor = New System.Windows.Forms.Button
        Me.cmdDeleteSelected = New System.Windows.Forms.Button
        Me.lvDonors = New System.Windows.Forms.ListView
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.txtHonoreeLastName = New System.Windows.Forms.TextBox
        Me.txtHonoreeFirstName = New System.Windows.Forms.TextBox
        Me.cmbAddHonoree = New System.Windows.Forms.Button
        Me.cmbDeleteHonoree = New System.Windows.Forms.Button
        Me.lvHonorees = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.cmdNewCommunication = New System.Windows.Forms.Button
        Me.cmdDeleteCommunication = New System.Windows.Forms.Button
        Me.lvCommunications = New System.Windows.Forms.ListView
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader60 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(177, 257)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 23)
        Me.Button5.TabIndex = 337
        Me.Button5.Text = "Cancel"
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(241, 257)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 23)
        Me.Button4.TabIndex = 336
        Me.Button4.Text = "Delete"
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(305, 257)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 23)
        Me.Button3.TabIndex = 335
        Me.Button3.Text = "Update"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(367, 257)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 23)
        Me.Button1.TabIndex = 334
        Me.Button1.Text = "Close"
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
        Me.Panel1.Size = New System.Drawing.Size(430, 40)
        Me.Panel1.TabIndex = 333
        '
        'lblDetails
        '
        Me.lblDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.Location = New System.Drawing.Point(184, 8)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(146, 25)
        Me.lblDetails.TabIndex = 237
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(90, 25)
        Me.lblTitle.TabIndex = 99
        Me.lblTitle.Text = "Journal"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(8, 46)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(415, 205)
        Me.TabControl1.TabIndex = 338
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtValue)
        Me.TabPage1.Controls.Add(Me.cmbDate)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.cmbPage)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.chkActive)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtMisc)
        Me.TabPage1.Controls.Add(Me.cmbCurrencies)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.cmbTypes)
        Me.TabPage1.Controls.Add(Me.cmbCampaign)
        Me.TabPage1.Controls.Add(Me.lblDonor)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(407, 179)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtValue
        '
        Me.txtValue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue.Location = New System.Drawing.Point(213, 32)
        Me.txtValue.MaxLength = 25
        Me.txtValue.Name = "txtValue"
        Me.txtValue.ReadOnly = True
        Me.txtValue.Size = New System.Drawing.Size(66, 21)
        Me.txtValue.TabIndex = 541
        '
        'cmbDate
        '
        Me.cmbDate.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.cmbDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmbDate.Location = New System.Drawing.Point(319, 32)
        Me.cmbDate.Name = "cmbDate"
        Me.cmbDate.Size = New System.Drawing.Size(82, 21)
        Me.cmbDate.TabIndex = 522
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(286, 35)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 523
        Me.Label13.Text = "Date"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbPage
        '
        Me.cmbPage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPage.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbPage.Location = New System.Drawing.Point(68, 59)
        Me.cmbPage.Name = "cmbPage"
        Me.cmbPage.Size = New System.Drawing.Size(208, 21)
        Me.cmbPage.TabIndex = 548
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(2, 62)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 547
        Me.Label1.Text = "Page Text"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Checked = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.Location = New System.Drawing.Point(283, 61)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(121, 17)
        Me.chkActive.TabIndex = 546
        Me.chkActive.Text = "Active Journal Page"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 89)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 545
        Me.Label5.Text = "Other info"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtMisc
        '
        Me.txtMisc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc.Location = New System.Drawing.Point(68, 86)
        Me.txtMisc.MaxLength = 2000
        Me.txtMisc.Multiline = True
        Me.txtMisc.Name = "txtMisc"
        Me.txtMisc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMisc.Size = New System.Drawing.Size(333, 91)
        Me.txtMisc.TabIndex = 544
        '
        'cmbCurrencies
        '
        Me.cmbCurrencies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrencies.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCurrencies.Items.AddRange(New Object() {"-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbCurrencies.Location = New System.Drawing.Point(68, 32)
        Me.cmbCurrencies.Name = "cmbCurrencies"
        Me.cmbCurrencies.Size = New System.Drawing.Size(102, 21)
        Me.cmbCurrencies.TabIndex = 540
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 543
        Me.Label8.Text = "Currency"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(176, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 542
        Me.Label12.Text = "Value"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbTypes
        '
        Me.cmbTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTypes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTypes.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbTypes.Location = New System.Drawing.Point(276, 6)
        Me.cmbTypes.Name = "cmbTypes"
        Me.cmbTypes.Size = New System.Drawing.Size(125, 21)
        Me.cmbTypes.TabIndex = 524
        '
        'cmbCampaign
        '
        Me.cmbCampaign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCampaign.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCampaign.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbCampaign.Location = New System.Drawing.Point(68, 5)
        Me.cmbCampaign.Name = "cmbCampaign"
        Me.cmbCampaign.Size = New System.Drawing.Size(161, 21)
        Me.cmbCampaign.TabIndex = 525
        '
        'lblDonor
        '
        Me.lblDonor.AutoSize = True
        Me.lblDonor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDonor.Location = New System.Drawing.Point(240, 9)
        Me.lblDonor.Name = "lblDonor"
        Me.lblDonor.Size = New System.Drawing.Size(35, 13)
        Me.lblDonor.TabIndex = 527
        Me.lblDonor.Text = "Type"
        Me.lblDonor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 526
        Me.Label10.Text = "Campaign"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtAmount)
        Me.TabPage2.Controls.Add(Me.cmbDonors)
        Me.TabPage2.Controls.Add(Me.cmdAddDonor)
        Me.TabPage2.Controls.Add(Me.cmdDeleteSelected)
        Me.TabPage2.Controls.Add(Me.lvDonors)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(407, 179)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Donors"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txtAmount
        '
        Me.txtAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmount.Location = New System.Drawing.Point(182, 157)
        Me.txtAmount.MaxLength = 25
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(45, 21)
        Me.txtAmount.TabIndex = 577
        '
        'cmbDonors
        '
        Me.cmbDonors.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDonors.DropDownWidth = 150
        Me.cmbDonors.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDonors.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbDonors.Location = New System.Drawing.Point(6, 156)
        Me.cmbDonors.Name = "cmbDonors"
        Me.cmbDonors.Size = New System.Drawing.Size(170, 21)
        Me.cmbDonors.TabIndex = 576
        '
        'cmdAddDonor
        '
        Me.cmdAddDonor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdAddDonor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddDonor.Location = New System.Drawing.Point(233, 156)
        Me.cmdAddDonor.Name = "cmdAddDonor"
        Me.cmdAddDonor.Size = New System.Drawing.Size(81, 23)
        Me.cmdAddDonor.TabIndex = 575
        Me.cmdAddDonor.Text = "Add Donor"
        '
        'cmdDeleteSelected
        '
        Me.cmdDeleteSelected.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDeleteSelected.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteSelected.Location = New System.Drawing.Point(320, 156)
        Me.cmdDeleteSelected.Name = "cmdDeleteSelected"
        Me.cmdDeleteSelected.Size = New System.Drawing.Size(81, 23)
        Me.cmdDeleteSelected.TabIndex = 574
        Me.cmdDeleteSelected.Text = "Delete Donor"
        '
        'lvDonors
        '
        Me.lvDonors.AllowColumnReorder = True
        Me.lvDonors.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.lvDonors.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDonors.FullRowSelect = True
        Me.lvDonors.GridLines = True
        Me.lvDonors.Location = New System.Drawing.Point(6, 6)
        Me.lvDonors.MultiSelect = False
        Me.lvDonors.Name = "lvDonors"
        Me.lvDonors.Size = New System.Drawing.Size(395, 144)
        Me.lvDonors.TabIndex = 573
        Me.lvDonors.UseCompatibleStateImageBehavior = False
        Me.lvDonors.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "First Name"
        Me.ColumnHeader8.Width = 125
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Last Name"
        Me.ColumnHeader9.Width = 125
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Amount"
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Paid"
        Me.ColumnHeader11.Width = 50
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtHonoreeLastName)
        Me.TabPage3.Controls.Add(Me.txtHonoreeFirstName)
        Me.TabPage3.Controls.Add(Me.cmbAddHonoree)
        Me.TabPage3.Controls.Add(Me.cmbDeleteHonoree)
        Me.TabPage3.Controls.Add(Me.lvHonorees)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(407, 179)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Honorees"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtHonoreeLastName
        '
        Me.txtHonoreeLastName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHonoreeLastName.Location = New System.Drawing.Point(123, 156)
        Me.txtHonoreeLastName.MaxLength = 25
        Me.txtHonoreeLastName.Name = "txtHonoreeLastName"
        Me.txtHonoreeLastName.Size = New System.Drawing.Size(104, 21)
        Me.txtHonoreeLastName.TabIndex = 580
        '
        'txtHonoreeFirstName
        '
        Me.txtHonoreeFirstName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHonoreeFirstName.Location = New System.Drawing.Point(6, 156)
        Me.txtHonoreeFirstName.MaxLength = 25
        Me.txtHonoreeFirstName.Name = "txtHonoreeFirstName"
        Me.txtHonoreeFirstName.Size = New System.Drawing.Size(111, 21)
        Me.txtHonoreeFirstName.TabIndex = 579
        '
        'cmbAddHonoree
        '
        Me.cmbAddHonoree.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbAddHonoree.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAddHonoree.Location = New System.Drawing.Point(233, 156)
        Me.cmbAddHonoree.Name = "cmbAddHonoree"
        Me.cmbAddHonoree.Size = New System.Drawing.Size(81, 23)
        Me.cmbAddHonoree.TabIndex = 578
        Me.cmbAddHonoree.Text = "Add Honoree"
        '
        'cmbDeleteHonoree
        '
        Me.cmbDeleteHonoree.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbDeleteHonoree.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDeleteHonoree.Location = New System.Drawing.Point(320, 156)
        Me.cmbDeleteHonoree.Name = "cmbDeleteHonoree"
        Me.cmbDeleteHonoree.Size = New System.Drawing.Size(81, 23)
        Me.cmbDeleteHonoree.TabIndex = 577
        Me.cmbDeleteHonoree.Text = "Delete Honoree"
        '
        'lvHonorees
        '
        Me.lvHonorees.AllowColumnReorder = True
        Me.lvHonorees.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lvHonorees.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvHonorees.FullRowSelect = True
        Me.lvHonorees.GridLines = True
        Me.lvHonorees.Location = New System.Drawing.Point(6, 6)
        Me.lvHonorees.MultiSelect = False
        Me.lvHonorees.Name = "lvHonorees"
        Me.lvHonorees.Size = New System.Drawing.Size(395, 144)
        Me.lvHonorees.TabIndex = 576
        Me.lvHonorees.UseCompatibleStateImageBehavior = False
        Me.lvHonorees.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "First Name"
        Me.ColumnHeader5.Width = 135
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Last Name"
        Me.ColumnHeader6.Width = 228
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.cmdNewCommunication)
        Me.TabPage4.Controls.Add(Me.cmdDeleteCommunication)
        Me.TabPage4.Controls.Add(Me.lvCommunications)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(407, 179)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Communications"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'cmdNewCommunication
        '
        Me.cmdNewCommunication.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdNewCommunication.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewCommunication.Location = New System.Drawing.Point(283, 156)
        Me.cmdNewCommunication.Name = "cmdNewCommunication"
        Me.cmdNewCommunication.Size = New System.Drawing.Size(118, 23)
        Me.cmdNewCommunication.TabIndex = 522
        Me.cmdNewCommunication.Text = "New Communication"
        '
        'cmdDeleteCommunication
        '
        Me.cmdDeleteCommunication.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDeleteCommunication.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteCommunication.Location = New System.Drawing.Point(159, 156)
        Me.cmdDeleteCommunication.Name = "cmdDeleteCommunication"
        Me.cmdDeleteCommunication.Size = New System.Drawing.Size(118, 23)
        Me.cmdDeleteCommunication.TabIndex = 521
        Me.cmdDeleteCommunication.Text = "Delete Communication"
        '
        'lvCommunications
        '
        Me.lvCommunications.AllowColumnReorder = True
        Me.lvCommunications.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader60, Me.ColumnHeader38})
        Me.lvCommunications.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvCommunications.FullRowSelect = True
        Me.lvCommunications.GridLines = True
        Me.lvCommunications.Location = New System.Drawing.Point(6, 6)
        Me.lvCommunications.MultiSelect = False
        Me.lvCommunications.Name = "lvCommunications"
        Me.lvCommunications.Size = New System.Drawing.Size(395, 144)
        Me.lvCommunications.TabIndex = 520
        Me.lvCommunications.UseCompatibleStateImageBehavior = False
        Me.lvCommunications.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "Date"
        Me.ColumnHeader35.Width = 70
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "Type"
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "Added by"
        Me.ColumnHeader37.Width = 80
        '
        'ColumnHeader60
        '
        Me.ColumnHeader60.Text = "Campaign"
        Me.ColumnHeader60.Width = 100
        '
        'ColumnHeader38
        '
        Me.ColumnHeader38.Text = "Response"
        Me.ColumnHeader38.Width = 198
        '
        'frmJournalDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 286)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmJournalDetails"
        Me.Text = "Journal Entry"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace
