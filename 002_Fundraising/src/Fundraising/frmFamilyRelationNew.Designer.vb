Namespace fundraising
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFamilyRelationNew
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFamilyRelationNew))
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtNickname = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtMisc = New System.Windows.Forms.TextBox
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
        Me.cmbFamilyRelations = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblDetails = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.cmdSetRelationTypes = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.cmdMakeDonor = New System.Windows.Forms.Button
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
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(356, 75)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 13)
        Me.Label34.TabIndex = 602
        Me.Label34.Text = "Nickname"
        '
        'txtNickname
        '
        Me.txtNickname.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNickname.Location = New System.Drawing.Point(354, 53)
        Me.txtNickname.MaxLength = 25
        Me.txtNickname.Name = "txtNickname"
        Me.txtNickname.Size = New System.Drawing.Size(68, 21)
        Me.txtNickname.TabIndex = 601
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1, 270)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 599
        Me.Label5.Text = "Other info"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtMisc
        '
        Me.txtMisc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMisc.Location = New System.Drawing.Point(65, 270)
        Me.txtMisc.MaxLength = 2000
        Me.txtMisc.Multiline = True
        Me.txtMisc.Name = "txtMisc"
        Me.txtMisc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMisc.Size = New System.Drawing.Size(472, 41)
        Me.txtMisc.TabIndex = 598
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(265, 187)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 16)
        Me.Label9.TabIndex = 589
        Me.Label9.Text = "Mobile"
        '
        'txtPhoneMobile
        '
        Me.txtPhoneMobile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhoneMobile.Location = New System.Drawing.Point(257, 163)
        Me.txtPhoneMobile.MaxLength = 25
        Me.txtPhoneMobile.Name = "txtPhoneMobile"
        Me.txtPhoneMobile.Size = New System.Drawing.Size(92, 21)
        Me.txtPhoneMobile.TabIndex = 569
        '
        'chkBadAddress
        '
        Me.chkBadAddress.Location = New System.Drawing.Point(457, 203)
        Me.chkBadAddress.Name = "chkBadAddress"
        Me.chkBadAddress.Size = New System.Drawing.Size(88, 16)
        Me.chkBadAddress.TabIndex = 573
        Me.chkBadAddress.Text = "Bad Address"
        '
        'txtCountry
        '
        Me.txtCountry.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountry.Location = New System.Drawing.Point(409, 243)
        Me.txtCountry.MaxLength = 50
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(128, 21)
        Me.txtCountry.TabIndex = 577
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(353, 243)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 16)
        Me.Label11.TabIndex = 588
        Me.Label11.Text = "Country"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmail.Location = New System.Drawing.Point(393, 163)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(144, 21)
        Me.txtEmail.TabIndex = 570
        '
        'txtPhoneWork
        '
        Me.txtPhoneWork.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhoneWork.Location = New System.Drawing.Point(161, 163)
        Me.txtPhoneWork.MaxLength = 25
        Me.txtPhoneWork.Name = "txtPhoneWork"
        Me.txtPhoneWork.Size = New System.Drawing.Size(92, 21)
        Me.txtPhoneWork.TabIndex = 568
        '
        'txtPhoneHome
        '
        Me.txtPhoneHome.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhoneHome.Location = New System.Drawing.Point(65, 163)
        Me.txtPhoneHome.MaxLength = 25
        Me.txtPhoneHome.Name = "txtPhoneHome"
        Me.txtPhoneHome.Size = New System.Drawing.Size(92, 21)
        Me.txtPhoneHome.TabIndex = 567
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(353, 163)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 16)
        Me.Label14.TabIndex = 587
        Me.Label14.Text = "Email"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(7, 163)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 13)
        Me.Label15.TabIndex = 586
        Me.Label15.Text = "Phones"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(169, 187)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 16)
        Me.Label16.TabIndex = 585
        Me.Label16.Text = "Work"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(73, 187)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 16)
        Me.Label17.TabIndex = 584
        Me.Label17.Text = "Home"
        '
        'txtState
        '
        Me.txtState.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.Location = New System.Drawing.Point(193, 243)
        Me.txtState.MaxLength = 50
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(60, 21)
        Me.txtState.TabIndex = 575
        '
        'txtZip
        '
        Me.txtZip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZip.Location = New System.Drawing.Point(289, 243)
        Me.txtZip.MaxLength = 5
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(56, 21)
        Me.txtZip.TabIndex = 576
        '
        'txtCity
        '
        Me.txtCity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(65, 243)
        Me.txtCity.MaxLength = 50
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(80, 21)
        Me.txtCity.TabIndex = 574
        '
        'txtAddress2
        '
        Me.txtAddress2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(257, 203)
        Me.txtAddress2.MaxLength = 100
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(192, 21)
        Me.txtAddress2.TabIndex = 572
        '
        'txtAddress1
        '
        Me.txtAddress1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(65, 203)
        Me.txtAddress1.MaxLength = 100
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(188, 21)
        Me.txtAddress1.TabIndex = 571
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(265, 243)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 16)
        Me.Label23.TabIndex = 583
        Me.Label23.Text = "Zip"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(9, 246)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 13)
        Me.Label26.TabIndex = 582
        Me.Label26.Text = "City"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(153, 243)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(40, 16)
        Me.Label27.TabIndex = 581
        Me.Label27.Text = "State"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(2, 206)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 13)
        Me.Label28.TabIndex = 580
        Me.Label28.Text = "Address"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(265, 227)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(112, 16)
        Me.Label35.TabIndex = 579
        Me.Label35.Text = "Address 2"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(73, 227)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 16)
        Me.Label36.TabIndex = 578
        Me.Label36.Text = "Address 1"
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbType.Items.AddRange(New Object() {"-", "Individual", "Corporation", "Organization", "Foundation", "Other"})
        Me.cmbType.Location = New System.Drawing.Point(260, 92)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(100, 21)
        Me.cmbType.TabIndex = 549
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(221, 93)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 16)
        Me.Label8.TabIndex = 566
        Me.Label8.Text = "Type"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbTitle
        '
        Me.cmbTitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTitle.Items.AddRange(New Object() {"-", "Mr.", "Mrs.", "Ms.", "Miss"})
        Me.cmbTitle.Location = New System.Drawing.Point(468, 53)
        Me.cmbTitle.Name = "cmbTitle"
        Me.cmbTitle.Size = New System.Drawing.Size(72, 21)
        Me.cmbTitle.TabIndex = 546
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(430, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 565
        Me.Label3.Text = "Title"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtCompany
        '
        Me.txtCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.Location = New System.Drawing.Point(249, 125)
        Me.txtCompany.MaxLength = 25
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(152, 21)
        Me.txtCompany.TabIndex = 553
        '
        'cmbBirth
        '
        Me.cmbBirth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBirth.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.cmbBirth.Location = New System.Drawing.Point(68, 92)
        Me.cmbBirth.Name = "cmbBirth"
        Me.cmbBirth.Size = New System.Drawing.Size(82, 21)
        Me.cmbBirth.TabIndex = 550
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 93)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 13)
        Me.Label13.TabIndex = 564
        Me.Label13.Text = "Birth Date"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(185, 125)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 16)
        Me.Label30.TabIndex = 563
        Me.Label30.Text = "Company"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(2, 125)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 13)
        Me.Label12.TabIndex = 562
        Me.Label12.Text = "Job Title"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cmbMaritalStatus
        '
        Me.cmbMaritalStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaritalStatus.DropDownWidth = 100
        Me.cmbMaritalStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMaritalStatus.Items.AddRange(New Object() {"-", "Single", "Married", "Divorced", "Widowed"})
        Me.cmbMaritalStatus.Location = New System.Drawing.Point(452, 93)
        Me.cmbMaritalStatus.Name = "cmbMaritalStatus"
        Me.cmbMaritalStatus.Size = New System.Drawing.Size(88, 21)
        Me.cmbMaritalStatus.TabIndex = 551
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(364, 93)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 16)
        Me.Label7.TabIndex = 561
        Me.Label7.Text = "Marital Status"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtJob
        '
        Me.txtJob.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJob.Location = New System.Drawing.Point(65, 125)
        Me.txtJob.MaxLength = 25
        Me.txtJob.Name = "txtJob"
        Me.txtJob.Size = New System.Drawing.Size(112, 21)
        Me.txtJob.TabIndex = 552
        '
        'txtSSN
        '
        Me.txtSSN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSSN.Location = New System.Drawing.Point(441, 125)
        Me.txtSSN.MaxLength = 25
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Size = New System.Drawing.Size(96, 21)
        Me.txtSSN.TabIndex = 554
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(409, 125)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 16)
        Me.Label29.TabIndex = 560
        Me.Label29.Text = "SSN"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(196, 75)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 16)
        Me.Label18.TabIndex = 559
        Me.Label18.Text = "MI"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(228, 75)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 16)
        Me.Label19.TabIndex = 558
        Me.Label19.Text = "Last Name"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(72, 75)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 16)
        Me.Label20.TabIndex = 557
        Me.Label20.Text = "First Name"
        '
        'txtMI
        '
        Me.txtMI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMI.Location = New System.Drawing.Point(196, 53)
        Me.txtMI.Name = "txtMI"
        Me.txtMI.Size = New System.Drawing.Size(24, 21)
        Me.txtMI.TabIndex = 544
        '
        'txtLastName
        '
        Me.txtLastName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(224, 53)
        Me.txtLastName.MaxLength = 25
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(124, 21)
        Me.txtLastName.TabIndex = 545
        '
        'txtFirstName
        '
        Me.txtFirstName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFirstName.Location = New System.Drawing.Point(68, 53)
        Me.txtFirstName.MaxLength = 25
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(124, 21)
        Me.txtFirstName.TabIndex = 543
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(12, 53)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(39, 13)
        Me.Label21.TabIndex = 555
        Me.Label21.Text = "Name"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(147, 94)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 16)
        Me.Label22.TabIndex = 556
        Me.Label22.Text = "M/F"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'rSex2
        '
        Me.rSex2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rSex2.Location = New System.Drawing.Point(188, 106)
        Me.rSex2.Name = "rSex2"
        Me.rSex2.Size = New System.Drawing.Size(32, 16)
        Me.rSex2.TabIndex = 548
        Me.rSex2.Text = "F"
        '
        'rSex1
        '
        Me.rSex1.Checked = True
        Me.rSex1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rSex1.Location = New System.Drawing.Point(188, 90)
        Me.rSex1.Name = "rSex1"
        Me.rSex1.Size = New System.Drawing.Size(32, 16)
        Me.rSex1.TabIndex = 547
        Me.rSex1.TabStop = True
        Me.rSex1.Text = "M"
        '
        'cmbFamilyRelations
        '
        Me.cmbFamilyRelations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFamilyRelations.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFamilyRelations.Items.AddRange(New Object() {"-", "Mr.", "Mrs.", "Ms.", "Miss"})
        Me.cmbFamilyRelations.Location = New System.Drawing.Point(65, 357)
        Me.cmbFamilyRelations.Name = "cmbFamilyRelations"
        Me.cmbFamilyRelations.Size = New System.Drawing.Size(104, 21)
        Me.cmbFamilyRelations.TabIndex = 603
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 360)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 604
        Me.Label1.Text = "Relation"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(485, 384)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 23)
        Me.Button1.TabIndex = 605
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
        Me.Panel1.Size = New System.Drawing.Size(548, 40)
        Me.Panel1.TabIndex = 608
        '
        'lblDetails
        '
        Me.lblDetails.BackColor = System.Drawing.Color.White
        Me.lblDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.Location = New System.Drawing.Point(196, 9)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(315, 22)
        Me.lblDetails.TabIndex = 600
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(3, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(175, 25)
        Me.lblTitle.TabIndex = 99
        Me.lblTitle.Text = "Family Relation"
        '
        'cmdSetRelationTypes
        '
        Me.cmdSetRelationTypes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdSetRelationTypes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetRelationTypes.Location = New System.Drawing.Point(253, 384)
        Me.cmdSetRelationTypes.Name = "cmdSetRelationTypes"
        Me.cmdSetRelationTypes.Size = New System.Drawing.Size(100, 23)
        Me.cmdSetRelationTypes.TabIndex = 609
        Me.cmdSetRelationTypes.Text = "Set Relation Types"
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(360, 384)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(55, 23)
        Me.Button3.TabIndex = 613
        Me.Button3.Text = "Delete"
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(422, 384)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(55, 23)
        Me.Button2.TabIndex = 612
        Me.Button2.Text = "Update"
        '
        'cmdMakeDonor
        '
        Me.cmdMakeDonor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdMakeDonor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMakeDonor.Location = New System.Drawing.Point(8, 384)
        Me.cmdMakeDonor.Name = "cmdMakeDonor"
        Me.cmdMakeDonor.Size = New System.Drawing.Size(100, 23)
        Me.cmdMakeDonor.TabIndex = 614
        Me.cmdMakeDonor.Text = "Make Donor"
        '
        'lblHMI
        '
        Me.lblHMI.BackColor = System.Drawing.Color.Transparent
        Me.lblHMI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHMI.Location = New System.Drawing.Point(193, 338)
        Me.lblHMI.Name = "lblHMI"
        Me.lblHMI.Size = New System.Drawing.Size(24, 16)
        Me.lblHMI.TabIndex = 625
        Me.lblHMI.Text = "MI"
        Me.lblHMI.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtHMI
        '
        Me.txtHMI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHMI.Location = New System.Drawing.Point(193, 316)
        Me.txtHMI.Name = "txtHMI"
        Me.txtHMI.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHMI.Size = New System.Drawing.Size(24, 21)
        Me.txtHMI.TabIndex = 624
        '
        'txtHBirthDate
        '
        Me.txtHBirthDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHBirthDate.Location = New System.Drawing.Point(465, 317)
        Me.txtHBirthDate.MaxLength = 25
        Me.txtHBirthDate.Name = "txtHBirthDate"
        Me.txtHBirthDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHBirthDate.Size = New System.Drawing.Size(72, 21)
        Me.txtHBirthDate.TabIndex = 623
        '
        'lblHBirthDate
        '
        Me.lblHBirthDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHBirthDate.Location = New System.Drawing.Point(427, 311)
        Me.lblHBirthDate.Name = "lblHBirthDate"
        Me.lblHBirthDate.Size = New System.Drawing.Size(42, 30)
        Me.lblHBirthDate.TabIndex = 622
        Me.lblHBirthDate.Text = "Birth Date"
        Me.lblHBirthDate.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblHNickName
        '
        Me.lblHNickName.AutoSize = True
        Me.lblHNickName.BackColor = System.Drawing.Color.Transparent
        Me.lblHNickName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHNickName.Location = New System.Drawing.Point(353, 338)
        Me.lblHNickName.Name = "lblHNickName"
        Me.lblHNickName.Size = New System.Drawing.Size(52, 13)
        Me.lblHNickName.TabIndex = 621
        Me.lblHNickName.Text = "Nickname"
        '
        'txtHNickname
        '
        Me.txtHNickname.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHNickname.Location = New System.Drawing.Point(351, 317)
        Me.txtHNickname.MaxLength = 25
        Me.txtHNickname.Name = "txtHNickname"
        Me.txtHNickname.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHNickname.Size = New System.Drawing.Size(68, 21)
        Me.txtHNickname.TabIndex = 620
        '
        'lblHLastName
        '
        Me.lblHLastName.BackColor = System.Drawing.Color.Transparent
        Me.lblHLastName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHLastName.Location = New System.Drawing.Point(225, 338)
        Me.lblHLastName.Name = "lblHLastName"
        Me.lblHLastName.Size = New System.Drawing.Size(88, 16)
        Me.lblHLastName.TabIndex = 619
        Me.lblHLastName.Text = "Last Name"
        '
        'lblHFirstName
        '
        Me.lblHFirstName.BackColor = System.Drawing.Color.Transparent
        Me.lblHFirstName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHFirstName.Location = New System.Drawing.Point(69, 338)
        Me.lblHFirstName.Name = "lblHFirstName"
        Me.lblHFirstName.Size = New System.Drawing.Size(88, 16)
        Me.lblHFirstName.TabIndex = 618
        Me.lblHFirstName.Text = "First Name"
        '
        'txtHLastname
        '
        Me.txtHLastname.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHLastname.Location = New System.Drawing.Point(221, 317)
        Me.txtHLastname.MaxLength = 25
        Me.txtHLastname.Name = "txtHLastname"
        Me.txtHLastname.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHLastname.Size = New System.Drawing.Size(124, 21)
        Me.txtHLastname.TabIndex = 616
        '
        'txtHFirstName
        '
        Me.txtHFirstName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHFirstName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHFirstName.Location = New System.Drawing.Point(65, 316)
        Me.txtHFirstName.MaxLength = 25
        Me.txtHFirstName.Name = "txtHFirstName"
        Me.txtHFirstName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtHFirstName.Size = New System.Drawing.Size(124, 21)
        Me.txtHFirstName.TabIndex = 615
        '
        'lblHDetails
        '
        Me.lblHDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHDetails.Location = New System.Drawing.Point(9, 308)
        Me.lblHDetails.Name = "lblHDetails"
        Me.lblHDetails.Size = New System.Drawing.Size(50, 35)
        Me.lblHDetails.TabIndex = 617
        Me.lblHDetails.Text = "Hebrew Details"
        Me.lblHDetails.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmFamilyRelationNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(548, 414)
        Me.Controls.Add(Me.lblHMI)
        Me.Controls.Add(Me.txtHMI)
        Me.Controls.Add(Me.txtHBirthDate)
        Me.Controls.Add(Me.lblHBirthDate)
        Me.Controls.Add(Me.lblHNickName)
        Me.Controls.Add(Me.txtHNickname)
        Me.Controls.Add(Me.lblHLastName)
        Me.Controls.Add(Me.lblHFirstName)
        Me.Controls.Add(Me.txtHLastname)
        Me.Controls.Add(Me.txtHFirstName)
        Me.Controls.Add(Me.lblHDetails)
        Me.Controls.Add(Me.cmdMakeDonor)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.cmdSetRelationTypes)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmbFamilyRelations)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtNickname)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtMisc)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtPhoneMobile)
        Me.Controls.Add(Me.chkBadAddress)
        Me.Controls.Add(Me.txtCountry)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtPhoneWork)
        Me.Controls.Add(Me.txtPhoneHome)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.txtZip)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbTitle)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.cmbBirth)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmbMaritalStatus)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtJob)
        Me.Controls.Add(Me.txtSSN)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtMI)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.rSex2)
        Me.Controls.Add(Me.rSex1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmFamilyRelationNew"
        Me.Text = "Add Family Relaion"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtNickname As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMisc As System.Windows.Forms.TextBox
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
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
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
    Friend WithEvents cmbFamilyRelations As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents cmdSetRelationTypes As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmdMakeDonor As System.Windows.Forms.Button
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
End Class
End Namespace
