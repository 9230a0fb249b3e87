Namespace fundraising
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatches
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBatches))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblDetails = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lvBatches = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.grbDetails = New System.Windows.Forms.GroupBox
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.cmbOpen = New System.Windows.Forms.Button
        Me.cmbDonations = New System.Windows.Forms.Button
        Me.cmbAccount = New System.Windows.Forms.ComboBox
        Me.cmbOrganization = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.rb4 = New System.Windows.Forms.RadioButton
        Me.rb3 = New System.Windows.Forms.RadioButton
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbThankYouLetter = New System.Windows.Forms.ComboBox
        Me.chkThankYouLetter = New System.Windows.Forms.CheckBox
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbCampaign = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.chkShowActive = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(424, 40)
        Me.Panel1.TabIndex = 121
        '
        'lblDetails
        '
        Me.lblDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.Location = New System.Drawing.Point(172, 8)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(249, 25)
        Me.lblDetails.TabIndex = 237
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(176, 24)
        Me.lblTitle.TabIndex = 99
        Me.lblTitle.Text = "Batches Panel"
        '
        'lvBatches
        '
        Me.lvBatches.AllowColumnReorder = True
        Me.lvBatches.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.lvBatches.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvBatches.FullRowSelect = True
        Me.lvBatches.GridLines = True
        Me.lvBatches.Location = New System.Drawing.Point(8, 46)
        Me.lvBatches.MultiSelect = False
        Me.lvBatches.Name = "lvBatches"
        Me.lvBatches.Size = New System.Drawing.Size(150, 336)
        Me.lvBatches.TabIndex = 546
        Me.lvBatches.UseCompatibleStateImageBehavior = False
        Me.lvBatches.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Batch Name"
        Me.ColumnHeader3.Width = 121
        '
        'grbDetails
        '
        Me.grbDetails.Controls.Add(Me.chkActive)
        Me.grbDetails.Controls.Add(Me.cmbOpen)
        Me.grbDetails.Controls.Add(Me.cmbDonations)
        Me.grbDetails.Controls.Add(Me.cmbAccount)
        Me.grbDetails.Controls.Add(Me.cmbOrganization)
        Me.grbDetails.Controls.Add(Me.Label19)
        Me.grbDetails.Controls.Add(Me.Label20)
        Me.grbDetails.Controls.Add(Me.rb4)
        Me.grbDetails.Controls.Add(Me.rb3)
        Me.grbDetails.Controls.Add(Me.rb2)
        Me.grbDetails.Controls.Add(Me.rb1)
        Me.grbDetails.Controls.Add(Me.Label14)
        Me.grbDetails.Controls.Add(Me.cmbThankYouLetter)
        Me.grbDetails.Controls.Add(Me.chkThankYouLetter)
        Me.grbDetails.Controls.Add(Me.cmbCurrency)
        Me.grbDetails.Controls.Add(Me.Label11)
        Me.grbDetails.Controls.Add(Me.txtName)
        Me.grbDetails.Controls.Add(Me.Label12)
        Me.grbDetails.Controls.Add(Me.cmbCampaign)
        Me.grbDetails.Controls.Add(Me.Label10)
        Me.grbDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grbDetails.Location = New System.Drawing.Point(164, 46)
        Me.grbDetails.Name = "grbDetails"
        Me.grbDetails.Size = New System.Drawing.Size(252, 336)
        Me.grbDetails.TabIndex = 548
        Me.grbDetails.TabStop = False
        Me.grbDetails.Text = "Details"
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Checked = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActive.Location = New System.Drawing.Point(8, 283)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(86, 17)
        Me.chkActive.TabIndex = 563
        Me.chkActive.Text = "Active Batch"
        '
        'cmbOpen
        '
        Me.cmbOpen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbOpen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOpen.Location = New System.Drawing.Point(114, 306)
        Me.cmbOpen.Name = "cmbOpen"
        Me.cmbOpen.Size = New System.Drawing.Size(79, 23)
        Me.cmbOpen.TabIndex = 552
        Me.cmbOpen.Text = "Open Batch"
        '
        'cmbDonations
        '
        Me.cmbDonations.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbDonations.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDonations.Location = New System.Drawing.Point(7, 306)
        Me.cmbDonations.Name = "cmbDonations"
        Me.cmbDonations.Size = New System.Drawing.Size(101, 23)
        Me.cmbDonations.TabIndex = 562
        Me.cmbDonations.Text = "View Donations"
        '
        'cmbAccount
        '
        Me.cmbAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAccount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAccount.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbAccount.Location = New System.Drawing.Point(101, 183)
        Me.cmbAccount.Name = "cmbAccount"
        Me.cmbAccount.Size = New System.Drawing.Size(108, 21)
        Me.cmbAccount.TabIndex = 558
        '
        'cmbOrganization
        '
        Me.cmbOrganization.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrganization.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOrganization.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbOrganization.Location = New System.Drawing.Point(130, 211)
        Me.cmbOrganization.Name = "cmbOrganization"
        Me.cmbOrganization.Size = New System.Drawing.Size(113, 21)
        Me.cmbOrganization.TabIndex = 559
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(5, 186)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(97, 13)
        Me.Label19.TabIndex = 561
        Me.Label19.Text = "Default Account"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(5, 214)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(123, 13)
        Me.Label20.TabIndex = 560
        Me.Label20.Text = "Default Organization"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rb4
        '
        Me.rb4.AutoSize = True
        Me.rb4.Checked = True
        Me.rb4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rb4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb4.Location = New System.Drawing.Point(62, 162)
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
        Me.rb3.Location = New System.Drawing.Point(62, 145)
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
        Me.rb2.Location = New System.Drawing.Point(62, 127)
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
        Me.rb1.Location = New System.Drawing.Point(62, 109)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(86, 18)
        Me.rb1.TabIndex = 549
        Me.rb1.Text = "Credit Card"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 93)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(133, 13)
        Me.Label14.TabIndex = 550
        Me.Label14.Text = "Default Payment Type"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbThankYouLetter
        '
        Me.cmbThankYouLetter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbThankYouLetter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbThankYouLetter.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbThankYouLetter.Location = New System.Drawing.Point(43, 256)
        Me.cmbThankYouLetter.Name = "cmbThankYouLetter"
        Me.cmbThankYouLetter.Size = New System.Drawing.Size(200, 21)
        Me.cmbThankYouLetter.TabIndex = 536
        '
        'chkThankYouLetter
        '
        Me.chkThankYouLetter.AutoSize = True
        Me.chkThankYouLetter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThankYouLetter.Location = New System.Drawing.Point(7, 239)
        Me.chkThankYouLetter.Name = "chkThankYouLetter"
        Me.chkThankYouLetter.Size = New System.Drawing.Size(210, 17)
        Me.chkThankYouLetter.TabIndex = 535
        Me.chkThankYouLetter.Text = "Default Send ""Thank You"" Letter"
        '
        'cmbCurrency
        '
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCurrency.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbCurrency.Location = New System.Drawing.Point(107, 67)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Size = New System.Drawing.Size(101, 21)
        Me.cmbCurrency.TabIndex = 533
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(5, 70)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 13)
        Me.Label11.TabIndex = 534
        Me.Label11.Text = "Default Currency"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(90, 13)
        Me.txtName.MaxLength = 25
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(153, 21)
        Me.txtName.TabIndex = 532
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(74, 13)
        Me.Label12.TabIndex = 531
        Me.Label12.Text = "Batch Name"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbCampaign
        '
        Me.cmbCampaign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCampaign.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCampaign.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbCampaign.Location = New System.Drawing.Point(115, 40)
        Me.cmbCampaign.Name = "cmbCampaign"
        Me.cmbCampaign.Size = New System.Drawing.Size(128, 21)
        Me.cmbCampaign.TabIndex = 519
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 13)
        Me.Label10.TabIndex = 522
        Me.Label10.Text = "Default Campaign"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(296, 388)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 23)
        Me.Button2.TabIndex = 545
        Me.Button2.Text = "Add"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(360, 388)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 23)
        Me.Button1.TabIndex = 544
        Me.Button1.Text = "Close"
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(104, 388)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 23)
        Me.Button5.TabIndex = 551
        Me.Button5.Text = "Cancel"
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(168, 388)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 23)
        Me.Button4.TabIndex = 550
        Me.Button4.Text = "Delete"
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(232, 388)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 23)
        Me.Button3.TabIndex = 549
        Me.Button3.Text = "Update"
        '
        'chkShowActive
        '
        Me.chkShowActive.AutoSize = True
        Me.chkShowActive.Checked = True
        Me.chkShowActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowActive.Location = New System.Drawing.Point(8, 388)
        Me.chkShowActive.Name = "chkShowActive"
        Me.chkShowActive.Size = New System.Drawing.Size(86, 17)
        Me.chkShowActive.TabIndex = 553
        Me.chkShowActive.Text = "Show Active"
        Me.chkShowActive.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'frmBatches
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 416)
        Me.Controls.Add(Me.chkShowActive)
        Me.Controls.Add(Me.lvBatches)
        Me.Controls.Add(Me.grbDetails)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmBatches"
        Me.Text = "Batches Panel"
        Me.Panel1.ResumeLayout(False)
        Me.grbDetails.ResumeLayout(False)
        Me.grbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lvBatches As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents grbDetails As System.Windows.Forms.GroupBox
    Friend WithEvents cmbAccount As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOrganization As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbThankYouLetter As System.Windows.Forms.ComboBox
    Friend WithEvents chkThankYouLetter As System.Windows.Forms.CheckBox
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbCampaign As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents cmbOpen As System.Windows.Forms.Button
    Friend WithEvents cmbDonations As System.Windows.Forms.Button
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowActive As System.Windows.Forms.CheckBox
End Class
End Namespace
