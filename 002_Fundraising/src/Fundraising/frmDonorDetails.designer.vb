Namespace fundraising
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDonorDetails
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
        Me.components = New System.ComponentModel.Container
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"John Sample", "1234 5678 9012 3456", "12/12/2006", "999"}, -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDonorDetails))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblDetails = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.lblHMI = New System.Windows.Forms.Label
        Me.txtHMI = New System.Windows.Forms.TextBox
        Me.txtHBirthDate = New System.Windows.Forms.TextBox
        Me.lblHBirthDate = New System.Windows.Forms.Label
        Me.lblHNickName = New System.Windows.Forms.Label
        Me.txtHNickname = New System.Windows.Forms.TextBox
        Me.lblHLastName = New System.Windows.Forms.Label
        Me.lblHFirstName = New System.Windows.Forms.Label
        Me.txtHLastname = New System.Windows.Forms.TextBox
        Me.txtHFirstName = New System.Windows.Forms.TextBox
        Me.lblHDetails = New System.Windows.Forms.Label
        Me.txtCID = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.chkDeceased = New System.Windows.Forms.CheckBox
        Me.chkNoexchange = New System.Windows.Forms.CheckBox
        Me.chkNomail = New System.Windows.Forms.CheckBox
        Me.chkNocall = New System.Windows.Forms.CheckBox
        Me.chkSpecialDonor = New System.Windows.Forms.CheckBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtNickname = New System.Windows.Forms.TextBox
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMisc = New System.Windows.Forms.TextBox
        Me.lblModifiedUser = New System.Windows.Forms.Label
        Me.lblModifiedDate = New System.Windows.Forms.Label
        Me.lblAddedDate = New System.Windows.Forms.Label
        Me.lblAddedUser = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPhoneMobile = New System.Windows.Forms.TextBox
        Me.chkBadAddress = New System.Windows.Forms.CheckBox
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.txtPhoneWork = New System.Windows.Forms.TextBox
        Me.txtPhoneHome = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtState = New System.Windows.Forms.TextBox
        Me.txtZip = New System.Windows.Forms.TextBox
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbTitle = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.cmbBirth = New System.Windows.Forms.DateTimePicker
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbMaritalStatus = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtJob = New System.Windows.Forms.TextBox
        Me.txtSSN = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtMI = New System.Windows.Forms.TextBox
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.rSex2 = New System.Windows.Forms.RadioButton
        Me.rSex1 = New System.Windows.Forms.RadioButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.pb = New System.Windows.Forms.PictureBox
        Me.txtCurrencyBallance = New System.Windows.Forms.TextBox
        Me.cmbCurrencyBallance = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtTotalCurrencyDonation = New System.Windows.Forms.TextBox
        Me.cmbCurrencyDonation = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtTotalCurrencyPledge = New System.Windows.Forms.TextBox
        Me.cmbCurrencyPledge = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.lvDonation = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lvPledges = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.chkShowActiveChecks = New System.Windows.Forms.CheckBox
        Me.chkShowActiveCC = New System.Windows.Forms.CheckBox
        Me.cmdDeleteCheck = New System.Windows.Forms.Button
        Me.cmdNewCheck = New System.Windows.Forms.Button
        Me.cmdDeleteCreditCard = New System.Windows.Forms.Button
        Me.cmdNewCreditCard = New System.Windows.Forms.Button
        Me.lvChecks = New System.Windows.Forms.ListView
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lvCreditCards = New System.Windows.Forms.ListView
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.cmdDeleteCommunication = New System.Windows.Forms.Button
        Me.cmdNewCommunication = New System.Windows.Forms.Button
        Me.lvCommunications = New System.Windows.Forms.ListView
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader60 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.cmdSetOccasions = New System.Windows.Forms.Button
        Me.cmdDeleteOccasion = New System.Windows.Forms.Button
        Me.cmdNewOccasion = New System.Windows.Forms.Button
        Me.lvOccasions = New System.Windows.Forms.ListView
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader40 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader41 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader42 = New System.Windows.Forms.ColumnHeader
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.lvFamilyRelations = New System.Windows.Forms.ListView
        Me.ColumnHeader58 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader59 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader43 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader44 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader45 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader46 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader47 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader48 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader49 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader50 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader51 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader52 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader53 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader54 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader55 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader56 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader57 = New System.Windows.Forms.ColumnHeader
        Me.cmdSetRelations = New System.Windows.Forms.Button
        Me.cmdDeleteRelation = New System.Windows.Forms.Button
        Me.cmdNewRelation = New System.Windows.Forms.Button
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.cbGroups = New System.Windows.Forms.ComboBox
        Me.lvGroups = New System.Windows.Forms.ListView
        Me.ColumnHeader61 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader62 = New System.Windows.Forms.ColumnHeader
        Me.cmdSetGroups = New System.Windows.Forms.Button
        Me.cmdDeleteMembership = New System.Windows.Forms.Button
        Me.cmdAddMembership = New System.Windows.Forms.Button
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.lvAddresses = New System.Windows.Forms.ListView
        Me.ColumnHeader63 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader71 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader70 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader74 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader75 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader76 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader77 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader78 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader79 = New System.Windows.Forms.ColumnHeader
        Me.cmdDeleteAddress = New System.Windows.Forms.Button
        Me.cmdNewAddress = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.ListView3 = New System.Windows.Forms.ListView
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader
        Me.cmdAddPledge = New System.Windows.Forms.Button
        Me.cmdAddDonation = New System.Windows.Forms.Button
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.WithExistingDonorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WithNewMemberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.cms.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(570, 40)
        Me.Panel1.TabIndex = 119
        '
        'lblDetails
        '
        Me.lblDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.Location = New System.Drawing.Point(184, 8)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(376, 25)
        Me.lblDetails.TabIndex = 237
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(168, 24)
        Me.lblTitle.TabIndex = 99
        Me.lblTitle.Text = "Donor Details"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.HotTrack = True
        Me.TabControl1.ItemSize = New System.Drawing.Size(22, 20)
        Me.TabControl1.Location = New System.Drawing.Point(8, 46)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(552, 391)
        Me.TabControl1.TabIndex = 295
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblHMI)
        Me.TabPage1.Controls.Add(Me.txtHMI)
        Me.TabPage1.Controls.Add(Me.txtHBirthDate)
        Me.TabPage1.Controls.Add(Me.lblHBirthDate)
        Me.TabPage1.Controls.Add(Me.lblHNickName)
        Me.TabPage1.Controls.Add(Me.txtHNickname)
        Me.TabPage1.Controls.Add(Me.lblHLastName)
        Me.TabPage1.Controls.Add(Me.lblHFirstName)
        Me.TabPage1.Controls.Add(Me.txtHLastname)
        Me.TabPage1.Controls.Add(Me.txtHFirstName)
        Me.TabPage1.Controls.Add(Me.lblHDetails)
        Me.TabPage1.Controls.Add(Me.txtCID)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.chkDeceased)
        Me.TabPage1.Controls.Add(Me.chkNoexchange)
        Me.TabPage1.Controls.Add(Me.chkNomail)
        Me.TabPage1.Controls.Add(Me.chkNocall)
        Me.TabPage1.Controls.Add(Me.chkSpecialDonor)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.txtNickname)
        Me.TabPage1.Controls.Add(Me.chkActive)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtMisc)
        Me.TabPage1.Controls.Add(Me.lblModifiedUser)
        Me.TabPage1.Controls.Add(Me.lblModifiedDate)
        Me.TabPage1.Controls.Add(Me.lblAddedDate)
        Me.TabPage1.Controls.Add(Me.lblAddedUser)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtPhoneMobile)
        Me.TabPage1.Controls.Add(Me.chkBadAddress)
        Me.TabPage1.Controls.Add(Me.txtCountry)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.txtEmail)
        Me.TabPage1.Controls.Add(Me.txtPhoneWork)
        Me.TabPage1.Controls.Add(Me.txtPhoneHome)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.txtState)
        Me.TabPage1.Controls.Add(Me.txtZip)
        Me.TabPage1.Controls.Add(Me.txtCity)
        Me.TabPage1.Controls.Add(Me.txtAddress2)
        Me.TabPage1.Controls.Add(Me.txtAddress1)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.cmbType)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.cmbTitle)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtCompany)
        Me.TabPage1.Controls.Add(Me.cmbBirth)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.cmbMaritalStatus)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.txtJob)
        Me.TabPage1.Controls.Add(Me.txtSSN)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.txtMI)
        Me.TabPage1.Controls.Add(Me.txtLastName)
        Me.TabPage1.Controls.Add(Me.txtFirstName)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.rSex2)
        Me.TabPage1.Controls.Add(Me.rSex1)
        Me.TabPage1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(544, 363)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Info"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lblHMI
        '
        Me.lblHMI.BackColor = System.Drawing.Color.Transparent
        Me.lblHMI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHMI.Location = New System.Drawing.Point(192, 288)
        Me.lblHMI.Name = "lblHMI"
        Me.lblHMI.Size = New System.Drawing.Size(24, 16)
        Me.lblHMI.TabIndex = 574
        Me.lblHMI.Text = "MI"
        Me.lblHMI.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtHMI
        '
        Me.txtHMI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHMI.Location = New System.Drawing.Point(192, 266)
        Me.txtHMI.Name = "txtHMI"
        Me.txtHMI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHMI.Size = New System.Drawing.Size(24, 21)
        Me.txtHMI.TabIndex = 573
        '
        'txtHBirthDate
        '
        Me.txtHBirthDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHBirthDate.Location = New System.Drawing.Point(464, 267)
        Me.txtHBirthDate.MaxLength = 25
        Me.txtHBirthDate.Name = "txtHBirthDate"
        Me.txtHBirthDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHBirthDate.Size = New System.Drawing.Size(72, 21)
        Me.txtHBirthDate.TabIndex = 572
        '
        'lblHBirthDate
        '
        Me.lblHBirthDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHBirthDate.Location = New System.Drawing.Point(426, 260)
        Me.lblHBirthDate.Name = "lblHBirthDate"
        Me.lblHBirthDate.Size = New System.Drawing.Size(42, 30)
        Me.lblHBirthDate.TabIndex = 571
        Me.lblHBirthDate.Text = "Birth Date"
        Me.lblHBirthDate.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblHNickName
        '
        Me.lblHNickName.AutoSize = True
        Me.lblHNickName.BackColor = System.Drawing.Color.Transparent
        Me.lblHNickName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHNickName.Location = New System.Drawing.Point(352, 288)
        Me.lblHNickName.Name = "lblHNickName"
        Me.lblHNickName.Size = New System.Drawing.Size(52, 13)
        Me.lblHNickName.TabIndex = 570
        Me.lblHNickName.Text = "Nickname"
        '
        'txtHNickname
        '
        Me.txtHNickname.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHNickname.Location = New System.Drawing.Point(350, 267)
        Me.txtHNickname.MaxLength = 25
        Me.txtHNickname.Name = "txtHNickname"
        Me.txtHNickname.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHNickname.Size = New System.Drawing.Size(68, 21)
        Me.txtHNickname.TabIndex = 569
        '
        'lblHLastName
        '
        Me.lblHLastName.BackColor = System.Drawing.Color.Transparent
        Me.lblHLastName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHLastName.Location = New System.Drawing.Point(224, 288)
        Me.lblHLastName.Name = "lblHLastName"
        Me.lblHLastName.Size = New System.Drawing.Size(88, 16)
        Me.lblHLastName.TabIndex = 568
        Me.lblHLastName.Text = "Last Name"
        '
        'lblHFirstName
        '
        Me.lblHFirstName.BackColor = System.Drawing.Color.Transparent
        Me.lblHFirstName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHFirstName.Location = New System.Drawing.Point(68, 288)
        Me.lblHFirstName.Name = "lblHFirstName"
        Me.lblHFirstName.Size = New System.Drawing.Size(88, 16)
        Me.lblHFirstName.TabIndex = 567
        Me.lblHFirstName.Text = "First Name"
        '
        'txtHLastname
        '
        Me.txtHLastname.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHLastname.Location = New System.Drawing.Point(220, 267)
        Me.txtHLastname.MaxLength = 25
        Me.txtHLastname.Name = "txtHLastname"
        Me.txtHLastname.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHLastname.Size = New System.Drawing.Size(124, 21)
        Me.txtHLastname.TabIndex = 565
        '
        'txtHFirstName
        '
        Me.txtHFirstName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHFirstName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHFirstName.Location = New System.Drawing.Point(64, 266)
        Me.txtHFirstName.MaxLength = 25
        Me.txtHFirstName.Name = "txtHFirstName"
        Me.txtHFirstName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHFirstName.Size = New System.Drawing.Size(124, 21)
        Me.txtHFirstName.TabIndex = 564
        '
        'lblHDetails
        '
        Me.lblHDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHDetails.Location = New System.Drawing.Point(8, 258)
        Me.lblHDetails.Name = "lblHDetails"
        Me.lblHDetails.Size = New System.Drawing.Size(50, 35)
        Me.lblHDetails.TabIndex = 566
        Me.lblHDetails.Text = "Hebrew Details"
        Me.lblHDetails.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCID
        '
        Me.txtCID.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCID.Location = New System.Drawing.Point(64, 309)
        Me.txtCID.MaxLength = 50
        Me.txtCID.Name = "txtCID"
        Me.txtCID.Size = New System.Drawing.Size(80, 21)
        Me.txtCID.TabIndex = 548
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(0, 312)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(63, 13)
        Me.Label37.TabIndex = 549
        Me.Label37.Text = "CustomID"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'chkDeceased
        '
        Me.chkDeceased.AutoSize = True
        Me.chkDeceased.Location = New System.Drawing.Point(456, 343)
        Me.chkDeceased.Name = "chkDeceased"
        Me.chkDeceased.Size = New System.Drawing.Size(73, 17)
        Me.chkDeceased.TabIndex = 547
        Me.chkDeceased.Text = "Deceased"
        '
        'chkNoexchange
        '
        Me.chkNoexchange.AutoSize = True
        Me.chkNoexchange.Location = New System.Drawing.Point(350, 343)
        Me.chkNoexchange.Name = "chkNoexchange"
        Me.chkNoexchange.Size = New System.Drawing.Size(101, 17)
        Me.chkNoexchange.TabIndex = 546
        Me.chkNoexchange.Text = "Don't Exchange"
        '
        'chkNomail
        '
        Me.chkNomail.AutoSize = True
        Me.chkNomail.Location = New System.Drawing.Point(272, 343)
        Me.chkNomail.Name = "chkNomail"
        Me.chkNomail.Size = New System.Drawing.Size(72, 17)
        Me.chkNomail.TabIndex = 545
        Me.chkNomail.Text = "Don't Mail"
        '
        'chkNocall
        '
        Me.chkNocall.AutoSize = True
        Me.chkNocall.Checked = True
        Me.chkNocall.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNocall.Location = New System.Drawing.Point(196, 343)
        Me.chkNocall.Name = "chkNocall"
        Me.chkNocall.Size = New System.Drawing.Size(71, 17)
        Me.chkNocall.TabIndex = 544
        Me.chkNocall.Text = "Don't Call"
        '
        'chkSpecialDonor
        '
        Me.chkSpecialDonor.AutoSize = True
        Me.chkSpecialDonor.Location = New System.Drawing.Point(102, 343)
        Me.chkSpecialDonor.Name = "chkSpecialDonor"
        Me.chkSpecialDonor.Size = New System.Drawing.Size(91, 17)
        Me.chkSpecialDonor.TabIndex = 543
        Me.chkSpecialDonor.Text = "Special Donor"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(352, 30)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 13)
        Me.Label34.TabIndex = 542
        Me.Label34.Text = "Nickname"
        '
        'txtNickname
        '
        Me.txtNickname.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNickname.Location = New System.Drawing.Point(350, 8)
        Me.txtNickname.MaxLength = 25
        Me.txtNickname.Name = "txtNickname"
        Me.txtNickname.Size = New System.Drawing.Size(68, 21)
        Me.txtNickname.TabIndex = 541
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.Checked = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.Location = New System.Drawing.Point(16, 343)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(88, 17)
        Me.chkActive.TabIndex = 540
        Me.chkActive.Text = "Active Donor"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 214)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 539
        Me.Label5.Text = "Other info"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtMisc
        '
        Me.txtMisc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc.Location = New System.Drawing.Point(64, 214)
        Me.txtMisc.MaxLength = 2000
        Me.txtMisc.Multiline = True
        Me.txtMisc.Name = "txtMisc"
        Me.txtMisc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMisc.Size = New System.Drawing.Size(472, 43)
        Me.txtMisc.TabIndex = 538
        '
        'lblModifiedUser
        '
        Me.lblModifiedUser.AutoSize = True
        Me.lblModifiedUser.BackColor = System.Drawing.Color.Transparent
        Me.lblModifiedUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModifiedUser.Location = New System.Drawing.Point(405, 322)
        Me.lblModifiedUser.Name = "lblModifiedUser"
        Me.lblModifiedUser.Size = New System.Drawing.Size(0, 13)
        Me.lblModifiedUser.TabIndex = 536
        Me.lblModifiedUser.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblModifiedDate
        '
        Me.lblModifiedDate.AutoSize = True
        Me.lblModifiedDate.BackColor = System.Drawing.Color.Transparent
        Me.lblModifiedDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModifiedDate.Location = New System.Drawing.Point(405, 306)
        Me.lblModifiedDate.Name = "lblModifiedDate"
        Me.lblModifiedDate.Size = New System.Drawing.Size(0, 13)
        Me.lblModifiedDate.TabIndex = 534
        Me.lblModifiedDate.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblAddedDate
        '
        Me.lblAddedDate.AutoSize = True
        Me.lblAddedDate.BackColor = System.Drawing.Color.Transparent
        Me.lblAddedDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddedDate.Location = New System.Drawing.Point(237, 306)
        Me.lblAddedDate.Name = "lblAddedDate"
        Me.lblAddedDate.Size = New System.Drawing.Size(0, 13)
        Me.lblAddedDate.TabIndex = 532
        Me.lblAddedDate.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblAddedUser
        '
        Me.lblAddedUser.AutoSize = True
        Me.lblAddedUser.BackColor = System.Drawing.Color.Transparent
        Me.lblAddedUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddedUser.Location = New System.Drawing.Point(237, 322)
        Me.lblAddedUser.Name = "lblAddedUser"
        Me.lblAddedUser.Size = New System.Drawing.Size(0, 13)
        Me.lblAddedUser.TabIndex = 530
        Me.lblAddedUser.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(349, 322)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 13)
        Me.Label10.TabIndex = 537
        Me.Label10.Text = "By User"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(349, 306)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(55, 13)
        Me.Label32.TabIndex = 535
        Me.Label32.Text = "Modified"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(181, 322)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 533
        Me.Label6.Text = "By User"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(181, 306)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 531
        Me.Label1.Text = "Added"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(264, 132)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 16)
        Me.Label9.TabIndex = 529
        Me.Label9.Text = "Mobile"
        '
        'txtPhoneMobile
        '
        Me.txtPhoneMobile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhoneMobile.Location = New System.Drawing.Point(256, 108)
        Me.txtPhoneMobile.MaxLength = 25
        Me.txtPhoneMobile.Name = "txtPhoneMobile"
        Me.txtPhoneMobile.Size = New System.Drawing.Size(92, 21)
        Me.txtPhoneMobile.TabIndex = 509
        '
        'chkBadAddress
        '
        Me.chkBadAddress.Location = New System.Drawing.Point(454, 150)
        Me.chkBadAddress.Name = "chkBadAddress"
        Me.chkBadAddress.Size = New System.Drawing.Size(88, 16)
        Me.chkBadAddress.TabIndex = 513
        Me.chkBadAddress.Text = "Bad Address"
        '
        'txtCountry
        '
        Me.txtCountry.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountry.Location = New System.Drawing.Point(408, 188)
        Me.txtCountry.MaxLength = 50
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(128, 21)
        Me.txtCountry.TabIndex = 517
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(352, 188)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 16)
        Me.Label11.TabIndex = 528
        Me.Label11.Text = "Country"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmail.Location = New System.Drawing.Point(392, 108)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(144, 21)
        Me.txtEmail.TabIndex = 510
        '
        'txtPhoneWork
        '
        Me.txtPhoneWork.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhoneWork.Location = New System.Drawing.Point(160, 108)
        Me.txtPhoneWork.MaxLength = 25
        Me.txtPhoneWork.Name = "txtPhoneWork"
        Me.txtPhoneWork.Size = New System.Drawing.Size(92, 21)
        Me.txtPhoneWork.TabIndex = 508
        '
        'txtPhoneHome
        '
        Me.txtPhoneHome.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhoneHome.Location = New System.Drawing.Point(64, 108)
        Me.txtPhoneHome.MaxLength = 25
        Me.txtPhoneHome.Name = "txtPhoneHome"
        Me.txtPhoneHome.Size = New System.Drawing.Size(92, 21)
        Me.txtPhoneHome.TabIndex = 507
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(352, 108)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 16)
        Me.Label14.TabIndex = 527
        Me.Label14.Text = "Email"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 108)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 13)
        Me.Label15.TabIndex = 526
        Me.Label15.Text = "Phones"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(168, 132)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 16)
        Me.Label16.TabIndex = 525
        Me.Label16.Text = "Work"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(72, 132)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 16)
        Me.Label17.TabIndex = 524
        Me.Label17.Text = "Home"
        '
        'txtState
        '
        Me.txtState.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.Location = New System.Drawing.Point(192, 188)
        Me.txtState.MaxLength = 50
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(60, 21)
        Me.txtState.TabIndex = 515
        '
        'txtZip
        '
        Me.txtZip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZip.Location = New System.Drawing.Point(288, 188)
        Me.txtZip.MaxLength = 5
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(56, 21)
        Me.txtZip.TabIndex = 516
        '
        'txtCity
        '
        Me.txtCity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(64, 188)
        Me.txtCity.MaxLength = 50
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(80, 21)
        Me.txtCity.TabIndex = 514
        '
        'txtAddress2
        '
        Me.txtAddress2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(256, 148)
        Me.txtAddress2.MaxLength = 100
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(192, 21)
        Me.txtAddress2.TabIndex = 512
        '
        'txtAddress1
        '
        Me.txtAddress1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(64, 148)
        Me.txtAddress1.MaxLength = 100
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(188, 21)
        Me.txtAddress1.TabIndex = 511
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(264, 188)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 16)
        Me.Label23.TabIndex = 523
        Me.Label23.Text = "Zip"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 191)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 13)
        Me.Label26.TabIndex = 522
        Me.Label26.Text = "City"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(152, 188)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(40, 16)
        Me.Label27.TabIndex = 521
        Me.Label27.Text = "State"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(1, 151)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 13)
        Me.Label28.TabIndex = 520
        Me.Label28.Text = "Address"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(264, 172)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(112, 16)
        Me.Label35.TabIndex = 519
        Me.Label35.Text = "Address 2"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(72, 172)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 16)
        Me.Label36.TabIndex = 518
        Me.Label36.Text = "Address 1"
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbType.Items.AddRange(New Object() {"-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbType.Location = New System.Drawing.Point(256, 49)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(100, 21)
        Me.cmbType.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(217, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 16)
        Me.Label8.TabIndex = 503
        Me.Label8.Text = "Type"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbTitle
        '
        Me.cmbTitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTitle.Items.AddRange(New Object() {"-", "Mr.", "Mrs.", "Ms.", "Miss"})
        Me.cmbTitle.Location = New System.Drawing.Point(464, 8)
        Me.cmbTitle.Name = "cmbTitle"
        Me.cmbTitle.Size = New System.Drawing.Size(72, 21)
        Me.cmbTitle.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(426, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 501
        Me.Label3.Text = "Title"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtCompany
        '
        Me.txtCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.Location = New System.Drawing.Point(248, 81)
        Me.txtCompany.MaxLength = 25
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(152, 21)
        Me.txtCompany.TabIndex = 11
        '
        'cmbBirth
        '
        Me.cmbBirth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBirth.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmbBirth.Location = New System.Drawing.Point(64, 49)
        Me.cmbBirth.Name = "cmbBirth"
        Me.cmbBirth.Size = New System.Drawing.Size(82, 21)
        Me.cmbBirth.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(1, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 13)
        Me.Label13.TabIndex = 497
        Me.Label13.Text = "Birth Date"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(184, 81)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 16)
        Me.Label30.TabIndex = 493
        Me.Label30.Text = "Company"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(1, 81)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 13)
        Me.Label12.TabIndex = 492
        Me.Label12.Text = "Job Title"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbMaritalStatus
        '
        Me.cmbMaritalStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaritalStatus.DropDownWidth = 100
        Me.cmbMaritalStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMaritalStatus.Items.AddRange(New Object() {"-", "Single", "Married", "Divorced", "Widowed"})
        Me.cmbMaritalStatus.Location = New System.Drawing.Point(448, 50)
        Me.cmbMaritalStatus.Name = "cmbMaritalStatus"
        Me.cmbMaritalStatus.Size = New System.Drawing.Size(88, 21)
        Me.cmbMaritalStatus.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(360, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 16)
        Me.Label7.TabIndex = 491
        Me.Label7.Text = "Marital Status"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtJob
        '
        Me.txtJob.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJob.Location = New System.Drawing.Point(64, 81)
        Me.txtJob.MaxLength = 25
        Me.txtJob.Name = "txtJob"
        Me.txtJob.Size = New System.Drawing.Size(112, 21)
        Me.txtJob.TabIndex = 10
        '
        'txtSSN
        '
        Me.txtSSN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSSN.Location = New System.Drawing.Point(440, 81)
        Me.txtSSN.MaxLength = 25
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Size = New System.Drawing.Size(96, 21)
        Me.txtSSN.TabIndex = 12
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(408, 81)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 16)
        Me.Label29.TabIndex = 488
        Me.Label29.Text = "SSN"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(192, 30)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 16)
        Me.Label18.TabIndex = 471
        Me.Label18.Text = "MI"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(224, 30)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 16)
        Me.Label19.TabIndex = 470
        Me.Label19.Text = "Last Name"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(68, 30)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 16)
        Me.Label20.TabIndex = 469
        Me.Label20.Text = "First Name"
        '
        'txtMI
        '
        Me.txtMI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMI.Location = New System.Drawing.Point(192, 8)
        Me.txtMI.Name = "txtMI"
        Me.txtMI.Size = New System.Drawing.Size(24, 21)
        Me.txtMI.TabIndex = 2
        '
        'txtLastName
        '
        Me.txtLastName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(220, 8)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(124, 21)
        Me.txtLastName.TabIndex = 3
        '
        'txtFirstName
        '
        Me.txtFirstName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFirstName.Location = New System.Drawing.Point(64, 8)
        Me.txtFirstName.MaxLength = 25
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(124, 21)
        Me.txtFirstName.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(8, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(39, 13)
        Me.Label21.TabIndex = 465
        Me.Label21.Text = "Name"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(142, 51)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 16)
        Me.Label22.TabIndex = 466
        Me.Label22.Text = "M/F"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'rSex2
        '
        Me.rSex2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rSex2.Location = New System.Drawing.Point(184, 62)
        Me.rSex2.Name = "rSex2"
        Me.rSex2.Size = New System.Drawing.Size(32, 16)
        Me.rSex2.TabIndex = 6
        Me.rSex2.Text = "F"
        '
        'rSex1
        '
        Me.rSex1.Checked = True
        Me.rSex1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rSex1.Location = New System.Drawing.Point(184, 45)
        Me.rSex1.Name = "rSex1"
        Me.rSex1.Size = New System.Drawing.Size(32, 16)
        Me.rSex1.TabIndex = 5
        Me.rSex1.TabStop = True
        Me.rSex1.Text = "M"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pb)
        Me.TabPage2.Controls.Add(Me.txtCurrencyBallance)
        Me.TabPage2.Controls.Add(Me.cmbCurrencyBallance)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.txtTotalCurrencyDonation)
        Me.TabPage2.Controls.Add(Me.cmbCurrencyDonation)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.txtTotalCurrencyPledge)
        Me.TabPage2.Controls.Add(Me.cmbCurrencyPledge)
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.TabPage2.Controls.Add(Me.lvDonation)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.lvPledges)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(544, 363)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Pledges & Donations"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'pb
        '
        Me.pb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pb.InitialImage = CType(resources.GetObject("pb.InitialImage"), System.Drawing.Image)
        Me.pb.Location = New System.Drawing.Point(191, 335)
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(350, 1)
        Me.pb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb.TabIndex = 544
        Me.pb.TabStop = False
        '
        'txtCurrencyBallance
        '
        Me.txtCurrencyBallance.BackColor = System.Drawing.Color.White
        Me.txtCurrencyBallance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrencyBallance.Location = New System.Drawing.Point(362, 338)
        Me.txtCurrencyBallance.MaxLength = 25
        Me.txtCurrencyBallance.Name = "txtCurrencyBallance"
        Me.txtCurrencyBallance.ReadOnly = True
        Me.txtCurrencyBallance.Size = New System.Drawing.Size(85, 21)
        Me.txtCurrencyBallance.TabIndex = 543
        Me.txtCurrencyBallance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbCurrencyBallance
        '
        Me.cmbCurrencyBallance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrencyBallance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCurrencyBallance.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbCurrencyBallance.Location = New System.Drawing.Point(453, 338)
        Me.cmbCurrencyBallance.Name = "cmbCurrencyBallance"
        Me.cmbCurrencyBallance.Size = New System.Drawing.Size(88, 21)
        Me.cmbCurrencyBallance.TabIndex = 541
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(199, 341)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(157, 13)
        Me.Label40.TabIndex = 542
        Me.Label40.Text = "Total Ballance by Currency"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalCurrencyDonation
        '
        Me.txtTotalCurrencyDonation.BackColor = System.Drawing.Color.White
        Me.txtTotalCurrencyDonation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalCurrencyDonation.Location = New System.Drawing.Point(362, 311)
        Me.txtTotalCurrencyDonation.MaxLength = 25
        Me.txtTotalCurrencyDonation.Name = "txtTotalCurrencyDonation"
        Me.txtTotalCurrencyDonation.ReadOnly = True
        Me.txtTotalCurrencyDonation.Size = New System.Drawing.Size(85, 21)
        Me.txtTotalCurrencyDonation.TabIndex = 540
        Me.txtTotalCurrencyDonation.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbCurrencyDonation
        '
        Me.cmbCurrencyDonation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrencyDonation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCurrencyDonation.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbCurrencyDonation.Location = New System.Drawing.Point(453, 311)
        Me.cmbCurrencyDonation.Name = "cmbCurrencyDonation"
        Me.cmbCurrencyDonation.Size = New System.Drawing.Size(88, 21)
        Me.cmbCurrencyDonation.TabIndex = 538
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(249, 314)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(107, 13)
        Me.Label39.TabIndex = 539
        Me.Label39.Text = "Total by Currency"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalCurrencyPledge
        '
        Me.txtTotalCurrencyPledge.BackColor = System.Drawing.Color.White
        Me.txtTotalCurrencyPledge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalCurrencyPledge.Location = New System.Drawing.Point(362, 140)
        Me.txtTotalCurrencyPledge.MaxLength = 25
        Me.txtTotalCurrencyPledge.Name = "txtTotalCurrencyPledge"
        Me.txtTotalCurrencyPledge.ReadOnly = True
        Me.txtTotalCurrencyPledge.Size = New System.Drawing.Size(85, 21)
        Me.txtTotalCurrencyPledge.TabIndex = 537
        Me.txtTotalCurrencyPledge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbCurrencyPledge
        '
        Me.cmbCurrencyPledge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrencyPledge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCurrencyPledge.Items.AddRange(New Object() {"All", "-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbCurrencyPledge.Location = New System.Drawing.Point(453, 140)
        Me.cmbCurrencyPledge.Name = "cmbCurrencyPledge"
        Me.cmbCurrencyPledge.Size = New System.Drawing.Size(88, 21)
        Me.cmbCurrencyPledge.TabIndex = 535
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(249, 143)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(107, 13)
        Me.Label38.TabIndex = 536
        Me.Label38.Text = "Total by Currency"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvDonation
        '
        Me.lvDonation.AllowColumnReorder = True
        Me.lvDonation.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.lvDonation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvDonation.FullRowSelect = True
        Me.lvDonation.GridLines = True
        Me.lvDonation.Location = New System.Drawing.Point(5, 169)
        Me.lvDonation.MultiSelect = False
        Me.lvDonation.Name = "lvDonation"
        Me.lvDonation.Size = New System.Drawing.Size(536, 136)
        Me.lvDonation.TabIndex = 511
        Me.lvDonation.UseCompatibleStateImageBehavior = False
        Me.lvDonation.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Donor"
        Me.ColumnHeader6.Width = 130
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Campaign"
        Me.ColumnHeader8.Width = 125
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Value"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader9.Width = 50
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Currency"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Date"
        Me.ColumnHeader11.Width = 70
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Status"
        Me.ColumnHeader12.Width = 71
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 148)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 510
        Me.Label2.Text = "Donations"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 509
        Me.Label4.Text = "Pledges"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lvPledges
        '
        Me.lvPledges.AllowColumnReorder = True
        Me.lvPledges.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader7})
        Me.lvPledges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvPledges.FullRowSelect = True
        Me.lvPledges.GridLines = True
        Me.lvPledges.Location = New System.Drawing.Point(5, 25)
        Me.lvPledges.MultiSelect = False
        Me.lvPledges.Name = "lvPledges"
        Me.lvPledges.Size = New System.Drawing.Size(536, 109)
        Me.lvPledges.TabIndex = 336
        Me.lvPledges.UseCompatibleStateImageBehavior = False
        Me.lvPledges.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Donor"
        Me.ColumnHeader1.Width = 130
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Campaign"
        Me.ColumnHeader2.Width = 125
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
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Date"
        Me.ColumnHeader5.Width = 70
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Status"
        Me.ColumnHeader7.Width = 71
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.chkShowActiveChecks)
        Me.TabPage4.Controls.Add(Me.chkShowActiveCC)
        Me.TabPage4.Controls.Add(Me.cmdDeleteCheck)
        Me.TabPage4.Controls.Add(Me.cmdNewCheck)
        Me.TabPage4.Controls.Add(Me.cmdDeleteCreditCard)
        Me.TabPage4.Controls.Add(Me.cmdNewCreditCard)
        Me.TabPage4.Controls.Add(Me.lvChecks)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.lvCreditCards)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(544, 363)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Tenders"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'chkShowActiveChecks
        '
        Me.chkShowActiveChecks.AutoSize = True
        Me.chkShowActiveChecks.Checked = True
        Me.chkShowActiveChecks.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowActiveChecks.Location = New System.Drawing.Point(153, 341)
        Me.chkShowActiveChecks.Name = "chkShowActiveChecks"
        Me.chkShowActiveChecks.Size = New System.Drawing.Size(125, 17)
        Me.chkShowActiveChecks.TabIndex = 542
        Me.chkShowActiveChecks.Text = "Show Active Checks"
        '
        'chkShowActiveCC
        '
        Me.chkShowActiveCC.AutoSize = True
        Me.chkShowActiveCC.Checked = True
        Me.chkShowActiveCC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowActiveCC.Location = New System.Drawing.Point(153, 143)
        Me.chkShowActiveCC.Name = "chkShowActiveCC"
        Me.chkShowActiveCC.Size = New System.Drawing.Size(146, 17)
        Me.chkShowActiveCC.TabIndex = 541
        Me.chkShowActiveCC.Text = "Show Active Credit Cards"
        '
        'cmdDeleteCheck
        '
        Me.cmdDeleteCheck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDeleteCheck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteCheck.Location = New System.Drawing.Point(305, 337)
        Me.cmdDeleteCheck.Name = "cmdDeleteCheck"
        Me.cmdDeleteCheck.Size = New System.Drawing.Size(115, 23)
        Me.cmdDeleteCheck.TabIndex = 519
        Me.cmdDeleteCheck.Text = "Delete Check"
        '
        'cmdNewCheck
        '
        Me.cmdNewCheck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdNewCheck.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewCheck.Location = New System.Drawing.Point(426, 337)
        Me.cmdNewCheck.Name = "cmdNewCheck"
        Me.cmdNewCheck.Size = New System.Drawing.Size(115, 23)
        Me.cmdNewCheck.TabIndex = 518
        Me.cmdNewCheck.Text = "New Check"
        '
        'cmdDeleteCreditCard
        '
        Me.cmdDeleteCreditCard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDeleteCreditCard.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteCreditCard.Location = New System.Drawing.Point(305, 140)
        Me.cmdDeleteCreditCard.Name = "cmdDeleteCreditCard"
        Me.cmdDeleteCreditCard.Size = New System.Drawing.Size(115, 23)
        Me.cmdDeleteCreditCard.TabIndex = 517
        Me.cmdDeleteCreditCard.Text = "Delete Credit Card"
        '
        'cmdNewCreditCard
        '
        Me.cmdNewCreditCard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdNewCreditCard.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewCreditCard.Location = New System.Drawing.Point(426, 140)
        Me.cmdNewCreditCard.Name = "cmdNewCreditCard"
        Me.cmdNewCreditCard.Size = New System.Drawing.Size(115, 23)
        Me.cmdNewCreditCard.TabIndex = 516
        Me.cmdNewCreditCard.Text = "New Credit Card"
        '
        'lvChecks
        '
        Me.lvChecks.AllowColumnReorder = True
        Me.lvChecks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18})
        Me.lvChecks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvChecks.FullRowSelect = True
        Me.lvChecks.GridLines = True
        Me.lvChecks.Location = New System.Drawing.Point(5, 178)
        Me.lvChecks.MultiSelect = False
        Me.lvChecks.Name = "lvChecks"
        Me.lvChecks.Size = New System.Drawing.Size(536, 157)
        Me.lvChecks.TabIndex = 515
        Me.lvChecks.UseCompatibleStateImageBehavior = False
        Me.lvChecks.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Name"
        Me.ColumnHeader13.Width = 130
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Number"
        Me.ColumnHeader14.Width = 120
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Value"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader15.Width = 55
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Currency"
        Me.ColumnHeader16.Width = 75
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Date"
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader17.Width = 70
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Used"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(3, 160)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(47, 13)
        Me.Label24.TabIndex = 514
        Me.Label24.Text = "Checks"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 6)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 13)
        Me.Label25.TabIndex = 513
        Me.Label25.Text = "Credit Cards"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lvCreditCards
        '
        Me.lvCreditCards.AllowColumnReorder = True
        Me.lvCreditCards.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader22, Me.ColumnHeader21, Me.ColumnHeader25})
        Me.lvCreditCards.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvCreditCards.FullRowSelect = True
        Me.lvCreditCards.GridLines = True
        Me.lvCreditCards.Location = New System.Drawing.Point(5, 25)
        Me.lvCreditCards.MultiSelect = False
        Me.lvCreditCards.Name = "lvCreditCards"
        Me.lvCreditCards.Size = New System.Drawing.Size(536, 109)
        Me.lvCreditCards.TabIndex = 512
        Me.lvCreditCards.UseCompatibleStateImageBehavior = False
        Me.lvCreditCards.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Holder's Name"
        Me.ColumnHeader19.Width = 130
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Credit Card Number"
        Me.ColumnHeader20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader20.Width = 120
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Exp Date"
        Me.ColumnHeader22.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader22.Width = 70
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "CCV"
        Me.ColumnHeader21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader21.Width = 40
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Credit Card Type"
        Me.ColumnHeader25.Width = 150
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.cmdDeleteCommunication)
        Me.TabPage3.Controls.Add(Me.cmdNewCommunication)
        Me.TabPage3.Controls.Add(Me.lvCommunications)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(544, 363)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Communications"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'cmdDeleteCommunication
        '
        Me.cmdDeleteCommunication.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDeleteCommunication.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteCommunication.Location = New System.Drawing.Point(299, 337)
        Me.cmdDeleteCommunication.Name = "cmdDeleteCommunication"
        Me.cmdDeleteCommunication.Size = New System.Drawing.Size(118, 23)
        Me.cmdDeleteCommunication.TabIndex = 519
        Me.cmdDeleteCommunication.Text = "Delete Communication"
        '
        'cmdNewCommunication
        '
        Me.cmdNewCommunication.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdNewCommunication.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewCommunication.Location = New System.Drawing.Point(423, 337)
        Me.cmdNewCommunication.Name = "cmdNewCommunication"
        Me.cmdNewCommunication.Size = New System.Drawing.Size(118, 23)
        Me.cmdNewCommunication.TabIndex = 518
        Me.cmdNewCommunication.Text = "New Communication"
        '
        'lvCommunications
        '
        Me.lvCommunications.AllowColumnReorder = True
        Me.lvCommunications.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader60, Me.ColumnHeader38})
        Me.lvCommunications.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvCommunications.FullRowSelect = True
        Me.lvCommunications.GridLines = True
        Me.lvCommunications.Location = New System.Drawing.Point(5, 6)
        Me.lvCommunications.MultiSelect = False
        Me.lvCommunications.Name = "lvCommunications"
        Me.lvCommunications.Size = New System.Drawing.Size(536, 325)
        Me.lvCommunications.TabIndex = 513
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
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.cmdSetOccasions)
        Me.TabPage5.Controls.Add(Me.cmdDeleteOccasion)
        Me.TabPage5.Controls.Add(Me.cmdNewOccasion)
        Me.TabPage5.Controls.Add(Me.lvOccasions)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(544, 363)
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "Occasions"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'cmdSetOccasions
        '
        Me.cmdSetOccasions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSetOccasions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetOccasions.Location = New System.Drawing.Point(175, 337)
        Me.cmdSetOccasions.Name = "cmdSetOccasions"
        Me.cmdSetOccasions.Size = New System.Drawing.Size(118, 23)
        Me.cmdSetOccasions.TabIndex = 523
        Me.cmdSetOccasions.Text = "Set Occasions"
        '
        'cmdDeleteOccasion
        '
        Me.cmdDeleteOccasion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDeleteOccasion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteOccasion.Location = New System.Drawing.Point(298, 337)
        Me.cmdDeleteOccasion.Name = "cmdDeleteOccasion"
        Me.cmdDeleteOccasion.Size = New System.Drawing.Size(118, 23)
        Me.cmdDeleteOccasion.TabIndex = 522
        Me.cmdDeleteOccasion.Text = "Delete Occasion"
        '
        'cmdNewOccasion
        '
        Me.cmdNewOccasion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdNewOccasion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewOccasion.Location = New System.Drawing.Point(422, 337)
        Me.cmdNewOccasion.Name = "cmdNewOccasion"
        Me.cmdNewOccasion.Size = New System.Drawing.Size(118, 23)
        Me.cmdNewOccasion.TabIndex = 521
        Me.cmdNewOccasion.Text = "New Occasion"
        '
        'lvOccasions
        '
        Me.lvOccasions.AllowColumnReorder = True
        Me.lvOccasions.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader39, Me.ColumnHeader40, Me.ColumnHeader41, Me.ColumnHeader42})
        Me.lvOccasions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvOccasions.FullRowSelect = True
        Me.lvOccasions.GridLines = True
        Me.lvOccasions.Location = New System.Drawing.Point(4, 6)
        Me.lvOccasions.MultiSelect = False
        Me.lvOccasions.Name = "lvOccasions"
        Me.lvOccasions.Size = New System.Drawing.Size(536, 325)
        Me.lvOccasions.TabIndex = 520
        Me.lvOccasions.UseCompatibleStateImageBehavior = False
        Me.lvOccasions.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader39
        '
        Me.ColumnHeader39.Text = "Date"
        Me.ColumnHeader39.Width = 70
        '
        'ColumnHeader40
        '
        Me.ColumnHeader40.Text = "Type"
        '
        'ColumnHeader41
        '
        Me.ColumnHeader41.Text = "Added by"
        Me.ColumnHeader41.Width = 80
        '
        'ColumnHeader42
        '
        Me.ColumnHeader42.Text = "Details"
        Me.ColumnHeader42.Width = 298
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.lvFamilyRelations)
        Me.TabPage6.Controls.Add(Me.cmdSetRelations)
        Me.TabPage6.Controls.Add(Me.cmdDeleteRelation)
        Me.TabPage6.Controls.Add(Me.cmdNewRelation)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(544, 363)
        Me.TabPage6.TabIndex = 6
        Me.TabPage6.Text = "Family"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'lvFamilyRelations
        '
        Me.lvFamilyRelations.AllowColumnReorder = True
        Me.lvFamilyRelations.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader58, Me.ColumnHeader59, Me.ColumnHeader43, Me.ColumnHeader44, Me.ColumnHeader45, Me.ColumnHeader46, Me.ColumnHeader47, Me.ColumnHeader48, Me.ColumnHeader49, Me.ColumnHeader50, Me.ColumnHeader51, Me.ColumnHeader52, Me.ColumnHeader53, Me.ColumnHeader54, Me.ColumnHeader55, Me.ColumnHeader56, Me.ColumnHeader57})
        Me.lvFamilyRelations.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvFamilyRelations.FullRowSelect = True
        Me.lvFamilyRelations.GridLines = True
        Me.lvFamilyRelations.Location = New System.Drawing.Point(4, 6)
        Me.lvFamilyRelations.MultiSelect = False
        Me.lvFamilyRelations.Name = "lvFamilyRelations"
        Me.lvFamilyRelations.Size = New System.Drawing.Size(536, 325)
        Me.lvFamilyRelations.TabIndex = 527
        Me.lvFamilyRelations.UseCompatibleStateImageBehavior = False
        Me.lvFamilyRelations.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader58
        '
        Me.ColumnHeader58.Text = "Relation"
        '
        'ColumnHeader59
        '
        Me.ColumnHeader59.Text = "Donor"
        Me.ColumnHeader59.Width = 52
        '
        'ColumnHeader43
        '
        Me.ColumnHeader43.Text = "First Name"
        Me.ColumnHeader43.Width = 125
        '
        'ColumnHeader44
        '
        Me.ColumnHeader44.Text = "Last Name"
        Me.ColumnHeader44.Width = 125
        '
        'ColumnHeader45
        '
        Me.ColumnHeader45.Text = "Type"
        Me.ColumnHeader45.Width = 75
        '
        'ColumnHeader46
        '
        Me.ColumnHeader46.Text = "M/F"
        Me.ColumnHeader46.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader46.Width = 35
        '
        'ColumnHeader47
        '
        Me.ColumnHeader47.Text = "Company"
        Me.ColumnHeader47.Width = 100
        '
        'ColumnHeader48
        '
        Me.ColumnHeader48.Text = "Email"
        Me.ColumnHeader48.Width = 140
        '
        'ColumnHeader49
        '
        Me.ColumnHeader49.Text = "Phone Home"
        Me.ColumnHeader49.Width = 90
        '
        'ColumnHeader50
        '
        Me.ColumnHeader50.Text = "Phone Work"
        Me.ColumnHeader50.Width = 90
        '
        'ColumnHeader51
        '
        Me.ColumnHeader51.Text = "Phone Mobile"
        Me.ColumnHeader51.Width = 90
        '
        'ColumnHeader52
        '
        Me.ColumnHeader52.Text = "Address 1"
        Me.ColumnHeader52.Width = 100
        '
        'ColumnHeader53
        '
        Me.ColumnHeader53.Text = "Address 2"
        Me.ColumnHeader53.Width = 100
        '
        'ColumnHeader54
        '
        Me.ColumnHeader54.Text = "City"
        Me.ColumnHeader54.Width = 70
        '
        'ColumnHeader55
        '
        Me.ColumnHeader55.Text = "State"
        Me.ColumnHeader55.Width = 70
        '
        'ColumnHeader56
        '
        Me.ColumnHeader56.Text = "Zip"
        Me.ColumnHeader56.Width = 50
        '
        'ColumnHeader57
        '
        Me.ColumnHeader57.Text = "Country"
        Me.ColumnHeader57.Width = 70
        '
        'cmdSetRelations
        '
        Me.cmdSetRelations.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSetRelations.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetRelations.Location = New System.Drawing.Point(175, 337)
        Me.cmdSetRelations.Name = "cmdSetRelations"
        Me.cmdSetRelations.Size = New System.Drawing.Size(118, 23)
        Me.cmdSetRelations.TabIndex = 526
        Me.cmdSetRelations.Text = "Set Relations"
        '
        'cmdDeleteRelation
        '
        Me.cmdDeleteRelation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDeleteRelation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteRelation.Location = New System.Drawing.Point(298, 337)
        Me.cmdDeleteRelation.Name = "cmdDeleteRelation"
        Me.cmdDeleteRelation.Size = New System.Drawing.Size(118, 23)
        Me.cmdDeleteRelation.TabIndex = 525
        Me.cmdDeleteRelation.Text = "Delete Relation"
        '
        'cmdNewRelation
        '
        Me.cmdNewRelation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdNewRelation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewRelation.Location = New System.Drawing.Point(422, 337)
        Me.cmdNewRelation.Name = "cmdNewRelation"
        Me.cmdNewRelation.Size = New System.Drawing.Size(118, 23)
        Me.cmdNewRelation.TabIndex = 524
        Me.cmdNewRelation.Text = "New Relation"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.cbGroups)
        Me.TabPage7.Controls.Add(Me.lvGroups)
        Me.TabPage7.Controls.Add(Me.cmdSetGroups)
        Me.TabPage7.Controls.Add(Me.cmdDeleteMembership)
        Me.TabPage7.Controls.Add(Me.cmdAddMembership)
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(544, 363)
        Me.TabPage7.TabIndex = 7
        Me.TabPage7.Text = "Groups"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'cbGroups
        '
        Me.cbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGroups.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbGroups.Items.AddRange(New Object() {"-", "Mr.", "Mrs.", "Ms.", "Miss"})
        Me.cbGroups.Location = New System.Drawing.Point(284, 339)
        Me.cbGroups.Name = "cbGroups"
        Me.cbGroups.Size = New System.Drawing.Size(132, 21)
        Me.cbGroups.TabIndex = 532
        '
        'lvGroups
        '
        Me.lvGroups.AllowColumnReorder = True
        Me.lvGroups.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader61, Me.ColumnHeader62})
        Me.lvGroups.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvGroups.FullRowSelect = True
        Me.lvGroups.GridLines = True
        Me.lvGroups.Location = New System.Drawing.Point(4, 6)
        Me.lvGroups.MultiSelect = False
        Me.lvGroups.Name = "lvGroups"
        Me.lvGroups.Size = New System.Drawing.Size(536, 325)
        Me.lvGroups.TabIndex = 531
        Me.lvGroups.UseCompatibleStateImageBehavior = False
        Me.lvGroups.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader61
        '
        Me.ColumnHeader61.Text = "Group Name"
        Me.ColumnHeader61.Width = 107
        '
        'ColumnHeader62
        '
        Me.ColumnHeader62.Text = "Group Details"
        Me.ColumnHeader62.Width = 400
        '
        'cmdSetGroups
        '
        Me.cmdSetGroups.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSetGroups.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetGroups.Location = New System.Drawing.Point(4, 337)
        Me.cmdSetGroups.Name = "cmdSetGroups"
        Me.cmdSetGroups.Size = New System.Drawing.Size(118, 23)
        Me.cmdSetGroups.TabIndex = 530
        Me.cmdSetGroups.Text = "Set Groups"
        '
        'cmdDeleteMembership
        '
        Me.cmdDeleteMembership.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDeleteMembership.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteMembership.Location = New System.Drawing.Point(127, 337)
        Me.cmdDeleteMembership.Name = "cmdDeleteMembership"
        Me.cmdDeleteMembership.Size = New System.Drawing.Size(118, 23)
        Me.cmdDeleteMembership.TabIndex = 529
        Me.cmdDeleteMembership.Text = "Delete Membership"
        '
        'cmdAddMembership
        '
        Me.cmdAddMembership.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdAddMembership.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddMembership.Location = New System.Drawing.Point(422, 337)
        Me.cmdAddMembership.Name = "cmdAddMembership"
        Me.cmdAddMembership.Size = New System.Drawing.Size(118, 23)
        Me.cmdAddMembership.TabIndex = 528
        Me.cmdAddMembership.Text = "Add Membership"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.lvAddresses)
        Me.TabPage8.Controls.Add(Me.cmdDeleteAddress)
        Me.TabPage8.Controls.Add(Me.cmdNewAddress)
        Me.TabPage8.Location = New System.Drawing.Point(4, 24)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(544, 363)
        Me.TabPage8.TabIndex = 8
        Me.TabPage8.Text = "Addresses"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'lvAddresses
        '
        Me.lvAddresses.AllowColumnReorder = True
        Me.lvAddresses.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader63, Me.ColumnHeader71, Me.ColumnHeader70, Me.ColumnHeader74, Me.ColumnHeader75, Me.ColumnHeader76, Me.ColumnHeader77, Me.ColumnHeader78, Me.ColumnHeader79})
        Me.lvAddresses.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvAddresses.FullRowSelect = True
        Me.lvAddresses.GridLines = True
        Me.lvAddresses.Location = New System.Drawing.Point(4, 6)
        Me.lvAddresses.MultiSelect = False
        Me.lvAddresses.Name = "lvAddresses"
        Me.lvAddresses.Size = New System.Drawing.Size(536, 325)
        Me.lvAddresses.TabIndex = 530
        Me.lvAddresses.UseCompatibleStateImageBehavior = False
        Me.lvAddresses.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader63
        '
        Me.ColumnHeader63.Text = "Details"
        Me.ColumnHeader63.Width = 150
        '
        'ColumnHeader71
        '
        Me.ColumnHeader71.Text = "Phone"
        Me.ColumnHeader71.Width = 90
        '
        'ColumnHeader70
        '
        Me.ColumnHeader70.Text = "Email"
        Me.ColumnHeader70.Width = 90
        '
        'ColumnHeader74
        '
        Me.ColumnHeader74.Text = "Address 1"
        Me.ColumnHeader74.Width = 120
        '
        'ColumnHeader75
        '
        Me.ColumnHeader75.Text = "Address 2"
        Me.ColumnHeader75.Width = 120
        '
        'ColumnHeader76
        '
        Me.ColumnHeader76.Text = "City"
        Me.ColumnHeader76.Width = 70
        '
        'ColumnHeader77
        '
        Me.ColumnHeader77.Text = "State"
        Me.ColumnHeader77.Width = 50
        '
        'ColumnHeader78
        '
        Me.ColumnHeader78.Text = "Zip"
        Me.ColumnHeader78.Width = 70
        '
        'ColumnHeader79
        '
        Me.ColumnHeader79.Text = "Country"
        Me.ColumnHeader79.Width = 70
        '
        'cmdDeleteAddress
        '
        Me.cmdDeleteAddress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdDeleteAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteAddress.Location = New System.Drawing.Point(298, 337)
        Me.cmdDeleteAddress.Name = "cmdDeleteAddress"
        Me.cmdDeleteAddress.Size = New System.Drawing.Size(118, 23)
        Me.cmdDeleteAddress.TabIndex = 529
        Me.cmdDeleteAddress.Text = "Delete Address"
        '
        'cmdNewAddress
        '
        Me.cmdNewAddress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdNewAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNewAddress.Location = New System.Drawing.Point(422, 337)
        Me.cmdNewAddress.Name = "cmdNewAddress"
        Me.cmdNewAddress.Size = New System.Drawing.Size(118, 23)
        Me.cmdNewAddress.TabIndex = 528
        Me.cmdNewAddress.Text = "New Address"
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(310, 443)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 23)
        Me.Button5.TabIndex = 332
        Me.Button5.Text = "Cancel"
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(374, 443)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 23)
        Me.Button4.TabIndex = 331
        Me.Button4.Text = "Delete"
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(438, 443)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 23)
        Me.Button3.TabIndex = 330
        Me.Button3.Text = "Update"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(500, 443)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 23)
        Me.Button1.TabIndex = 329
        Me.Button1.Text = "Close"
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(426, 138)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(115, 23)
        Me.Button7.TabIndex = 516
        Me.Button7.Text = "New Credit Card"
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(305, 138)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(115, 23)
        Me.Button8.TabIndex = 517
        Me.Button8.Text = "Delete Credit Card"
        '
        'ListView2
        '
        Me.ListView2.AllowColumnReorder = True
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29})
        Me.ListView2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.Location = New System.Drawing.Point(3, 178)
        Me.ListView2.MultiSelect = False
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(536, 146)
        Me.ListView2.TabIndex = 515
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Donor"
        Me.ColumnHeader23.Width = 140
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Campaign"
        Me.ColumnHeader24.Width = 135
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Value"
        Me.ColumnHeader26.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader26.Width = 50
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Currency"
        Me.ColumnHeader27.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "Date"
        Me.ColumnHeader28.Width = 70
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "Status"
        Me.ColumnHeader29.Width = 53
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(3, 162)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(47, 13)
        Me.Label31.TabIndex = 514
        Me.Label31.Text = "Checks"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(3, 4)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(76, 13)
        Me.Label33.TabIndex = 513
        Me.Label33.Text = "Credit Cards"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ListView3
        '
        Me.ListView3.AllowColumnReorder = True
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader34})
        Me.ListView3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView3.FullRowSelect = True
        Me.ListView3.GridLines = True
        Me.ListView3.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem2})
        Me.ListView3.Location = New System.Drawing.Point(5, 23)
        Me.ListView3.MultiSelect = False
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(536, 109)
        Me.ListView3.TabIndex = 512
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "Holder's Name"
        Me.ColumnHeader30.Width = 130
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "Credit Card Number"
        Me.ColumnHeader31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader31.Width = 120
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "Exp Date"
        Me.ColumnHeader32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader32.Width = 70
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "CCV"
        Me.ColumnHeader33.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader33.Width = 40
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "Billing Address"
        Me.ColumnHeader34.Width = 150
        '
        'cmdAddPledge
        '
        Me.cmdAddPledge.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdAddPledge.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddPledge.Location = New System.Drawing.Point(8, 443)
        Me.cmdAddPledge.Name = "cmdAddPledge"
        Me.cmdAddPledge.Size = New System.Drawing.Size(80, 23)
        Me.cmdAddPledge.TabIndex = 334
        Me.cmdAddPledge.Text = "Add Pledge"
        '
        'cmdAddDonation
        '
        Me.cmdAddDonation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdAddDonation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddDonation.Location = New System.Drawing.Point(94, 443)
        Me.cmdAddDonation.Name = "cmdAddDonation"
        Me.cmdAddDonation.Size = New System.Drawing.Size(80, 23)
        Me.cmdAddDonation.TabIndex = 333
        Me.cmdAddDonation.Text = "Add Donation"
        '
        'cms
        '
        Me.cms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WithExistingDonorToolStripMenuItem, Me.WithNewMemberToolStripMenuItem})
        Me.cms.Name = "cms"
        Me.cms.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.cms.ShowImageMargin = False
        Me.cms.ShowItemToolTips = False
        Me.cms.Size = New System.Drawing.Size(152, 48)
        '
        'WithExistingDonorToolStripMenuItem
        '
        Me.WithExistingDonorToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.WithExistingDonorToolStripMenuItem.Name = "WithExistingDonorToolStripMenuItem"
        Me.WithExistingDonorToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.WithExistingDonorToolStripMenuItem.Text = "with existing donor"
        '
        'WithNewMemberToolStripMenuItem
        '
        Me.WithNewMemberToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.WithNewMemberToolStripMenuItem.Name = "WithNewMemberToolStripMenuItem"
        Me.WithNewMemberToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.WithNewMemberToolStripMenuItem.Text = "with new member"
        '
        'frmDonorDetails
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(570, 475)
        Me.Controls.Add(Me.cmdAddPledge)
        Me.Controls.Add(Me.cmdAddDonation)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDonorDetails"
        Me.Text = "Donor Details"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.cms.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents lblHMI As System.Windows.Forms.Label
    Friend WithEvents txtHMI As System.Windows.Forms.TextBox
    Friend WithEvents txtHBirthDate As System.Windows.Forms.TextBox
    Friend WithEvents lblHBirthDate As System.Windows.Forms.Label
    Friend WithEvents lblHNickName As System.Windows.Forms.Label
    Friend WithEvents txtHNickname As System.Windows.Forms.TextBox
    Friend WithEvents lblHLastName As System.Windows.Forms.Label
    Friend WithEvents lblHFirstName As System.Windows.Forms.Label
    Friend WithEvents txtHLastname As System.Windows.Forms.TextBox
    Friend WithEvents txtHFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblHDetails As System.Windows.Forms.Label
    Friend WithEvents txtCID As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents chkDeceased As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoexchange As System.Windows.Forms.CheckBox
    Friend WithEvents chkNomail As System.Windows.Forms.CheckBox
    Friend WithEvents chkNocall As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpecialDonor As System.Windows.Forms.CheckBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMisc As System.Windows.Forms.TextBox
    Friend WithEvents lblModifiedUser As System.Windows.Forms.Label
    Friend WithEvents lblModifiedDate As System.Windows.Forms.Label
    Friend WithEvents lblAddedDate As System.Windows.Forms.Label
    Friend WithEvents lblAddedUser As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPhoneMobile As System.Windows.Forms.TextBox
    Friend WithEvents chkBadAddress As System.Windows.Forms.CheckBox
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneWork As System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneHome As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbTitle As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents cmbBirth As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbMaritalStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtJob As System.Windows.Forms.TextBox
    Friend WithEvents txtSSN As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtMI As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents rSex2 As System.Windows.Forms.RadioButton
    Friend WithEvents rSex1 As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtTotalCurrencyDonation As System.Windows.Forms.TextBox
    Friend WithEvents cmbCurrencyDonation As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtTotalCurrencyPledge As System.Windows.Forms.TextBox
    Friend WithEvents cmbCurrencyPledge As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents lvDonation As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lvPledges As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents ColumnHeader60 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader58 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader59 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader43 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader44 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader45 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader46 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader47 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader48 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader49 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader50 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader51 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader52 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader53 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader54 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader55 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader56 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader57 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdNewRelation As System.Windows.Forms.Button
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents ColumnHeader61 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader62 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdSetGroups As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteMembership As System.Windows.Forms.Button
    Friend WithEvents cmdAddMembership As System.Windows.Forms.Button
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents ColumnHeader71 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader70 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader74 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader75 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader76 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader77 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader78 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader79 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdDeleteAddress As System.Windows.Forms.Button
    Friend WithEvents cmdNewAddress As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents WithExistingDonorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WithNewMemberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
