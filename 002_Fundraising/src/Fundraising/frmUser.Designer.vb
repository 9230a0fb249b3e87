Namespace fundraising
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUser
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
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
        Me.lvUsers = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.chkShowActive = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDetails = New System.Windows.Forms.TextBox
        Me.grpType = New System.Windows.Forms.GroupBox
        Me.cbVolunteers = New System.Windows.Forms.RadioButton
        Me.cbFundraising = New System.Windows.Forms.RadioButton
        Me.cbAdmin = New System.Windows.Forms.RadioButton
        Me.grpRights = New System.Windows.Forms.GroupBox
        Me.chkDonors = New System.Windows.Forms.CheckBox
        Me.chkDonorsDelete = New System.Windows.Forms.CheckBox
        Me.chkCmp = New System.Windows.Forms.CheckBox
        Me.chkCmpDelete = New System.Windows.Forms.CheckBox
        Me.chkCurrency = New System.Windows.Forms.CheckBox
        Me.chkCurrencyDelete = New System.Windows.Forms.CheckBox
        Me.chkDonate = New System.Windows.Forms.CheckBox
        Me.chkDonateDelete = New System.Windows.Forms.CheckBox
        Me.chkPledge = New System.Windows.Forms.CheckBox
        Me.chkPledgeDelete = New System.Windows.Forms.CheckBox
        Me.chkEmail = New System.Windows.Forms.CheckBox
        Me.chkEmailServer = New System.Windows.Forms.CheckBox
        Me.chkEditor = New System.Windows.Forms.CheckBox
        Me.chkReports = New System.Windows.Forms.CheckBox
        Me.chkAdmin = New System.Windows.Forms.CheckBox
        Me.chkSpecialDonors = New System.Windows.Forms.CheckBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblDetails = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.grpType.SuspendLayout()
        Me.grpRights.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvUsers
        '
        Me.lvUsers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvUsers.FullRowSelect = True
        Me.lvUsers.GridLines = True
        Me.lvUsers.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvUsers.HideSelection = False
        Me.lvUsers.MultiSelect = False
        Me.lvUsers.Location = New System.Drawing.Point(12, 46)
        Me.lvUsers.Size = New System.Drawing.Size(150, 290)
        Me.lvUsers.UseCompatibleStateImageBehavior = False
        Me.lvUsers.View = System.Windows.Forms.View.Details
        Me.lvUsers.Name = "lvUsers"
        Me.lvUsers.TabIndex = 501
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 127
        Me.ColumnHeader1.Name = "ColumnHeader1"
        '
        'chkShowActive
        '
        Me.chkShowActive.Checked = True
        Me.chkShowActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowActive.Location = New System.Drawing.Point(12, 342)
        Me.chkShowActive.Size = New System.Drawing.Size(150, 16)
        Me.chkShowActive.Text = "Show Only Active"
        Me.chkShowActive.Name = "chkShowActive"
        Me.chkShowActive.TabIndex = 502
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(172, 50)
        Me.Label1.Size = New System.Drawing.Size(76, 16)
        Me.Label1.Text = "User Name"
        Me.Label1.Name = "Label1"
        '
        'txtUserName
        '
        Me.txtUserName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.Location = New System.Drawing.Point(250, 47)
        Me.txtUserName.MaxLength = 50
        Me.txtUserName.Size = New System.Drawing.Size(150, 21)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.TabIndex = 503
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(172, 76)
        Me.Label2.Size = New System.Drawing.Size(76, 16)
        Me.Label2.Text = "Password"
        Me.Label2.Name = "Label2"
        '
        'txtPassword
        '
        Me.txtPassword.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(250, 73)
        Me.txtPassword.MaxLength = 50
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(150, 21)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.TabIndex = 504
        '
        'chkActive
        '
        Me.chkActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActive.Location = New System.Drawing.Point(420, 49)
        Me.chkActive.Size = New System.Drawing.Size(120, 17)
        Me.chkActive.Text = "Active User"
        Me.chkActive.Name = "chkActive"
        Me.chkActive.TabIndex = 505
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(172, 102)
        Me.Label3.Size = New System.Drawing.Size(76, 16)
        Me.Label3.Text = "Details"
        Me.Label3.Name = "Label3"
        '
        'txtDetails
        '
        Me.txtDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDetails.Location = New System.Drawing.Point(250, 99)
        Me.txtDetails.MaxLength = 255
        Me.txtDetails.Multiline = True
        Me.txtDetails.Size = New System.Drawing.Size(290, 40)
        Me.txtDetails.Name = "txtDetails"
        Me.txtDetails.TabIndex = 506
        '
        'grpType
        '
        Me.grpType.Controls.Add(Me.cbVolunteers)
        Me.grpType.Controls.Add(Me.cbFundraising)
        Me.grpType.Controls.Add(Me.cbAdmin)
        Me.grpType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpType.Location = New System.Drawing.Point(172, 145)
        Me.grpType.Size = New System.Drawing.Size(370, 45)
        Me.grpType.Text = "User Type"
        Me.grpType.Name = "grpType"
        '
        'cbVolunteers
        '
        Me.cbVolunteers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbVolunteers.Location = New System.Drawing.Point(10, 18)
        Me.cbVolunteers.Size = New System.Drawing.Size(100, 17)
        Me.cbVolunteers.Text = "Volunteer"
        Me.cbVolunteers.Name = "cbVolunteers"
        Me.cbVolunteers.TabIndex = 507
        '
        'cbFundraising
        '
        Me.cbFundraising.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFundraising.Location = New System.Drawing.Point(120, 18)
        Me.cbFundraising.Size = New System.Drawing.Size(100, 17)
        Me.cbFundraising.Text = "Fundraising"
        Me.cbFundraising.Name = "cbFundraising"
        Me.cbFundraising.TabIndex = 508
        '
        'cbAdmin
        '
        Me.cbAdmin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAdmin.Location = New System.Drawing.Point(240, 18)
        Me.cbAdmin.Size = New System.Drawing.Size(120, 17)
        Me.cbAdmin.Text = "Administrator"
        Me.cbAdmin.Name = "cbAdmin"
        Me.cbAdmin.TabIndex = 509
        '
        'grpRights
        '
        Me.grpRights.Controls.Add(Me.chkDonors)
        Me.grpRights.Controls.Add(Me.chkDonorsDelete)
        Me.grpRights.Controls.Add(Me.chkCmp)
        Me.grpRights.Controls.Add(Me.chkCmpDelete)
        Me.grpRights.Controls.Add(Me.chkCurrency)
        Me.grpRights.Controls.Add(Me.chkCurrencyDelete)
        Me.grpRights.Controls.Add(Me.chkDonate)
        Me.grpRights.Controls.Add(Me.chkDonateDelete)
        Me.grpRights.Controls.Add(Me.chkPledge)
        Me.grpRights.Controls.Add(Me.chkPledgeDelete)
        Me.grpRights.Controls.Add(Me.chkEmail)
        Me.grpRights.Controls.Add(Me.chkEmailServer)
        Me.grpRights.Controls.Add(Me.chkEditor)
        Me.grpRights.Controls.Add(Me.chkReports)
        Me.grpRights.Controls.Add(Me.chkAdmin)
        Me.grpRights.Controls.Add(Me.chkSpecialDonors)
        Me.grpRights.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRights.Location = New System.Drawing.Point(172, 195)
        Me.grpRights.Size = New System.Drawing.Size(370, 158)
        Me.grpRights.Text = "Rights"
        Me.grpRights.Name = "grpRights"
        '
        'chkDonors
        '
        Me.chkDonors.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDonors.Location = New System.Drawing.Point(10, 18)
        Me.chkDonors.Size = New System.Drawing.Size(170, 17)
        Me.chkDonors.Text = "Donors"
        Me.chkDonors.Name = "chkDonors"
        Me.chkDonors.TabIndex = 510
        '
        'chkDonorsDelete
        '
        Me.chkDonorsDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDonorsDelete.Location = New System.Drawing.Point(10, 35)
        Me.chkDonorsDelete.Size = New System.Drawing.Size(170, 17)
        Me.chkDonorsDelete.Text = "Delete Donors"
        Me.chkDonorsDelete.Name = "chkDonorsDelete"
        Me.chkDonorsDelete.TabIndex = 511
        '
        'chkCmp
        '
        Me.chkCmp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmp.Location = New System.Drawing.Point(10, 52)
        Me.chkCmp.Size = New System.Drawing.Size(170, 17)
        Me.chkCmp.Text = "Campaigns"
        Me.chkCmp.Name = "chkCmp"
        Me.chkCmp.TabIndex = 512
        '
        'chkCmpDelete
        '
        Me.chkCmpDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCmpDelete.Location = New System.Drawing.Point(10, 69)
        Me.chkCmpDelete.Size = New System.Drawing.Size(170, 17)
        Me.chkCmpDelete.Text = "Delete Campaigns"
        Me.chkCmpDelete.Name = "chkCmpDelete"
        Me.chkCmpDelete.TabIndex = 513
        '
        'chkCurrency
        '
        Me.chkCurrency.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCurrency.Location = New System.Drawing.Point(10, 86)
        Me.chkCurrency.Size = New System.Drawing.Size(170, 17)
        Me.chkCurrency.Text = "Currencies"
        Me.chkCurrency.Name = "chkCurrency"
        Me.chkCurrency.TabIndex = 514
        '
        'chkCurrencyDelete
        '
        Me.chkCurrencyDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCurrencyDelete.Location = New System.Drawing.Point(10, 103)
        Me.chkCurrencyDelete.Size = New System.Drawing.Size(170, 17)
        Me.chkCurrencyDelete.Text = "Delete Currencies"
        Me.chkCurrencyDelete.Name = "chkCurrencyDelete"
        Me.chkCurrencyDelete.TabIndex = 515
        '
        'chkDonate
        '
        Me.chkDonate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDonate.Location = New System.Drawing.Point(10, 120)
        Me.chkDonate.Size = New System.Drawing.Size(170, 17)
        Me.chkDonate.Text = "Donations"
        Me.chkDonate.Name = "chkDonate"
        Me.chkDonate.TabIndex = 516
        '
        'chkDonateDelete
        '
        Me.chkDonateDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDonateDelete.Location = New System.Drawing.Point(10, 137)
        Me.chkDonateDelete.Size = New System.Drawing.Size(170, 17)
        Me.chkDonateDelete.Text = "Delete Donations"
        Me.chkDonateDelete.Name = "chkDonateDelete"
        Me.chkDonateDelete.TabIndex = 517
        '
        'chkPledge
        '
        Me.chkPledge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPledge.Location = New System.Drawing.Point(190, 18)
        Me.chkPledge.Size = New System.Drawing.Size(170, 17)
        Me.chkPledge.Text = "Pledges"
        Me.chkPledge.Name = "chkPledge"
        Me.chkPledge.TabIndex = 518
        '
        'chkPledgeDelete
        '
        Me.chkPledgeDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPledgeDelete.Location = New System.Drawing.Point(190, 35)
        Me.chkPledgeDelete.Size = New System.Drawing.Size(170, 17)
        Me.chkPledgeDelete.Text = "Delete Pledges"
        Me.chkPledgeDelete.Name = "chkPledgeDelete"
        Me.chkPledgeDelete.TabIndex = 519
        '
        'chkEmail
        '
        Me.chkEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmail.Location = New System.Drawing.Point(190, 52)
        Me.chkEmail.Size = New System.Drawing.Size(170, 17)
        Me.chkEmail.Text = "Mails"
        Me.chkEmail.Name = "chkEmail"
        Me.chkEmail.TabIndex = 520
        '
        'chkEmailServer
        '
        Me.chkEmailServer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmailServer.Location = New System.Drawing.Point(190, 69)
        Me.chkEmailServer.Size = New System.Drawing.Size(170, 17)
        Me.chkEmailServer.Text = "Mail Settings"
        Me.chkEmailServer.Name = "chkEmailServer"
        Me.chkEmailServer.TabIndex = 521
        '
        'chkEditor
        '
        Me.chkEditor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEditor.Location = New System.Drawing.Point(190, 86)
        Me.chkEditor.Size = New System.Drawing.Size(170, 17)
        Me.chkEditor.Text = "Editor"
        Me.chkEditor.Name = "chkEditor"
        Me.chkEditor.TabIndex = 522
        '
        'chkReports
        '
        Me.chkReports.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReports.Location = New System.Drawing.Point(190, 103)
        Me.chkReports.Size = New System.Drawing.Size(170, 17)
        Me.chkReports.Text = "Reports"
        Me.chkReports.Name = "chkReports"
        Me.chkReports.TabIndex = 523
        '
        'chkAdmin
        '
        Me.chkAdmin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdmin.Location = New System.Drawing.Point(190, 120)
        Me.chkAdmin.Size = New System.Drawing.Size(170, 17)
        Me.chkAdmin.Text = "Administration"
        Me.chkAdmin.Name = "chkAdmin"
        Me.chkAdmin.TabIndex = 524
        '
        'chkSpecialDonors
        '
        Me.chkSpecialDonors.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSpecialDonors.Location = New System.Drawing.Point(190, 137)
        Me.chkSpecialDonors.Size = New System.Drawing.Size(170, 17)
        Me.chkSpecialDonors.Text = "See Special Donors"
        Me.chkSpecialDonors.Name = "chkSpecialDonors"
        Me.chkSpecialDonors.TabIndex = 525
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(172, 362)
        Me.Button5.Size = New System.Drawing.Size(56, 23)
        Me.Button5.Text = "Cancel"
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 526
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(236, 362)
        Me.Button4.Size = New System.Drawing.Size(56, 23)
        Me.Button4.Text = "Delete"
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 527
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(300, 362)
        Me.Button3.Size = New System.Drawing.Size(56, 23)
        Me.Button3.Text = "Update"
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 528
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(364, 362)
        Me.Button2.Size = New System.Drawing.Size(56, 23)
        Me.Button2.Text = "Add"
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 529
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(486, 362)
        Me.Button1.Size = New System.Drawing.Size(56, 23)
        Me.Button1.Text = "Close"
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 530
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lblDetails)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Size = New System.Drawing.Size(552, 40)
        Me.Panel1.Name = "Panel1"
        '
        'lblDetails
        '
        Me.lblDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.Location = New System.Drawing.Point(250, 10)
        Me.lblDetails.Size = New System.Drawing.Size(292, 24)
        Me.lblDetails.Name = "lblDetails"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Size = New System.Drawing.Size(236, 24)
        Me.lblTitle.Text = "User Management"
        Me.lblTitle.Name = "lblTitle"
        '
        'frmUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(552, 395)
        Me.Controls.Add(Me.lvUsers)
        Me.Controls.Add(Me.chkShowActive)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDetails)
        Me.Controls.Add(Me.grpType)
        Me.Controls.Add(Me.grpRights)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmUser"
        Me.Text = "User Management"
        Me.grpType.ResumeLayout(False)
        Me.grpRights.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvUsers As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkShowActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDetails As System.Windows.Forms.TextBox
    Friend WithEvents grpType As System.Windows.Forms.GroupBox
    Friend WithEvents cbVolunteers As System.Windows.Forms.RadioButton
    Friend WithEvents cbFundraising As System.Windows.Forms.RadioButton
    Friend WithEvents cbAdmin As System.Windows.Forms.RadioButton
    Friend WithEvents grpRights As System.Windows.Forms.GroupBox
    Friend WithEvents chkDonors As System.Windows.Forms.CheckBox
    Friend WithEvents chkDonorsDelete As System.Windows.Forms.CheckBox
    Friend WithEvents chkCmp As System.Windows.Forms.CheckBox
    Friend WithEvents chkCmpDelete As System.Windows.Forms.CheckBox
    Friend WithEvents chkCurrency As System.Windows.Forms.CheckBox
    Friend WithEvents chkCurrencyDelete As System.Windows.Forms.CheckBox
    Friend WithEvents chkDonate As System.Windows.Forms.CheckBox
    Friend WithEvents chkDonateDelete As System.Windows.Forms.CheckBox
    Friend WithEvents chkPledge As System.Windows.Forms.CheckBox
    Friend WithEvents chkPledgeDelete As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmail As System.Windows.Forms.CheckBox
    Friend WithEvents chkEmailServer As System.Windows.Forms.CheckBox
    Friend WithEvents chkEditor As System.Windows.Forms.CheckBox
    Friend WithEvents chkReports As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpecialDonors As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
End Class
End Namespace
