' Edits one family relation between the donor in DonorID and a family member: it adds the member
' and relation, updates both, deletes both, or turns the member into a donor. Load reads
' FamilyRelationID to choose a mode, and get_cc_details fills SelectedType, SelectedDonor and the
' input boxes from the stored rows. Button2's caption serves as the mode flag: after a successful
' add it becomes "Update", FamilyRelationID is set and the form reloads. The relation type combo
' maps to type ids through iFamilyRelationTypes, and SelectedIndexChanged keeps SelectedType in
' step with it. Callers must set DonorID, and FamilyRelationID when editing, before the form
' loads, because Load reads both.
Namespace fundraising
Public Class frmFamilyRelationNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Zero means a new relation, so Load starts in Add mode. After a successful add it is replaced
    ''' by the id that GetFamilyRelationId returns.
    ''' </summary>
    Public FamilyRelationID As Int16 = 0
    ''' <summary>
    ''' Passed to GetListOfFamilyRelationTypesDrop together with the combo, and read back by combo
    ''' index in cmbFamilyRelations_SelectedIndexChanged, so position i is taken as the type id of
    ''' combo item i.
    ''' </summary>
    Dim iFamilyRelationTypes(10000) As Int16
    Dim iDonors(10000) As Int16
    ''' <summary>
    ''' Type id of the chosen relation. Zero means none has been chosen yet, and Activated then
    ''' refills the list without a selection. It is written as the first relation value on insert
    ''' and update.
    ''' </summary>
    Dim SelectedType As Int16 = 0
    ''' <summary>
    ''' Id of the family member on the other side of the relation, never the donor itself. It stays
    ''' zero until a relation is loaded or a member is inserted, and cmdMakeDonor does nothing while
    ''' it is zero.
    ''' </summary>
    Dim SelectedDonor As Int16 = 0
    ''' <summary>
    ''' Donor whose relations are edited. get_cc_details compares it with member1 to tell which side
    ''' of the stored relation is the family member.
    ''' </summary>
    Public DonorID As Int16

    Private Sub frmFamilyRelationNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With the Hebrew option off, every Hebrew label and box is hidden and txtMisc is set to a
        ' fixed height. The Hebrew text boxes are still read and written on save, so they save as
        ' empty strings.
        If Not optHebrew Then
            txtMisc.Height = 81
            lblHDetails.Visible = False
            txtHFirstName.Visible = False
            lblHFirstName.Visible = False
            txtHMI.Visible = False
            lblHMI.Visible = False
            txtHLastname.Visible = False
            lblHLastName.Visible = False
            txtHNickname.Visible = False
            lblHNickName.Visible = False
            lblHBirthDate.Visible = False
            txtHBirthDate.Visible = False
        End If

        ' -1 is the value this form passes when it has no type to select, as in Activated.
        GetListOfFamilyRelationTypesDrop(cmbFamilyRelations, iFamilyRelationTypes, -1)

        ' Defaults are set before get_cc_details runs, so in edit mode the stored values overwrite
        ' them, and in Add mode they remain as the starting values.
        cmbTitle.Text = "-"
        cmbType.Text = "-"
        cmbBirth.ResetText()
        cmbMaritalStatus.Text = "-"
        rSex1.Checked = True
        rSex2.Checked = False
        chkBadAddress.Checked = False
        ' Button2_Click branches on the caption set here. In Add mode no member row exists yet, so
        ' delete and make-donor stay disabled until the first add succeeds.
        If FamilyRelationID <> 0 Then
            Call get_cc_details()
            Button2.Text = "Update"
            cmdMakeDonor.Enabled = True
        Else
            ' Choosing the first item raises SelectedIndexChanged when the index actually changes,
            ' which sets SelectedType to iFamilyRelationTypes(0).
            cmbFamilyRelations.SelectedIndex = 0
            Button2.Text = "Add"
            Button3.Enabled = False
            cmdMakeDonor.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs whenever the form regains focus, including on return from the types form that
    ''' cmdSetRelationTypes opens without waiting. The list is therefore rebuilt with the current
    ''' SelectedType kept selected, or with -1 when none is chosen.
    ''' </summary>
    Private Sub frmFamilyRelationNew_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If SelectedType <> 0 Then
            GetListOfFamilyRelationTypesDrop(cmbFamilyRelations, iFamilyRelationTypes, SelectedType)
        Else
            GetListOfFamilyRelationTypesDrop(cmbFamilyRelations, iFamilyRelationTypes, -1)
        End If
    End Sub

    ''' <summary>
    ''' Loads the relation row and then the member row into the controls, and sets SelectedType and
    ''' SelectedDonor. If GetFamilyRelationInfo returns False, nothing on the form changes. Only
    ''' Rows(0) of each result is read.
    ''' </summary>
    Private Sub get_cc_details()
        Dim DBMemData As New DataSet()
        If GetFamilyRelationInfo(DBMemData, FamilyRelationID) Then
            SelectedType = DBMemData.Tables(0).Rows(0).Item("idRelationType")
            GetListOfFamilyRelationTypesDrop(cmbFamilyRelations, iFamilyRelationTypes, SelectedType)

            ' A relation stores two members in either order, so the one that is not DonorID is the
            ' family member. With member1=5 and member2=12: DonorID 5 gives SelectedDonor 12, and
            ' DonorID 12 gives 5.
            If DonorID = DBMemData.Tables(0).Rows(0).Item("member1") Then
                SelectedDonor = CShort(DBMemData.Tables(0).Rows(0).Item("member2"))
            Else
                SelectedDonor = CShort(DBMemData.Tables(0).Rows(0).Item("member1"))
            End If
            Me.Text = "Edit Family Relation id: " & DBMemData.Tables(0).Rows(0).Item("idRelation")
            DBMemData.Dispose()

            ' The same DataSet variable is passed again, this time to fetch the member row of
            ' SelectedDonor.
            If GetMemberInfo(DBMemData, SelectedDonor) Then
                'Display the current values in the text boxes.
                txtFirstName.Text = DBMemData.Tables(0).Rows(0).Item("FirstName")
                ' Nullable text columns fall back to an empty string. FirstName and LastName are
                ' assigned without this check.
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("MiddleInitial")) Then
                    txtMI.Text = DBMemData.Tables(0).Rows(0).Item("MiddleInitial")
                Else
                    txtMI.Text = ""
                End If
                txtLastName.Text = DBMemData.Tables(0).Rows(0).Item("LastName")
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("Nickname")) Then
                    txtNickname.Text = DBMemData.Tables(0).Rows(0).Item("Nickname")
                Else
                    txtNickname.Text = ""
                End If
                ' The stored dTitle, dType and dMaritalStatus codes are used directly as combo
                ' indexes, and saving writes SelectedIndex back, so the item order of these combos
                ' is the stored encoding.
                cmbTitle.SelectedIndex = DBMemData.Tables(0).Rows(0).Item("dTitle")

                ' Sex 0 checks rSex1, and any other value checks rSex2. Saving goes back through
                ' SetDonorSex(rSex1.Checked).
                If DBMemData.Tables(0).Rows(0).Item("Sex") = 0 Then
                    rSex1.Checked = True
                    rSex2.Checked = False
                Else
                    rSex1.Checked = False
                    rSex2.Checked = True
                End If

                cmbType.SelectedIndex = DBMemData.Tables(0).Rows(0).Item("dType")
                ' BirthDate goes through CDate to the picker's value.
                cmbBirth.Value = CDate(DBMemData.Tables(0).Rows(0).Item("BirthDate"))
                cmbMaritalStatus.SelectedIndex = DBMemData.Tables(0).Rows(0).Item("dMaritalStatus")
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("JobTitle")) Then
                    txtJob.Text = DBMemData.Tables(0).Rows(0).Item("JobTitle")
                Else
                    txtJob.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("Company")) Then
                    txtCompany.Text = DBMemData.Tables(0).Rows(0).Item("Company")
                Else
                    txtCompany.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("SSN")) Then
                    txtSSN.Text = DBMemData.Tables(0).Rows(0).Item("SSN")
                Else
                    txtSSN.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("PhoneHome")) Then
                    txtPhoneHome.Text = DBMemData.Tables(0).Rows(0).Item("PhoneHome")
                Else
                    txtPhoneHome.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("PhoneWork")) Then
                    txtPhoneWork.Text = DBMemData.Tables(0).Rows(0).Item("PhoneWork")
                Else
                    txtPhoneWork.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("PhoneMobile")) Then
                    txtPhoneMobile.Text = DBMemData.Tables(0).Rows(0).Item("PhoneMobile")
                Else
                    txtPhoneMobile.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("Email")) Then
                    txtEmail.Text = DBMemData.Tables(0).Rows(0).Item("Email")
                Else
                    txtEmail.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("Address1")) Then
                    txtAddress1.Text = DBMemData.Tables(0).Rows(0).Item("Address1")
                Else
                    txtAddress1.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("Address2")) Then
                    txtAddress2.Text = DBMemData.Tables(0).Rows(0).Item("Address2")
                Else
                    txtAddress2.Text = ""
                End If
                ' BadAddress is assigned straight to Checked. Saving stores -CInt(Checked), which
                ' gives 1 or 0.
                chkBadAddress.Checked = DBMemData.Tables(0).Rows(0).Item("BadAddress")
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("City")) Then
                    txtCity.Text = DBMemData.Tables(0).Rows(0).Item("City")
                Else
                    txtCity.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("State")) Then
                    txtState.Text = DBMemData.Tables(0).Rows(0).Item("State")
                Else
                    txtState.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("Zip")) Then
                    txtZip.Text = DBMemData.Tables(0).Rows(0).Item("Zip")
                Else
                    txtZip.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("Country")) Then
                    txtCountry.Text = DBMemData.Tables(0).Rows(0).Item("Country")
                Else
                    txtCountry.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("Misc")) Then
                    txtMisc.Text = DBMemData.Tables(0).Rows(0).Item("Misc")
                Else
                    txtMisc.Text = ""
                End If

                'display hebrew fields
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("HFirstName")) Then
                    txtHFirstName.Text = DBMemData.Tables(0).Rows(0).Item("HFirstName")
                Else
                    txtHFirstName.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("HMI")) Then
                    txtHMI.Text = DBMemData.Tables(0).Rows(0).Item("HMI")
                Else
                    txtHMI.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("HLastName")) Then
                    txtHLastname.Text = DBMemData.Tables(0).Rows(0).Item("HLastName")
                Else
                    txtHLastname.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("HNickName")) Then
                    txtHNickname.Text = DBMemData.Tables(0).Rows(0).Item("HNickName")
                Else
                    txtHNickname.Text = ""
                End If
                If Not IsDBNull(DBMemData.Tables(0).Rows(0).Item("HBirthDate")) Then
                    txtHBirthDate.Text = DBMemData.Tables(0).Rows(0).Item("HBirthDate")
                Else
                    txtHBirthDate.Text = ""
                End If

                GetListOfFamilyRelationTypesDrop(cmbFamilyRelations, iFamilyRelationTypes, SelectedType)
            End If
            DBMemData.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Closes without saving anything.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Button2's caption decides the path. "Add" inserts a member row and then a relation row. Any
    ''' other caption updates the loaded member and relation. Validation failures leave a message in
    ''' lblDetails and write nothing.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Button2.Text = "Add" Then
            'we try to add
            If CheckRelationExists(DonorID, SelectedDonor, 0) Then
                lblDetails.Text = "The relation already exists"
            Else
                'Check for First Name
                If txtFirstName.Text = "" Then
                    lblDetails.Text = "Please enter First Name"
                    Exit Sub
                ElseIf InStr(txtFirstName.Text, "_") Or InStr(txtFirstName.Text, "%") Then
                    lblDetails.Text = "Please enter First Name correctly"
                    Exit Sub
                End If

                'Check for Last Name
                If txtLastName.Text = "" Then
                    lblDetails.Text = "Please enter Last Name"
                    Exit Sub
                ElseIf InStr(txtLastName.Text, "_") Or InStr(txtLastName.Text, "%") Then
                    lblDetails.Text = "Please enter Last Name correctly"
                    Exit Sub
                End If
                ' Thirty slots, 0 to 29, in the order InsertFamilyMember reads them. This layout
                ' puts DonorID at 24 and the Hebrew fields at 25 to 29, unlike the 29-slot update
                ' array.
                Dim valuesMember() As Object
                ReDim valuesMember( _
                                29)
                ' Duplicates are judged by first and last name within this donor only.
                If FamilyMemberExists(txtFirstName.Text, txtLastName.Text, DonorID) Then
                    lblDetails.Text = "The member is already in the database"
                Else
                    valuesMember( _
                        0) = txtFirstName.Text
                    valuesMember( _
                        1) = txtMI.Text
                    valuesMember( _
                        2) = txtLastName.Text
                    valuesMember( _
                        3) = cmbTitle.SelectedIndex
                    valuesMember( _
                        4) = SetDonorSex(rSex1.Checked)
                    valuesMember( _
                        5) = cmbType.SelectedIndex
                    ' The picker's text is parsed back with CDate and re-formatted with
                    ' DateFormat, so the stored text follows that format rather than the screen
                    ' display.
                    valuesMember( _
                        6) = Format(CDate(cmbBirth.Text), DateFormat)
                    valuesMember( _
                        7) = cmbMaritalStatus.SelectedIndex
                    valuesMember( _
                        8) = txtJob.Text
                    valuesMember( _
                        9) = txtCompany.Text
                    valuesMember( _
                        10) = txtSSN.Text
                    valuesMember( _
                        11) = txtPhoneHome.Text
                    valuesMember( _
                        12) = txtPhoneWork.Text
                    valuesMember( _
                        13) = txtPhoneMobile.Text
                    valuesMember( _
                        14) = txtEmail.Text
                    valuesMember( _
                        15) = txtAddress1.Text
                    valuesMember( _
                        16) = txtAddress2.Text
                    ' A checked box is True, which is -1 as an integer, so negating it stores 1;
                    ' unchecked stores 0.
                    valuesMember( _
                        17) = -CInt(chkBadAddress.Checked)
                    valuesMember( _
                        18) = txtCity.Text
                    valuesMember( _
                        19) = txtState.Text
                    valuesMember( _
                        20) = txtZip.Text
                    valuesMember( _
                        21) = txtCountry.Text
                    valuesMember( _
                        22) = txtMisc.Text
                    valuesMember( _
                        23) = txtNickname.Text
                    valuesMember( _
                        24) = DonorID
                    'details for the hebrew names
                    valuesMember( _
                        25) = txtHFirstName.Text
                    valuesMember( _
                        26) = txtHMI.Text
                    valuesMember( _
                        27) = txtHLastname.Text
                    valuesMember( _
                        28) = txtHNickname.Text
                    valuesMember( _
                        29) = txtHBirthDate.Text

                    ' The new member's id is found again by name and DonorID. That lookup relies
                    ' on the FamilyMemberExists check above having rejected a second member with
                    ' the same name for this donor.
                    If InsertFamilyMember(valuesMember) Then
                        'The member is added get the id
                        SelectedDonor = GetFamilyMemberId(txtFirstName.Text, txtLastName.Text, DonorID)
                        'we insert the relation
                        Dim values2(3) As Object
                        ' The relation layout is type id, donor, member, and flag 0 for a
                        ' family-member relation.
                        values2(0) = SelectedType
                        values2(1) = DonorID
                        values2(2) = SelectedDonor
                        values2(3) = 0
                        If InsertFamilyRelation(values2) Then
                            lblDetails.Text = "Family Relation Added"
                            ' The form switches to Update mode, so the next click updates instead
                            ' of inserting again, and delete and make-donor become available.
                            Button2.Text = "Update"
                            Button3.Enabled = True
                            cmdMakeDonor.Enabled = True

                            ' The new relation id is fetched with the same donor, member and flag,
                            ' then the form reloads so SelectedDonor and every field show what was
                            ' stored.
                            FamilyRelationID = GetFamilyRelationId(DonorID, SelectedDonor, 0)
                            get_cc_details()
                        Else
                            lblDetails.Text = "Add Error!"
                        End If
                    Else
                        lblDetails.Text = "Add Error!"
                    End If
                End If
            End If
        Else
            'Check for First Name
            If txtFirstName.Text = "" Then
                lblDetails.Text = "Please enter First Name"
                Exit Sub
            ElseIf InStr(txtFirstName.Text, "_") Or InStr(txtFirstName.Text, "%") Then
                lblDetails.Text = "Please enter First Name correctly"
                Exit Sub
            End If

            'Check for Last Name
            If txtLastName.Text = "" Then
                lblDetails.Text = "Please enter Last Name"
                Exit Sub
            ElseIf InStr(txtLastName.Text, "_") Or InStr(txtLastName.Text, "%") Then
                lblDetails.Text = "Please enter Last Name correctly"
                Exit Sub
            End If

            Dim SelectedMember As Int16 = SelectedDonor
            ' Twenty-nine slots, 0 to 28, with no DonorID slot. The Hebrew fields sit at 24 to 28,
            ' one position lower than in the insert array.
            Dim values(28) As Object
            values( _
                0) = txtFirstName.Text
            values( _
                1) = txtMI.Text
            values( _
                2) = txtLastName.Text
            values( _
                3) = cmbTitle.SelectedIndex
            values( _
                4) = SetDonorSex(rSex1.Checked)
            values( _
                5) = cmbType.SelectedIndex
            values( _
                6) = Format(CDate(cmbBirth.Text), DateFormat)
            values( _
                7) = cmbMaritalStatus.SelectedIndex
            values( _
                8) = txtJob.Text
            values( _
                9) = txtCompany.Text
            values( _
                10) = txtSSN.Text
            values( _
                11) = txtPhoneHome.Text
            values( _
                12) = txtPhoneWork.Text
            values( _
                13) = txtPhoneMobile.Text
            values( _
                14) = txtEmail.Text
            values( _
                15) = txtAddress1.Text
            values( _
                16) = txtAddress2.Text
            values( _
                17) = -CInt(chkBadAddress.Checked)
            values( _
                18) = txtCity.Text
            values( _
                19) = txtState.Text
            values( _
                20) = txtZip.Text
            values( _
                21) = txtCountry.Text
            values( _
                22) = txtMisc.Text
            values( _
                23) = txtNickname.Text

            'hebrew fields
            values( _
                24) = txtHFirstName.Text
            values( _
                25) = txtHMI.Text
            values( _
                26) = txtHLastname.Text
            values( _
                27) = txtHNickname.Text
            values(28) = txtHBirthDate.Text

            ' The relation is rewritten only after the member update succeeds. If
            ' UpdateFamilyMember returns False, lblDetails is left as it was.
            If UpdateFamilyMember(SelectedMember, values) Then

                Dim values2(3) As Object
                values2(0) = SelectedType
                values2(1) = DonorID
                values2(2) = SelectedDonor
                values2(3) = 0

                ' The relation is rewritten with the current SelectedType, so changing the combo
                ' and clicking Update changes the relation type.
                If UpdateFamilyRelation(FamilyRelationID, values2) Then
                    lblDetails.Text = "Family Relation Updated"
                Else
                    lblDetails.Text = "Update Error!"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The relation row is removed first, then the member row. The member delete runs only if the
    ''' relation delete succeeded, and the form closes only when both succeed.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If DeleteFamilyRelation(FamilyRelationID) Then
            If DeleteFamilyMember(SelectedDonor) Then
                Me.Close()
            Else
                lblDetails.Text = "Delete Error!"
            End If
        Else
            lblDetails.Text = "Delete Error!"
        End If
    End Sub

    Private Sub cmbFamilyRelations_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFamilyRelations.SelectedIndexChanged
        ' The combo index is translated into the type id stored at the same position by
        ' GetListOfFamilyRelationTypesDrop.
        SelectedType = iFamilyRelationTypes(cmbFamilyRelations.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Opened with Show, so this form stays usable, and its Activated handler refreshes the type
    ''' list when focus returns.
    ''' </summary>
    Private Sub cmdSetRelationTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetRelationTypes.Click
        Dim fFamilyRelationTypes As New frmFamilyRelationTypes
        fFamilyRelationTypes.Show()
    End Sub

    ''' <summary>
    ''' Turns the loaded family member into a donor. It inserts a donor row from the form fields and
    ''' links it to DonorID with a relation flagged 1, then removes the old relation and member rows
    ''' and closes.
    ''' </summary>
    Private Sub cmdMakeDonor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMakeDonor.Click
        ' Does nothing until a member row exists, meaning after a load or a successful add.
        If SelectedDonor <> 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' Receives the id of the newly inserted donor, not the family member.
            Dim SelectedMember As Int16
            'Check for First Name
            If txtFirstName.Text = "" Then
                lblDetails.Text = "Please enter First Name"
            ElseIf InStr(txtFirstName.Text, "_") Or InStr(txtFirstName.Text, "%") Then
                lblDetails.Text = "Please enter First Name correctly"
                'Check for Last Name
            ElseIf txtLastName.Text = "" Then
                lblDetails.Text = "Please enter Last Name"
            ElseIf InStr(txtLastName.Text, "_") Or InStr(txtLastName.Text, "%") Then
                lblDetails.Text = "Please enter Last Name correctly"
            ElseIf DonorExists(txtFirstName.Text, txtLastName.Text) Then
                lblDetails.Text = "The Donor already exists"
            Else
                ' Forty slots, 0 to 39, in the order InsertDonor reads them. The names, personal
                ' fields and address keep the same positions 0 to 21 as the member arrays.
                Dim valuesDonor(39) As Object
                valuesDonor( _
                    0) = txtFirstName.Text
                valuesDonor( _
                    1) = txtMI.Text
                valuesDonor( _
                    2) = txtLastName.Text
                valuesDonor( _
                    3) = cmbTitle.SelectedIndex
                valuesDonor( _
                    4) = SetDonorSex(rSex1.Checked)
                valuesDonor( _
                    5) = cmbType.SelectedIndex
                valuesDonor( _
                    6) = Format(CDate(cmbBirth.Text), DateFormat)
                valuesDonor( _
                    7) = cmbMaritalStatus.SelectedIndex
                valuesDonor( _
                    8) = txtJob.Text
                valuesDonor( _
                    9) = txtCompany.Text
                valuesDonor( _
                    10) = txtSSN.Text
                valuesDonor( _
                    11) = txtPhoneHome.Text
                valuesDonor( _
                    12) = txtPhoneWork.Text
                valuesDonor( _
                    13) = txtPhoneMobile.Text
                valuesDonor( _
                    14) = txtEmail.Text
                valuesDonor( _
                    15) = txtAddress1.Text
                valuesDonor( _
                    16) = txtAddress2.Text
                valuesDonor( _
                    17) = -CInt(chkBadAddress.Checked)
                valuesDonor( _
                    18) = txtCity.Text
                valuesDonor( _
                    19) = txtState.Text
                valuesDonor( _
                    20) = txtZip.Text
                valuesDonor( _
                    21) = txtCountry.Text
                ' Slots 22 to 25 hold the current time formatted with DateFormat and optUserID,
                ' twice each, alternating.
                valuesDonor( _
                    22) = Format(Date.Now, DateFormat)
                valuesDonor( _
                    23) = optUserID
                valuesDonor( _
                    24) = Format(Date.Now, DateFormat)
                valuesDonor( _
                    25) = optUserID
                valuesDonor( _
                    26) = txtMisc.Text
                ' Slots 27 and 29 to 34 are fixed constants rather than values from the form.
                valuesDonor( _
                    27) = 1
                valuesDonor( _
                    28) = txtNickname.Text
                valuesDonor( _
                    29) = 0
                valuesDonor( _
                    30) = 0
                valuesDonor( _
                    31) = 0
                valuesDonor( _
                    32) = 0
                valuesDonor( _
                    33) = 0
                valuesDonor( _
                    34) = ""

                valuesDonor( _
                    35) = txtHFirstName.Text
                valuesDonor( _
                    36) = txtHMI.Text
                valuesDonor( _
                    37) = txtHLastname.Text
                valuesDonor( _
                    38) = txtHNickname.Text
                valuesDonor( _
                    39) = txtHBirthDate.Text


                ' The new donor's id is looked up by first and last name. This relies on
                ' DonorExists having rejected a matching name above.
                If InsertDonor(valuesDonor) Then
                    'The donor is added get the id
                    SelectedMember = GetDonorId(txtFirstName.Text, txtLastName.Text)
                    'we insert the relation
                    Dim values(3) As Object
                    values(0) = SelectedType
                    values(1) = DonorID
                    values(2) = SelectedMember
                    ' Flag 1 marks this relation as pointing at a donor, where Button2 stores 0
                    ' for family members.
                    values(3) = 1
                    If InsertFamilyRelation(values) Then
                        ' The old relation and member are removed only after the new relation is
                        ' saved. If a delete fails at this point, the new donor and its relation
                        ' already exist alongside the old rows.
                        If DeleteFamilyRelation(FamilyRelationID) Then
                            If DeleteFamilyMember(SelectedDonor) Then
                                Me.Close()
                            Else
                                lblDetails.Text = "Delete Error!"
                            End If
                        Else
                            lblDetails.Text = "Delete Error!"
                        End If
                    Else
                        lblDetails.Text = "Add Error!"
                    End If
                Else
                    lblDetails.Text = "Add Error!"
                End If

            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub
End Class
End Namespace
