Namespace fundraising
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDonate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFilterCampaign As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbOrderBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFilterDonor As System.Windows.Forms.TextBox
    Friend WithEvents cmbFilterStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbDonor As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCampaign As System.Windows.Forms.ComboBox
    Friend WithEvents lblDonor As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents grbDetails As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents lblModifiedUser As System.Windows.Forms.Label
    Friend WithEvents lblModifiedDate As System.Windows.Forms.Label
    Friend WithEvents lblAddedDate As System.Windows.Forms.Label
    Friend WithEvents lblAddedUser As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbThankYouLetter As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPledge As System.Windows.Forms.ComboBox
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents chkThankYouLetter As System.Windows.Forms.CheckBox
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbPaymentDetails As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbAccount As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOrganization As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblBatchNo As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lvDonation As System.Windows.Forms.ListView

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDonate))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblDetails = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.lvDonation = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbOrderBy = New System.Windows.Forms.ComboBox
        Me.cmbFilterStatus = New System.Windows.Forms.ComboBox
        Me.txtFilterCampaign = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFilterDonor = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbDonor = New System.Windows.Forms.ComboBox
        Me.cmbCampaign = New System.Windows.Forms.ComboBox
        Me.lblDonor = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbDate = New System.Windows.Forms.DateTimePicker
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbThankYouLetter = New System.Windows.Forms.ComboBox
        Me.chkThankYouLetter = New System.Windows.Forms.CheckBox
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtValue = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.grbDetails = New System.Windows.Forms.GroupBox
        Me.cmbAccount = New System.Windows.Forms.ComboBox
        Me.cmbOrganization = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblBatchNo = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbPaymentDetails = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.rb4 = New System.Windows.Forms.RadioButton
        Me.rb3 = New System.Windows.Forms.RadioButton
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.lblModifiedUser = New System.Windows.Forms.Label
        Me.lblModifiedDate = New System.Windows.Forms.Label
        Me.lblAddedDate = New System.Windows.Forms.Label
        Me.lblAddedUser = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbStatus = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbPledge = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grbDetails.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(552, 40)
        Me.Panel1.TabIndex = 120
        '
        'lblDetails
        '
        Me.lblDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.Location = New System.Drawing.Point(200, 8)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(320, 25)
        Me.lblDetails.TabIndex = 237
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(195, 24)
        Me.lblTitle.TabIndex = 99
        Me.lblTitle.Text = "Donations Panel"
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(424, 365)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 23)
        Me.Button2.TabIndex = 303
        Me.Button2.Text = "Add"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(488, 365)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 23)
        Me.Button1.TabIndex = 302
        Me.Button1.Text = "Close"
        '
        'lvDonation
        '
        Me.lvDonation.AllowColumnReorder = True
        Me.lvDonation.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lvDonation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDonation.FullRowSelect = True
        Me.lvDonation.GridLines = True
        Me.lvDonation.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvDonation.Location = New System.Drawing.Point(8, 72)
        Me.lvDonation.MultiSelect = False
        Me.lvDonation.Name = "lvDonation"
        Me.lvDonation.Size = New System.Drawing.Size(536, 128)
        Me.lvDonation.TabIndex = 336
        Me.lvDonation.UseCompatibleStateImageBehavior = False
        Me.lvDonation.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Donor"
        Me.ColumnHeader3.Width = 135
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Campaign"
        Me.ColumnHeader4.Width = 130
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Value"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 50
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Currency"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader6.Width = 50
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Date"
        Me.ColumnHeader7.Width = 70
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Status"
        Me.ColumnHeader8.Width = 73
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbOrderBy)
        Me.GroupBox1.Controls.Add(Me.cmbFilterStatus)
        Me.GroupBox1.Controls.Add(Me.txtFilterCampaign)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtFilterDonor)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(536, 30)
        Me.GroupBox1.TabIndex = 337
        Me.GroupBox1.TabStop = False
        '
        'cmbOrderBy
        '
        Me.cmbOrderBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrderBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOrderBy.Items.AddRange(New Object() {"Date", "Donor", "Campaign", "Value", "Currency", "Status", "ID"})
        Me.cmbOrderBy.Location = New System.Drawing.Point(456, 8)
        Me.cmbOrderBy.Name = "cmbOrderBy"
        Me.cmbOrderBy.Size = New System.Drawing.Size(72, 21)
        Me.cmbOrderBy.TabIndex = 509
        '
        'cmbFilterStatus
        '
        Me.cmbFilterStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilterStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFilterStatus.Items.AddRange(New Object() {"All", "Successful", "Pending", "Canceled", "Deleted"})
        Me.cmbFilterStatus.Location = New System.Drawing.Point(360, 8)
        Me.cmbFilterStatus.Name = "cmbFilterStatus"
        Me.cmbFilterStatus.Size = New System.Drawing.Size(72, 21)
        Me.cmbFilterStatus.TabIndex = 508
        '
        'txtFilterCampaign
        '
        Me.txtFilterCampaign.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilterCampaign.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFilterCampaign.Location = New System.Drawing.Point(232, 8)
        Me.txtFilterCampaign.MaxLength = 25
        Me.txtFilterCampaign.Name = "txtFilterCampaign"
        Me.txtFilterCampaign.Size = New System.Drawing.Size(88, 21)
        Me.txtFilterCampaign.TabIndex = 507
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(180, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 510
        Me.Label6.Text = "Campaign"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(432, 11)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(27, 13)
        Me.Label25.TabIndex = 509
        Me.Label25.Text = "Sort"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 16)
        Me.Label7.TabIndex = 508
        Me.Label7.Text = "Filter:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtFilterDonor
        '
        Me.txtFilterDonor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilterDonor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFilterDonor.Location = New System.Drawing.Point(80, 8)
        Me.txtFilterDonor.MaxLength = 25
        Me.txtFilterDonor.Name = "txtFilterDonor"
        Me.txtFilterDonor.Size = New System.Drawing.Size(96, 21)
        Me.txtFilterDonor.TabIndex = 506
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(324, 11)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(38, 13)
        Me.Label24.TabIndex = 505
        Me.Label24.Text = "Status"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(46, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 467
        Me.Label8.Text = "Donor"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbDonor
        '
        Me.cmbDonor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDonor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDonor.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbDonor.Location = New System.Drawing.Point(56, 16)
        Me.cmbDonor.Name = "cmbDonor"
        Me.cmbDonor.Size = New System.Drawing.Size(152, 21)
        Me.cmbDonor.TabIndex = 518
        '
        'cmbCampaign
        '
        Me.cmbCampaign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCampaign.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCampaign.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbCampaign.Location = New System.Drawing.Point(280, 16)
        Me.cmbCampaign.Name = "cmbCampaign"
        Me.cmbCampaign.Size = New System.Drawing.Size(120, 21)
        Me.cmbCampaign.TabIndex = 519
        '
        'lblDonor
        '
        Me.lblDonor.AutoSize = True
        Me.lblDonor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDonor.Location = New System.Drawing.Point(5, 16)
        Me.lblDonor.Name = "lblDonor"
        Me.lblDonor.Size = New System.Drawing.Size(41, 13)
        Me.lblDonor.TabIndex = 523
        Me.lblDonor.Text = "Donor"
        Me.lblDonor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(217, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 13)
        Me.Label10.TabIndex = 522
        Me.Label10.Text = "Campaign"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDate
        '
        Me.cmbDate.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.cmbDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.cmbDate.Location = New System.Drawing.Point(440, 16)
        Me.cmbDate.Name = "cmbDate"
        Me.cmbDate.Size = New System.Drawing.Size(88, 21)
        Me.cmbDate.TabIndex = 520
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(406, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 521
        Me.Label13.Text = "Date"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbThankYouLetter
        '
        Me.cmbThankYouLetter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThankYouLetter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbThankYouLetter.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbThankYouLetter.Location = New System.Drawing.Point(176, 111)
        Me.cmbThankYouLetter.Name = "cmbThankYouLetter"
        Me.cmbThankYouLetter.Size = New System.Drawing.Size(200, 21)
        Me.cmbThankYouLetter.TabIndex = 536
        '
        'chkThankYouLetter
        '
        Me.chkThankYouLetter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThankYouLetter.Location = New System.Drawing.Point(8, 111)
        Me.chkThankYouLetter.Name = "chkThankYouLetter"
        Me.chkThankYouLetter.Size = New System.Drawing.Size(168, 16)
        Me.chkThankYouLetter.TabIndex = 535
        Me.chkThankYouLetter.Text = "Send ""Thank You"" Letter"
        '
        'cmbCurrency
        '
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCurrency.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbCurrency.Location = New System.Drawing.Point(440, 40)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(88, 21)
        Me.cmbCurrency.TabIndex = 533
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(382, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 534
        Me.Label11.Text = "Currency"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtValue
        '
        Me.txtValue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtValue.Location = New System.Drawing.Point(310, 40)
        Me.txtValue.MaxLength = 25
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(66, 21)
        Me.txtValue.TabIndex = 532
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(266, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 531
        Me.Label12.Text = "Value"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grbDetails
        '
        Me.grbDetails.Controls.Add(Me.cmbAccount)
        Me.grbDetails.Controls.Add(Me.cmbOrganization)
        Me.grbDetails.Controls.Add(Me.Label19)
        Me.grbDetails.Controls.Add(Me.Label20)
        Me.grbDetails.Controls.Add(Me.lblBatchNo)
        Me.grbDetails.Controls.Add(Me.Label16)
        Me.grbDetails.Controls.Add(Me.cmbPaymentDetails)
        Me.grbDetails.Controls.Add(Me.Label15)
        Me.grbDetails.Controls.Add(Me.rb4)
        Me.grbDetails.Controls.Add(Me.rb3)
        Me.grbDetails.Controls.Add(Me.rb2)
        Me.grbDetails.Controls.Add(Me.rb1)
        Me.grbDetails.Controls.Add(Me.Label14)
        Me.grbDetails.Controls.Add(Me.cmbThankYouLetter)
        Me.grbDetails.Controls.Add(Me.lblModifiedUser)
        Me.grbDetails.Controls.Add(Me.lblModifiedDate)
        Me.grbDetails.Controls.Add(Me.lblAddedDate)
        Me.grbDetails.Controls.Add(Me.lblAddedUser)
        Me.grbDetails.Controls.Add(Me.Label3)
        Me.grbDetails.Controls.Add(Me.Label32)
        Me.grbDetails.Controls.Add(Me.Label4)
        Me.grbDetails.Controls.Add(Me.Label5)
        Me.grbDetails.Controls.Add(Me.cmbStatus)
        Me.grbDetails.Controls.Add(Me.Label2)
        Me.grbDetails.Controls.Add(Me.cmbPledge)
        Me.grbDetails.Controls.Add(Me.Label1)
        Me.grbDetails.Controls.Add(Me.chkThankYouLetter)
        Me.grbDetails.Controls.Add(Me.cmbDonor)
        Me.grbDetails.Controls.Add(Me.cmbCurrency)
        Me.grbDetails.Controls.Add(Me.Label11)
        Me.grbDetails.Controls.Add(Me.txtValue)
        Me.grbDetails.Controls.Add(Me.Label12)
        Me.grbDetails.Controls.Add(Me.cmbDate)
        Me.grbDetails.Controls.Add(Me.cmbCampaign)
        Me.grbDetails.Controls.Add(Me.lblDonor)
        Me.grbDetails.Controls.Add(Me.Label13)
        Me.grbDetails.Controls.Add(Me.Label10)
        Me.grbDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbDetails.Location = New System.Drawing.Point(8, 208)
        Me.grbDetails.Name = "grbDetails"
        Me.grbDetails.Size = New System.Drawing.Size(536, 151)
        Me.grbDetails.TabIndex = 537
        Me.grbDetails.TabStop = False
        Me.grbDetails.Text = "Details"
        '
        'cmbAccount
        '
        Me.cmbAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAccount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAccount.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbAccount.Location = New System.Drawing.Point(56, 86)
        Me.cmbAccount.Name = "cmbAccount"
        Me.cmbAccount.Size = New System.Drawing.Size(131, 21)
        Me.cmbAccount.TabIndex = 558
        '
        'cmbOrganization
        '
        Me.cmbOrganization.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrganization.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOrganization.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbOrganization.Location = New System.Drawing.Point(269, 86)
        Me.cmbOrganization.Name = "cmbOrganization"
        Me.cmbOrganization.Size = New System.Drawing.Size(127, 21)
        Me.cmbOrganization.TabIndex = 559
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(4, 89)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 13)
        Me.Label19.TabIndex = 561
        Me.Label19.Text = "Account"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(192, 89)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 13)
        Me.Label20.TabIndex = 560
        Me.Label20.Text = "Organization"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBatchNo
        '
        Me.lblBatchNo.AutoSize = True
        Me.lblBatchNo.BackColor = System.Drawing.SystemColors.Control
        Me.lblBatchNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatchNo.Location = New System.Drawing.Point(481, 89)
        Me.lblBatchNo.Name = "lblBatchNo"
        Me.lblBatchNo.Size = New System.Drawing.Size(15, 13)
        Me.lblBatchNo.TabIndex = 557
        Me.lblBatchNo.Text = "--"
        Me.lblBatchNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(405, 89)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 13)
        Me.Label16.TabIndex = 556
        Me.Label16.Text = "Batch No#"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPaymentDetails
        '
        Me.cmbPaymentDetails.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaymentDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPaymentDetails.Items.AddRange(New Object() {"Successful", "Pending", "Canceled", "Deleted"})
        Me.cmbPaymentDetails.Location = New System.Drawing.Point(385, 63)
        Me.cmbPaymentDetails.Name = "cmbPaymentDetails"
        Me.cmbPaymentDetails.Size = New System.Drawing.Size(143, 21)
        Me.cmbPaymentDetails.TabIndex = 555
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(333, 63)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 13)
        Me.Label15.TabIndex = 554
        Me.Label15.Text = "Details"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rb4
        '
        Me.rb4.AutoSize = True
        Me.rb4.Checked = True
        Me.rb4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rb4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb4.Location = New System.Drawing.Point(280, 64)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(59, 18)
        Me.rb4.TabIndex = 553
        Me.rb4.TabStop = True
        Me.rb4.Text = "Other"
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rb3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb3.Location = New System.Drawing.Point(232, 64)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(55, 18)
        Me.rb3.TabIndex = 552
        Me.rb3.Text = "Cash"
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rb2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb2.Location = New System.Drawing.Point(176, 64)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(60, 18)
        Me.rb2.TabIndex = 551
        Me.rb2.Text = "Check"
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rb1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb1.Location = New System.Drawing.Point(101, 64)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(86, 18)
        Me.rb1.TabIndex = 549
        Me.rb1.Text = "Credit Card"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(5, 63)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 13)
        Me.Label14.TabIndex = 550
        Me.Label14.Text = "Payment Type"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblModifiedUser
        '
        Me.lblModifiedUser.BackColor = System.Drawing.SystemColors.Control
        Me.lblModifiedUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModifiedUser.Location = New System.Drawing.Point(442, 134)
        Me.lblModifiedUser.Name = "lblModifiedUser"
        Me.lblModifiedUser.Size = New System.Drawing.Size(80, 16)
        Me.lblModifiedUser.TabIndex = 547
        Me.lblModifiedUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblModifiedDate
        '
        Me.lblModifiedDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblModifiedDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModifiedDate.Location = New System.Drawing.Point(314, 134)
        Me.lblModifiedDate.Name = "lblModifiedDate"
        Me.lblModifiedDate.Size = New System.Drawing.Size(64, 16)
        Me.lblModifiedDate.TabIndex = 545
        Me.lblModifiedDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddedDate
        '
        Me.lblAddedDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblAddedDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddedDate.Location = New System.Drawing.Point(50, 134)
        Me.lblAddedDate.Name = "lblAddedDate"
        Me.lblAddedDate.Size = New System.Drawing.Size(64, 16)
        Me.lblAddedDate.TabIndex = 543
        Me.lblAddedDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddedUser
        '
        Me.lblAddedUser.BackColor = System.Drawing.SystemColors.Control
        Me.lblAddedUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddedUser.Location = New System.Drawing.Point(170, 134)
        Me.lblAddedUser.Name = "lblAddedUser"
        Me.lblAddedUser.Size = New System.Drawing.Size(80, 16)
        Me.lblAddedUser.TabIndex = 541
        Me.lblAddedUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(390, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 548
        Me.Label3.Text = "By User"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(258, 134)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(55, 13)
        Me.Label32.TabIndex = 546
        Me.Label32.Text = "Modified"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(122, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 544
        Me.Label4.Text = "By User"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 134)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 542
        Me.Label5.Text = "Added"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStatus.Items.AddRange(New Object() {"Successful", "Pending", "Canceled", "Deleted"})
        Me.cmbStatus.Location = New System.Drawing.Point(432, 111)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(96, 21)
        Me.cmbStatus.TabIndex = 539
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(382, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 540
        Me.Label2.Text = "Status"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPledge
        '
        Me.cmbPledge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPledge.DropDownWidth = 200
        Me.cmbPledge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPledge.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbPledge.Location = New System.Drawing.Point(56, 40)
        Me.cmbPledge.Name = "cmbPledge"
        Me.cmbPledge.Size = New System.Drawing.Size(200, 21)
        Me.cmbPledge.TabIndex = 537
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 538
        Me.Label1.Text = "Pledge"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(232, 365)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 23)
        Me.Button5.TabIndex = 543
        Me.Button5.Text = "Cancel"
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(296, 365)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 23)
        Me.Button4.TabIndex = 542
        Me.Button4.Text = "Delete"
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(360, 365)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 23)
        Me.Button3.TabIndex = 541
        Me.Button3.Text = "Update"
        '
        'frmDonate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(552, 395)
        Me.Controls.Add(Me.lvDonation)
        Me.Controls.Add(Me.grbDetails)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDonate"
        Me.Text = "Donations Panel"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grbDetails.ResumeLayout(False)
        Me.grbDetails.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
