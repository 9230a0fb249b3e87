Namespace fundraising
Partial Class frmPledge
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPledge))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblDetails = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtFilterCampaign = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbOrderBy = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtFilterDonor = New System.Windows.Forms.TextBox
        Me.cmbFilterStatus = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lvPledges = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.grbDetails = New System.Windows.Forms.GroupBox
        Me.cmbOverDueReminder = New System.Windows.Forms.ComboBox
        Me.chkRenew = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtPledgeOverdue = New System.Windows.Forms.TextBox
        Me.cbPledgeOverdue = New System.Windows.Forms.ComboBox
        Me.chkPledgeOverdue = New System.Windows.Forms.CheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtPledgeReminder = New System.Windows.Forms.TextBox
        Me.cbPledgeReminder = New System.Windows.Forms.ComboBox
        Me.chkPledgeReminder = New System.Windows.Forms.CheckBox
        Me.txtPaid = New System.Windows.Forms.TextBox
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbDonor = New System.Windows.Forms.ComboBox
        Me.txtPayments = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbStatus = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCustomDays = New System.Windows.Forms.TextBox
        Me.rb4 = New System.Windows.Forms.RadioButton
        Me.rb3 = New System.Windows.Forms.RadioButton
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtValue = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbCampaign = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbDate = New System.Windows.Forms.DateTimePicker
        Me.Label13 = New System.Windows.Forms.Label
        Me.chkColor = New System.Windows.Forms.CheckBox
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
        Me.Panel1.Size = New System.Drawing.Size(554, 40)
        Me.Panel1.TabIndex = 120
        '
        'lblDetails
        '
        Me.lblDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.Location = New System.Drawing.Point(208, 8)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(328, 25)
        Me.lblDetails.TabIndex = 237
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(184, 24)
        Me.lblTitle.TabIndex = 99
        Me.lblTitle.Text = "Pledges Panel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtFilterCampaign)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbOrderBy)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtFilterDonor)
        Me.GroupBox1.Controls.Add(Me.cmbFilterStatus)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(536, 30)
        Me.GroupBox1.TabIndex = 336
        Me.GroupBox1.TabStop = False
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(181, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 510
        Me.Label1.Text = "Campaign"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(432, 11)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(27, 13)
        Me.Label25.TabIndex = 509
        Me.Label25.Text = "Sort"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 508
        Me.Label4.Text = "Filter:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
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
        'cmbFilterStatus
        '
        Me.cmbFilterStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilterStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFilterStatus.Items.AddRange(New Object() {"All", "Active", "Due", "Overdue", "Paid"})
        Me.cmbFilterStatus.Location = New System.Drawing.Point(360, 8)
        Me.cmbFilterStatus.Name = "cmbFilterStatus"
        Me.cmbFilterStatus.Size = New System.Drawing.Size(72, 21)
        Me.cmbFilterStatus.TabIndex = 508
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(323, 11)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(38, 13)
        Me.Label24.TabIndex = 505
        Me.Label24.Text = "Status"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(45, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 467
        Me.Label2.Text = "Donor"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvPledges
        '
        Me.lvPledges.AllowColumnReorder = True
        Me.lvPledges.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader7})
        Me.lvPledges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvPledges.FullRowSelect = True
        Me.lvPledges.GridLines = True
        Me.lvPledges.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvPledges.Location = New System.Drawing.Point(8, 72)
        Me.lvPledges.MultiSelect = False
        Me.lvPledges.Name = "lvPledges"
        Me.lvPledges.Size = New System.Drawing.Size(536, 128)
        Me.lvPledges.TabIndex = 335
        Me.lvPledges.UseCompatibleStateImageBehavior = False
        Me.lvPledges.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Donor"
        Me.ColumnHeader1.Width = 145
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Campaign"
        Me.ColumnHeader2.Width = 140
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Value"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 50
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Currency"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 50
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Date"
        Me.ColumnHeader5.Width = 70
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Status"
        Me.ColumnHeader7.Width = 53
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(232, 344)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 23)
        Me.Button5.TabIndex = 341
        Me.Button5.Text = "Cancel"
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(296, 344)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 23)
        Me.Button4.TabIndex = 340
        Me.Button4.Text = "Delete"
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(360, 344)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 23)
        Me.Button3.TabIndex = 339
        Me.Button3.Text = "Update"
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(424, 344)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 23)
        Me.Button2.TabIndex = 337
        Me.Button2.Text = "Add"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(488, 344)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 23)
        Me.Button1.TabIndex = 338
        Me.Button1.Text = "Close"
        '
        'grbDetails
        '
        Me.grbDetails.Controls.Add(Me.cmbOverDueReminder)
        Me.grbDetails.Controls.Add(Me.chkRenew)
        Me.grbDetails.Controls.Add(Me.Label15)
        Me.grbDetails.Controls.Add(Me.txtPledgeOverdue)
        Me.grbDetails.Controls.Add(Me.cbPledgeOverdue)
        Me.grbDetails.Controls.Add(Me.chkPledgeOverdue)
        Me.grbDetails.Controls.Add(Me.Label14)
        Me.grbDetails.Controls.Add(Me.txtPledgeReminder)
        Me.grbDetails.Controls.Add(Me.cbPledgeReminder)
        Me.grbDetails.Controls.Add(Me.chkPledgeReminder)
        Me.grbDetails.Controls.Add(Me.txtPaid)
        Me.grbDetails.Controls.Add(Me.cmbCurrency)
        Me.grbDetails.Controls.Add(Me.Label12)
        Me.grbDetails.Controls.Add(Me.cmbDonor)
        Me.grbDetails.Controls.Add(Me.txtPayments)
        Me.grbDetails.Controls.Add(Me.Label11)
        Me.grbDetails.Controls.Add(Me.cmbStatus)
        Me.grbDetails.Controls.Add(Me.Label8)
        Me.grbDetails.Controls.Add(Me.Label10)
        Me.grbDetails.Controls.Add(Me.txtCustomDays)
        Me.grbDetails.Controls.Add(Me.rb4)
        Me.grbDetails.Controls.Add(Me.rb3)
        Me.grbDetails.Controls.Add(Me.rb2)
        Me.grbDetails.Controls.Add(Me.rb1)
        Me.grbDetails.Controls.Add(Me.Label9)
        Me.grbDetails.Controls.Add(Me.Label7)
        Me.grbDetails.Controls.Add(Me.txtValue)
        Me.grbDetails.Controls.Add(Me.Label3)
        Me.grbDetails.Controls.Add(Me.cmbCampaign)
        Me.grbDetails.Controls.Add(Me.Label6)
        Me.grbDetails.Controls.Add(Me.Label5)
        Me.grbDetails.Controls.Add(Me.cmbDate)
        Me.grbDetails.Controls.Add(Me.Label13)
        Me.grbDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbDetails.Location = New System.Drawing.Point(8, 204)
        Me.grbDetails.Name = "grbDetails"
        Me.grbDetails.Size = New System.Drawing.Size(536, 136)
        Me.grbDetails.TabIndex = 342
        Me.grbDetails.TabStop = False
        Me.grbDetails.Text = "Details"
        '
        'cmbOverDueReminder
        '
        Me.cmbOverDueReminder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOverDueReminder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOverDueReminder.Items.AddRange(New Object() {"Once", "Weekly", "Monthly"})
        Me.cmbOverDueReminder.Location = New System.Drawing.Point(464, 112)
        Me.cmbOverDueReminder.Name = "cmbOverDueReminder"
        Me.cmbOverDueReminder.Size = New System.Drawing.Size(64, 21)
        Me.cmbOverDueReminder.TabIndex = 546
        '
        'chkRenew
        '
        Me.chkRenew.AutoSize = True
        Me.chkRenew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRenew.Location = New System.Drawing.Point(464, 66)
        Me.chkRenew.Name = "chkRenew"
        Me.chkRenew.Size = New System.Drawing.Size(64, 17)
        Me.chkRenew.TabIndex = 545
        Me.chkRenew.Text = "Renew"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(401, 115)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 13)
        Me.Label15.TabIndex = 544
        Me.Label15.Text = "days after"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPledgeOverdue
        '
        Me.txtPledgeOverdue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPledgeOverdue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPledgeOverdue.Location = New System.Drawing.Point(355, 112)
        Me.txtPledgeOverdue.MaxLength = 4
        Me.txtPledgeOverdue.Name = "txtPledgeOverdue"
        Me.txtPledgeOverdue.Size = New System.Drawing.Size(40, 21)
        Me.txtPledgeOverdue.TabIndex = 534
        '
        'cbPledgeOverdue
        '
        Me.cbPledgeOverdue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPledgeOverdue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPledgeOverdue.ItemHeight = 13
        Me.cbPledgeOverdue.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cbPledgeOverdue.Location = New System.Drawing.Point(203, 112)
        Me.cbPledgeOverdue.Name = "cbPledgeOverdue"
        Me.cbPledgeOverdue.Size = New System.Drawing.Size(147, 21)
        Me.cbPledgeOverdue.TabIndex = 533
        '
        'chkPledgeOverdue
        '
        Me.chkPledgeOverdue.AutoSize = True
        Me.chkPledgeOverdue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPledgeOverdue.Location = New System.Drawing.Point(8, 112)
        Me.chkPledgeOverdue.Name = "chkPledgeOverdue"
        Me.chkPledgeOverdue.Size = New System.Drawing.Size(196, 17)
        Me.chkPledgeOverdue.TabIndex = 532
        Me.chkPledgeOverdue.Text = "Send ""Pledge Overdue"" Letter"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(446, 91)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 13)
        Me.Label14.TabIndex = 540
        Me.Label14.Text = "days in advance"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPledgeReminder
        '
        Me.txtPledgeReminder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPledgeReminder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPledgeReminder.Location = New System.Drawing.Point(400, 88)
        Me.txtPledgeReminder.MaxLength = 4
        Me.txtPledgeReminder.Name = "txtPledgeReminder"
        Me.txtPledgeReminder.Size = New System.Drawing.Size(40, 21)
        Me.txtPledgeReminder.TabIndex = 531
        '
        'cbPledgeReminder
        '
        Me.cbPledgeReminder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPledgeReminder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPledgeReminder.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cbPledgeReminder.Location = New System.Drawing.Point(216, 88)
        Me.cbPledgeReminder.Name = "cbPledgeReminder"
        Me.cbPledgeReminder.Size = New System.Drawing.Size(176, 21)
        Me.cbPledgeReminder.TabIndex = 530
        '
        'chkPledgeReminder
        '
        Me.chkPledgeReminder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPledgeReminder.Location = New System.Drawing.Point(8, 88)
        Me.chkPledgeReminder.Name = "chkPledgeReminder"
        Me.chkPledgeReminder.Size = New System.Drawing.Size(208, 16)
        Me.chkPledgeReminder.TabIndex = 529
        Me.chkPledgeReminder.Text = "Send ""Pledge Reminder"" Letter"
        '
        'txtPaid
        '
        Me.txtPaid.Enabled = False
        Me.txtPaid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPaid.Location = New System.Drawing.Point(384, 40)
        Me.txtPaid.MaxLength = 25
        Me.txtPaid.Name = "txtPaid"
        Me.txtPaid.Size = New System.Drawing.Size(32, 21)
        Me.txtPaid.TabIndex = 536
        '
        'cmbCurrency
        '
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCurrency.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbCurrency.Location = New System.Drawing.Point(164, 40)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(80, 21)
        Me.cmbCurrency.TabIndex = 520
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(350, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 535
        Me.Label12.Text = "Paid"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbDonor
        '
        Me.cmbDonor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDonor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDonor.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbDonor.Location = New System.Drawing.Point(48, 16)
        Me.cmbDonor.Name = "cmbDonor"
        Me.cmbDonor.Size = New System.Drawing.Size(152, 21)
        Me.cmbDonor.TabIndex = 512
        '
        'txtPayments
        '
        Me.txtPayments.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayments.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPayments.Location = New System.Drawing.Point(312, 40)
        Me.txtPayments.MaxLength = 25
        Me.txtPayments.Name = "txtPayments"
        Me.txtPayments.Size = New System.Drawing.Size(32, 21)
        Me.txtPayments.TabIndex = 521
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(250, 43)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 533
        Me.Label11.Text = "Donations"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbStatus
        '
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStatus.Items.AddRange(New Object() {"Active", "Due", "Overdue", "Paid", "Deleted"})
        Me.cmbStatus.Location = New System.Drawing.Point(464, 40)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(64, 21)
        Me.cmbStatus.TabIndex = 522
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(422, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 531
        Me.Label8.Text = "Status"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(408, 66)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 16)
        Me.Label10.TabIndex = 530
        Me.Label10.Text = "days"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCustomDays
        '
        Me.txtCustomDays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCustomDays.Location = New System.Drawing.Point(360, 64)
        Me.txtCustomDays.MaxLength = 4
        Me.txtCustomDays.Name = "txtCustomDays"
        Me.txtCustomDays.Size = New System.Drawing.Size(40, 21)
        Me.txtCustomDays.TabIndex = 528
        '
        'rb4
        '
        Me.rb4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rb4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb4.Location = New System.Drawing.Point(294, 67)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(56, 16)
        Me.rb4.TabIndex = 527
        Me.rb4.Text = "Custom"
        '
        'rb3
        '
        Me.rb3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rb3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb3.Location = New System.Drawing.Point(224, 67)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(64, 16)
        Me.rb3.TabIndex = 526
        Me.rb3.Text = "Monthly"
        '
        'rb2
        '
        Me.rb2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rb2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb2.Location = New System.Drawing.Point(160, 67)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(56, 16)
        Me.rb2.TabIndex = 524
        Me.rb2.Text = "Weekly"
        '
        'rb1
        '
        Me.rb1.Checked = True
        Me.rb1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rb1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb1.Location = New System.Drawing.Point(78, 67)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(72, 16)
        Me.rb1.TabIndex = 523
        Me.rb1.TabStop = True
        Me.rb1.Text = "One Time"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(5, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 523
        Me.Label9.Text = "Frequency"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(108, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 521
        Me.Label7.Text = "Currency"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtValue
        '
        Me.txtValue.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtValue.Location = New System.Drawing.Point(48, 40)
        Me.txtValue.MaxLength = 25
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(56, 21)
        Me.txtValue.TabIndex = 519
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 518
        Me.Label3.Text = "Value"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbCampaign
        '
        Me.cmbCampaign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCampaign.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCampaign.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbCampaign.Location = New System.Drawing.Point(272, 16)
        Me.cmbCampaign.Name = "cmbCampaign"
        Me.cmbCampaign.Size = New System.Drawing.Size(128, 21)
        Me.cmbCampaign.TabIndex = 513
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 517
        Me.Label6.Text = "Donor"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(206, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 516
        Me.Label5.Text = "Campaign"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbDate
        '
        Me.cmbDate.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.cmbDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmbDate.Location = New System.Drawing.Point(440, 16)
        Me.cmbDate.Name = "cmbDate"
        Me.cmbDate.Size = New System.Drawing.Size(88, 21)
        Me.cmbDate.TabIndex = 514
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(406, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 515
        Me.Label13.Text = "Date"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'chkColor
        '
        Me.chkColor.AutoSize = True
        Me.chkColor.Location = New System.Drawing.Point(8, 346)
        Me.chkColor.Name = "chkColor"
        Me.chkColor.Size = New System.Drawing.Size(145, 17)
        Me.chkColor.TabIndex = 343
        Me.chkColor.Text = "Color pledge list by status"
        Me.chkColor.UseVisualStyleBackColor = True
        '
        'frmPledge
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(554, 375)
        Me.Controls.Add(Me.chkColor)
        Me.Controls.Add(Me.grbDetails)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lvPledges)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPledge"
        Me.Text = "Pledges"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grbDetails.ResumeLayout(False)
        Me.grbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbOrderBy As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lvPledges As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFilterCampaign As System.Windows.Forms.TextBox
    Friend WithEvents txtFilterDonor As System.Windows.Forms.TextBox
    Friend WithEvents cmbFilterStatus As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbDonor As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCampaign As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents cmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPayments As System.Windows.Forms.TextBox
    Friend WithEvents txtPaid As System.Windows.Forms.TextBox
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents txtCustomDays As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cbPledgeReminder As System.Windows.Forms.ComboBox
    Friend WithEvents cbPledgeOverdue As System.Windows.Forms.ComboBox
    Friend WithEvents txtPledgeReminder As System.Windows.Forms.TextBox
    Friend WithEvents txtPledgeOverdue As System.Windows.Forms.TextBox
    Friend WithEvents chkPledgeReminder As System.Windows.Forms.CheckBox
    Friend WithEvents chkPledgeOverdue As System.Windows.Forms.CheckBox
    Friend WithEvents chkRenew As System.Windows.Forms.CheckBox
    Friend WithEvents chkColor As System.Windows.Forms.CheckBox
    Friend WithEvents cmbOverDueReminder As System.Windows.Forms.ComboBox
    Friend WithEvents grbDetails As System.Windows.Forms.GroupBox
End Class
End Namespace
