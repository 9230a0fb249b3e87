Namespace fundraising

Partial Class frmMain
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents itmAddUser As System.Windows.Forms.MenuItem
    Friend WithEvents intAddDonors As System.Windows.Forms.MenuItem
    Friend WithEvents itmAddCmp As System.Windows.Forms.MenuItem
    Friend WithEvents itmCurrency As System.Windows.Forms.MenuItem
    Friend WithEvents itmClose As System.Windows.Forms.MenuItem
    Friend WithEvents itmDonorReports As System.Windows.Forms.MenuItem
    Friend WithEvents itmCmpReports As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents itmHelpAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDonate As System.Windows.Forms.MenuItem
    Friend WithEvents itmDonateReports As System.Windows.Forms.MenuItem
    Friend WithEvents iml As System.Windows.Forms.ImageList
    Friend WithEvents itmMailMailbox As System.Windows.Forms.MenuItem
    Friend WithEvents itmMailSettings As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBar2 As System.Windows.Forms.ToolBar
    Friend WithEvents itmRegister As System.Windows.Forms.MenuItem
    Friend WithEvents itmLogOut As System.Windows.Forms.MenuItem
    Friend WithEvents itmBackupManagement As System.Windows.Forms.MenuItem
    Friend WithEvents itmDatabaseSetup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAdmin As System.Windows.Forms.MenuItem
    Friend WithEvents itmEditor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDonors As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCmp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMail As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMisc As System.Windows.Forms.MenuItem
    Friend WithEvents tbDonor As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbCmp As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbCurrency As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbPledges As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbDonate As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbReports As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbEmail As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbRegister As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSep4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents itmDonation As System.Windows.Forms.MenuItem
    Friend WithEvents itmPledges As System.Windows.Forms.MenuItem
    Friend WithEvents tbTickets As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSep5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents itmMiscTickets As System.Windows.Forms.MenuItem
    Friend WithEvents itmDonorOccasion As System.Windows.Forms.MenuItem
    Friend WithEvents itmDonorRelation As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents itmDonorTitles As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents itmDonorGroups As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents itmJournalView As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents itmAddOrg As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents itmDonationsAccounts As System.Windows.Forms.MenuItem
    Friend WithEvents itmDonationsAccountTypes As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents itmBatches As System.Windows.Forms.MenuItem
    Friend WithEvents itmJournalPageTypes As System.Windows.Forms.MenuItem
    Friend WithEvents itmAdvertisments As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.itmLogOut = New System.Windows.Forms.MenuItem()
        Me.itmClose = New System.Windows.Forms.MenuItem()
        Me.mnuDonors = New System.Windows.Forms.MenuItem()
        Me.intAddDonors = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.itmDonorTitles = New System.Windows.Forms.MenuItem()
        Me.itmDonorOccasion = New System.Windows.Forms.MenuItem()
        Me.itmDonorRelation = New System.Windows.Forms.MenuItem()
        Me.itmDonorGroups = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.itmDonorReports = New System.Windows.Forms.MenuItem()
        Me.mnuCmp = New System.Windows.Forms.MenuItem()
        Me.itmAddCmp = New System.Windows.Forms.MenuItem()
        Me.itmCmpReports = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.itmAddOrg = New System.Windows.Forms.MenuItem()
        Me.mnuDonate = New System.Windows.Forms.MenuItem()
        Me.itmDonation = New System.Windows.Forms.MenuItem()
        Me.itmPledges = New System.Windows.Forms.MenuItem()
        Me.itmDonateReports = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.itmDonationsAccounts = New System.Windows.Forms.MenuItem()
        Me.itmDonationsAccountTypes = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.itmBatches = New System.Windows.Forms.MenuItem()
        Me.mnuMail = New System.Windows.Forms.MenuItem()
        Me.itmMailMailbox = New System.Windows.Forms.MenuItem()
        Me.itmMailSettings = New System.Windows.Forms.MenuItem()
        Me.itmAdvertisments = New System.Windows.Forms.MenuItem()
        Me.itmEditor = New System.Windows.Forms.MenuItem()
        Me.mnuMisc = New System.Windows.Forms.MenuItem()
        Me.itmCurrency = New System.Windows.Forms.MenuItem()
        Me.itmMiscTickets = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.itmJournalView = New System.Windows.Forms.MenuItem()
        Me.itmJournalPageTypes = New System.Windows.Forms.MenuItem()
        Me.mnuAdmin = New System.Windows.Forms.MenuItem()
        Me.itmAddUser = New System.Windows.Forms.MenuItem()
        Me.itmBackupManagement = New System.Windows.Forms.MenuItem()
        Me.itmDatabaseSetup = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.itmHelpAbout = New System.Windows.Forms.MenuItem()
        Me.itmRegister = New System.Windows.Forms.MenuItem()
        Me.iml = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar2 = New System.Windows.Forms.ToolBar()
        Me.tbTickets = New System.Windows.Forms.ToolBarButton()
        Me.tbSep5 = New System.Windows.Forms.ToolBarButton()
        Me.tbDonor = New System.Windows.Forms.ToolBarButton()
        Me.tbCmp = New System.Windows.Forms.ToolBarButton()
        Me.tbCurrency = New System.Windows.Forms.ToolBarButton()
        Me.tbSep1 = New System.Windows.Forms.ToolBarButton()
        Me.tbPledges = New System.Windows.Forms.ToolBarButton()
        Me.tbDonate = New System.Windows.Forms.ToolBarButton()
        Me.tbSep2 = New System.Windows.Forms.ToolBarButton()
        Me.tbReports = New System.Windows.Forms.ToolBarButton()
        Me.tbSep3 = New System.Windows.Forms.ToolBarButton()
        Me.tbEmail = New System.Windows.Forms.ToolBarButton()
        Me.tbSep4 = New System.Windows.Forms.ToolBarButton()
        Me.tbRegister = New System.Windows.Forms.ToolBarButton()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.mnuDonors, Me.mnuCmp, Me.MenuItem4, Me.mnuDonate, Me.mnuMail, Me.mnuMisc, Me.MenuItem3, Me.mnuAdmin, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmLogOut, Me.itmClose})
        Me.MenuItem1.Text = "File"
        '
        'itmLogOut
        '
        Me.itmLogOut.Index = 0
        Me.itmLogOut.Text = "Log Out"
        '
        'itmClose
        '
        Me.itmClose.Index = 1
        Me.itmClose.Text = "Close"
        '
        'mnuDonors
        '
        Me.mnuDonors.Index = 1
        Me.mnuDonors.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.intAddDonors, Me.MenuItem7, Me.itmDonorTitles, Me.itmDonorOccasion, Me.itmDonorRelation, Me.itmDonorGroups, Me.MenuItem6, Me.itmDonorReports})
        Me.mnuDonors.Text = "Donors"
        '
        'intAddDonors
        '
        Me.intAddDonors.Index = 0
        Me.intAddDonors.Text = "Donor Info"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'itmDonorTitles
        '
        Me.itmDonorTitles.Index = 2
        Me.itmDonorTitles.Text = "Donor Titles"
        '
        'itmDonorOccasion
        '
        Me.itmDonorOccasion.Index = 3
        Me.itmDonorOccasion.Text = "Donor Occasions"
        '
        'itmDonorRelation
        '
        Me.itmDonorRelation.Index = 4
        Me.itmDonorRelation.Text = "Donor Family Relations"
        '
        'itmDonorGroups
        '
        Me.itmDonorGroups.Index = 5
        Me.itmDonorGroups.Text = "Donor Groups"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 6
        Me.MenuItem6.Text = "-"
        '
        'itmDonorReports
        '
        Me.itmDonorReports.Index = 7
        Me.itmDonorReports.Text = "Reports"
        '
        'mnuCmp
        '
        Me.mnuCmp.Index = 2
        Me.mnuCmp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmAddCmp, Me.itmCmpReports})
        Me.mnuCmp.Text = "Campaigns"
        '
        'itmAddCmp
        '
        Me.itmAddCmp.Index = 0
        Me.itmAddCmp.Text = "Campaign Info"
        '
        'itmCmpReports
        '
        Me.itmCmpReports.Index = 1
        Me.itmCmpReports.Text = "Reports"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmAddOrg})
        Me.MenuItem4.Text = "Organizations"
        '
        'itmAddOrg
        '
        Me.itmAddOrg.Index = 0
        Me.itmAddOrg.Text = "Organizations Info"
        '
        'mnuDonate
        '
        Me.mnuDonate.Index = 4
        Me.mnuDonate.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmDonation, Me.itmPledges, Me.itmDonateReports, Me.MenuItem5, Me.itmDonationsAccounts, Me.itmDonationsAccountTypes, Me.MenuItem8, Me.itmBatches})
        Me.mnuDonate.Text = "Donations"
        '
        'itmDonation
        '
        Me.itmDonation.Index = 0
        Me.itmDonation.Text = "Donation Info"
        '
        'itmPledges
        '
        Me.itmPledges.Index = 1
        Me.itmPledges.Text = "Pledges"
        '
        'itmDonateReports
        '
        Me.itmDonateReports.Index = 2
        Me.itmDonateReports.Text = "Reports"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'itmDonationsAccounts
        '
        Me.itmDonationsAccounts.Index = 4
        Me.itmDonationsAccounts.Text = "Accounts"
        '
        'itmDonationsAccountTypes
        '
        Me.itmDonationsAccountTypes.Index = 5
        Me.itmDonationsAccountTypes.Text = "Account Types"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 6
        Me.MenuItem8.Text = "-"
        '
        'itmBatches
        '
        Me.itmBatches.Index = 7
        Me.itmBatches.Text = "Batches"
        '
        'mnuMail
        '
        Me.mnuMail.Index = 5
        Me.mnuMail.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmMailMailbox, Me.itmMailSettings, Me.itmAdvertisments, Me.itmEditor})
        Me.mnuMail.Text = "Mails"
        '
        'itmMailMailbox
        '
        Me.itmMailMailbox.Index = 0
        Me.itmMailMailbox.Text = "Mailbox"
        '
        'itmMailSettings
        '
        Me.itmMailSettings.Index = 1
        Me.itmMailSettings.Text = "Mail Settings"
        '
        'itmAdvertisments
        '
        Me.itmAdvertisments.Index = 2
        Me.itmAdvertisments.Text = "Send Advertisements"
        '
        'itmEditor
        '
        Me.itmEditor.Index = 3
        Me.itmEditor.Text = "Editor"
        '
        'mnuMisc
        '
        Me.mnuMisc.Index = 6
        Me.mnuMisc.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmCurrency, Me.itmMiscTickets})
        Me.mnuMisc.Text = "Misc"
        '
        'itmCurrency
        '
        Me.itmCurrency.Index = 0
        Me.itmCurrency.Text = "Currency"
        '
        'itmMiscTickets
        '
        Me.itmMiscTickets.Index = 1
        Me.itmMiscTickets.Text = "Tickets"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 7
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmJournalView, Me.itmJournalPageTypes})
        Me.MenuItem3.Text = "Journal"
        '
        'itmJournalView
        '
        Me.itmJournalView.Index = 0
        Me.itmJournalView.Text = "View Journal"
        '
        'itmJournalPageTypes
        '
        Me.itmJournalPageTypes.Index = 1
        Me.itmJournalPageTypes.Text = "Page Types"
        '
        'mnuAdmin
        '
        Me.mnuAdmin.Index = 8
        Me.mnuAdmin.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmAddUser, Me.itmBackupManagement, Me.itmDatabaseSetup})
        Me.mnuAdmin.Text = "Admin"
        '
        'itmAddUser
        '
        Me.itmAddUser.Index = 0
        Me.itmAddUser.Text = "User Management"
        '
        'itmBackupManagement
        '
        Me.itmBackupManagement.Index = 1
        Me.itmBackupManagement.Text = "Backup Management"
        '
        'itmDatabaseSetup
        '
        Me.itmDatabaseSetup.Index = 2
        Me.itmDatabaseSetup.Text = "Database Setup"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 9
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.itmHelpAbout, Me.itmRegister})
        Me.MenuItem2.Text = "Help"
        '
        'itmHelpAbout
        '
        Me.itmHelpAbout.Index = 0
        Me.itmHelpAbout.Text = "About"
        '
        'itmRegister
        '
        Me.itmRegister.Index = 1
        Me.itmRegister.Text = "Register"
        '
        'iml
        '
        Me.iml.ImageStream = CType(resources.GetObject("iml.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.iml.TransparentColor = System.Drawing.Color.Transparent
        Me.iml.Images.SetKeyName(0, "")
        Me.iml.Images.SetKeyName(1, "")
        Me.iml.Images.SetKeyName(2, "")
        Me.iml.Images.SetKeyName(3, "")
        Me.iml.Images.SetKeyName(4, "")
        Me.iml.Images.SetKeyName(5, "")
        Me.iml.Images.SetKeyName(6, "")
        Me.iml.Images.SetKeyName(7, "")
        Me.iml.Images.SetKeyName(8, "")
        '
        'ToolBar2
        '
        Me.ToolBar2.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbTickets, Me.tbSep5, Me.tbDonor, Me.tbCmp, Me.tbCurrency, Me.tbSep1, Me.tbPledges, Me.tbDonate, Me.tbSep2, Me.tbReports, Me.tbSep3, Me.tbEmail, Me.tbSep4, Me.tbRegister})
        Me.ToolBar2.ButtonSize = New System.Drawing.Size(70, 45)
        Me.ToolBar2.DropDownArrows = True
        Me.ToolBar2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolBar2.ImageList = Me.iml
        Me.ToolBar2.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar2.Name = "ToolBar2"
        Me.ToolBar2.ShowToolTips = True
        Me.ToolBar2.Size = New System.Drawing.Size(682, 50)
        Me.ToolBar2.TabIndex = 4
        '
        'tbTickets
        '
        Me.tbTickets.ImageIndex = 8
        Me.tbTickets.Name = "tbTickets"
        Me.tbTickets.Text = "Tickets"
        '
        'tbSep5
        '
        Me.tbSep5.Name = "tbSep5"
        Me.tbSep5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbDonor
        '
        Me.tbDonor.ImageIndex = 0
        Me.tbDonor.Name = "tbDonor"
        Me.tbDonor.Text = "Donors"
        '
        'tbCmp
        '
        Me.tbCmp.ImageIndex = 1
        Me.tbCmp.Name = "tbCmp"
        Me.tbCmp.Text = "Campaigns"
        '
        'tbCurrency
        '
        Me.tbCurrency.ImageIndex = 3
        Me.tbCurrency.Name = "tbCurrency"
        Me.tbCurrency.Text = "Currencies"
        '
        'tbSep1
        '
        Me.tbSep1.Name = "tbSep1"
        Me.tbSep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbPledges
        '
        Me.tbPledges.ImageIndex = 7
        Me.tbPledges.Name = "tbPledges"
        Me.tbPledges.Text = "Pledges"
        '
        'tbDonate
        '
        Me.tbDonate.ImageIndex = 2
        Me.tbDonate.Name = "tbDonate"
        Me.tbDonate.Text = "Donations"
        '
        'tbSep2
        '
        Me.tbSep2.Name = "tbSep2"
        Me.tbSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbReports
        '
        Me.tbReports.ImageIndex = 4
        Me.tbReports.Name = "tbReports"
        Me.tbReports.Text = "Reports"
        '
        'tbSep3
        '
        Me.tbSep3.Name = "tbSep3"
        Me.tbSep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbEmail
        '
        Me.tbEmail.ImageIndex = 5
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Text = "Mails"
        '
        'tbSep4
        '
        Me.tbSep4.Name = "tbSep4"
        Me.tbSep4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbRegister
        '
        Me.tbRegister.ImageIndex = 6
        Me.tbRegister.Name = "tbRegister"
        Me.tbRegister.Text = "Register"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(682, 440)
        Me.Controls.Add(Me.ToolBar2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(690, 0)
        Me.Name = "frmMain"
        Me.Text = "Advanced Fundraising System"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

End Namespace
