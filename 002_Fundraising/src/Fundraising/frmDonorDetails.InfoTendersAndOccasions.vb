Namespace fundraising
Partial Public Class frmDonorDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Activated fires whenever the form regains focus, including after a pledge or donation form
    ''' opened from here. Each list is therefore rebuilt to pick up new rows.
    ''' </summary>
    Private Sub frmDonorDetails_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Both queries are rebuilt on every activation with the current DonorID concatenated in. A
        ' DonorID assigned by the insert path in Button3_Click therefore takes effect the next
        ' time this form is activated.
        Dim sQuery As String
        ' The pledge query joins Pledges to Donors, Currency and Cmp, and the donation query joins
        ' Payments to the same three tables. Both end with the donor filter and then ORDER BY
        ' aDate, so any extra WHERE condition has to be placed before the ORDER BY.
        Dim sPledgeQuery As String
        ' A zero DonorID converts to False, so an unsaved donor gets none of these lists.
        If DonorID Then
            'DonorTitles
            GetListOfDonorTitlesDrop(cmbTitle, iDonorTitles, iDonorTitles(cmbTitle.SelectedIndex))

            'Currency Pledge
            GetListOfCurrencyDrop(cmbCurrencyPledge, iCurrencyPledge, False)
            'Currency for the Donations
            GetListOfCurrencyDrop(cmbCurrencyDonation, iCurrencyDonation, False)
            'Currency for the Balance
            GetListOfCurrencyDrop(cmbCurrencyBallance, iCurrencyBallance, False)
            'List of pledges

            sPledgeQuery = "SELECT * FROM Pledges, Donors, Currency, Cmp WHERE Pledges.idCmp = Cmp.CmpID AND Pledges.idDonor = Donors.DonorID AND Pledges.idCurrency = Currency.CurrencyID AND Donors.DonorID = " & DonorID & " ORDER BY aDate"
            ' Pledges are listed in aDate order for this donor only.
            GetListOfPledges(lvPledges, sPledgeQuery, -1)

            'List of donations
            sQuery = "SELECT * FROM Payments, Cmp, Currency, Donors WHERE Payments.CmpID = Cmp.CmpID AND Payments.CurrencyID = Currency.CurrencyID AND Payments.DonorID = Donors.DonorID AND Donors.DonorID = " & DonorID & " ORDER BY aDate"
            ' Donations are listed in aDate order for this donor only.
            GetListOfDonations(lvDonation, sQuery, -1)
            'Credit cards
            GetListOfTendersCC(lvCreditCards, DonorID, -CInt(chkShowActiveCC.Checked), -1)
            'Checks
            GetListOfTendersChecks(lvChecks, DonorID, -CInt(chkShowActiveChecks.Checked), -1)
            'Communications
            GetListOfCommunications(lvCommunications, DonorID, -1)
            'Occasions
            GetListOfOccasions(lvOccasions, DonorID, -1)
            'Family Relation
            GetListOfFamilyRelations(lvFamilyRelations, DonorID, -1)
            'Groups
            If cbGroups.SelectedIndex < 1 Then
                ' With the first entry (or none yet) selected, no group is preselected when the list is rebuilt.
                GetListOfDonorGroupsDrop(cbGroups, iDonorGroups, -1)
            Else
                ' The first combo entry has no counterpart in iDonorGroups, so the array index is
                ' one less than the combo index.
                GetListOfDonorGroupsDrop(cbGroups, iDonorGroups, iDonorGroups(cbGroups.SelectedIndex - 1))
            End If
            ' The membership list depends only on DonorID, not on the group picked in cbGroups. As
            ' in the other list calls here, -1 goes in the last position, where the edit handlers
            ' further down pass the ID read back from their dialog.
            GetListOfDonorGroupMemberships(lvGroups, DonorID, -1)
            'Addresses
            GetListOfAddresses(lvAddresses, DonorID, -1)
        End If
    End Sub

    ''' <summary>
    ''' Load runs once, before the form is first shown and so before the first Activated. It sets
    ''' the layout, the Add or Update mode and the donor fields, and leaves the lists to Activated.
    ''' </summary>
    Private Sub frmDonor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title list is filled with no preselection here, and Activated refills it keeping the
        ' current choice.
        GetListOfDonorTitlesDrop(cmbTitle, iDonorTitles, -1)

        ' Without the Hebrew option, all Hebrew name fields are hidden and the misc box is resized
        ' to 90.
        If optHebrew = False Then
            txtMisc.Height = 90
            ' The Hebrew controls are only hidden. get_donor_details still fills them and both
            ' save calls still send their contents, so stored Hebrew values survive an edit made
            ' with the option off.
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

        If SeeSpecialDonors = False Then
            ' The hidden check box is still loaded from the record and sent back on every save. A
            ' user who cannot see it therefore keeps the stored flag rather than clearing it.
            chkSpecialDonor.Visible = False
        End If

        ' DonorID 0 means a new donor. There is no record to deactivate yet, so Button4 stays
        ' disabled until the first save.
        If DonorID = 0 Then
            ' Button3_Click reads this caption to choose between insert and update, so this
            ' assignment is what puts a new donor in insert mode.
            Button3.Text = "Add"
            Button4.Enabled = False
        Else
            ' get_donor_details sets chkActive from the stored Active flag, which the caption
            ' choice below then reads. For a new donor, chkActive keeps its designer state.
            get_donor_details()
            Button3.Text = "Update"
        End If

        ' The caption follows the loaded active state: an active donor can be deactivated and an
        ' inactive one restored.
        If chkActive.Checked Then
            Button4.Text = "Delete"
        Else
            Button4.Text = "Restore"
        End If
    End Sub

    ''' <summary>
    ''' Resets the visible donor fields to blank or default values ahead of a reload. The list views
    ''' and DonorID are left as they are.
    ''' </summary>
    Private Sub ClearAll()
        lblDetails.Text = ""
        txtFirstName.Text = ""
        txtMI.Text = ""
        txtLastName.Text = ""
        ' Only the pledge currency combo is refilled here. The donation and balance combos are
        ' refilled only by Activated.
        GetListOfCurrencyDrop(cmbCurrencyPledge, iCurrencyPledge, False)
        'rSex
        rSex1.Checked = True
        ' Option M is the default, the same choice get_donor_details makes for a stored Sex of 0.
        rSex2.Checked = False
        ' cmbType and cmbMaritalStatus get the text "-" here, while get_donor_details and the save
        ' calls work through SelectedIndex instead.
        cmbType.Text = "-"
        cmbBirth.ResetText()
        cmbMaritalStatus.Text = "-"
        txtJob.Text = ""
        txtCompany.Text = ""
        txtSSN.Text = ""
        txtPhoneHome.Text = ""
        txtPhoneWork.Text = ""
        txtPhoneMobile.Text = ""
        txtEmail.Text = ""
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        chkBadAddress.Checked = False
        txtCity.Text = ""
        txtState.Text = ""
        txtZip.Text = ""
        txtCountry.Text = ""
        'Added/Modified
        lblAddedDate.Text = ""
        lblAddedUser.Text = ""
        lblModifiedDate.Text = ""
        lblModifiedUser.Text = ""
        ' A cleared form shows an active donor, but Button4's caption is not recomputed here.
        ' get_donor_details, which Button5_Click runs right after, loads chkActive again from the
        ' record.
        chkActive.Checked = True
        chkSpecialDonor.Checked = False
        chkNocall.Checked = False
        chkNomail.Checked = False
        chkNoexchange.Checked = False
        chkDeceased.Checked = False
        'Hebrew Data
        txtCID.Text = ""
        ' The Hebrew fields are cleared whether or not Load hid them.
        txtHFirstName.Text = ""
        txtHMI.Text = ""
        txtHLastname.Text = ""
        txtHNickname.Text = ""
        txtHBirthDate.Text = ""

        'Pledge Data
        txtTotalCurrencyPledge.Text = ""

        'Donations Data
        txtTotalCurrencyDonation.Text = ""


    End Sub

    ''' <summary>
    ''' Fills the fields from the saved donor. GetDonorInfo hands back no row for a special donor
    ''' when the user may not see them, and then the fields stay as they are.
    ''' </summary>
    Private Sub get_donor_details()
        ' GetDonorInfo fills DS, and only the first row of its first table is read. The fields
        ' change only when the call returns True and at least one row came back.
        Dim DS As New DataSet
        If GetDonorInfo(DS, DonorID) AndAlso DS.Tables(0).Rows.Count > 0 Then
            ' FirstName and LastName are read without a DBNull check, so each stored donor must
            ' have both. The save handlers never send either one empty.
            txtFirstName.Text = DS.Tables(0).Rows(0).Item("FirstName")
            ' Optional text columns all follow one pattern: DBNull becomes an empty string. A
            ' reload therefore overwrites each of these boxes rather than leaving what it held
            ' before.
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("MiddleInitial")) Then
                txtMI.Text = DS.Tables(0).Rows(0).Item("MiddleInitial")
            Else
                txtMI.Text = ""
            End If
            txtLastName.Text = DS.Tables(0).Rows(0).Item("LastName")
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Nickname")) Then
                txtNickname.Text = DS.Tables(0).Rows(0).Item("Nickname")
            Else
                txtNickname.Text = ""
            End If
            ' The stored dTitle is passed as the preselection when the title combo is refilled.
            ' Activated later keeps that choice by looking up iDonorTitles at the combo's selected
            ' index.
            GetListOfDonorTitlesDrop(cmbTitle, iDonorTitles, DS.Tables(0).Rows(0).Item("dTitle"))
            ' Sex 0 selects M, and any other value selects F.
            If DS.Tables(0).Rows(0).Item("Sex") = 0 Then
                rSex1.Checked = True
                rSex2.Checked = False
            Else
                rSex1.Checked = False
                rSex2.Checked = True
            End If
            ' The stored dType is used directly as the combo index, and the save calls send
            ' cmbType.SelectedIndex back. The order of cmbType's items is therefore the stored
            ' code, and reordering them changes what existing records mean. The same holds for
            ' cmbMaritalStatus.
            cmbType.SelectedIndex = DS.Tables(0).Rows(0).Item("dType")
            ' BirthDate has no DBNull check and goes through CDate, so every stored donor is
            ' expected to have a birth date. The save calls likewise require a date in cmbBirth.
            cmbBirth.Value = CDate(DS.Tables(0).Rows(0).Item("BirthDate"))
            cmbMaritalStatus.SelectedIndex = DS.Tables(0).Rows(0).Item("dMaritalStatus")
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("JobTitle")) Then
                txtJob.Text = DS.Tables(0).Rows(0).Item("JobTitle")
            Else
                txtJob.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Company")) Then
                txtCompany.Text = DS.Tables(0).Rows(0).Item("Company")
            Else
                txtCompany.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("SSN")) Then
                txtSSN.Text = DS.Tables(0).Rows(0).Item("SSN")
            Else
                txtSSN.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("PhoneHome")) Then
                txtPhoneHome.Text = DS.Tables(0).Rows(0).Item("PhoneHome")
            Else
                txtPhoneHome.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("PhoneWork")) Then
                txtPhoneWork.Text = DS.Tables(0).Rows(0).Item("PhoneWork")
            Else
                txtPhoneWork.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("PhoneMobile")) Then
                txtPhoneMobile.Text = DS.Tables(0).Rows(0).Item("PhoneMobile")
            Else
                txtPhoneMobile.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Email")) Then
                txtEmail.Text = DS.Tables(0).Rows(0).Item("Email")
            Else
                txtEmail.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Address1")) Then
                txtAddress1.Text = DS.Tables(0).Rows(0).Item("Address1")
            Else
                txtAddress1.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Address2")) Then
                txtAddress2.Text = DS.Tables(0).Rows(0).Item("Address2")
            Else
                txtAddress2.Text = ""
            End If
            ' BadAddress goes straight into Checked, and the save calls send it back as 1 or 0
            ' through -CInt.
            chkBadAddress.Checked = DS.Tables(0).Rows(0).Item("BadAddress")
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("City")) Then
                txtCity.Text = DS.Tables(0).Rows(0).Item("City")
            Else
                txtCity.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("State")) Then
                txtState.Text = DS.Tables(0).Rows(0).Item("State")
            Else
                txtState.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Zip")) Then
                txtZip.Text = DS.Tables(0).Rows(0).Item("Zip")
            Else
                txtZip.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Country")) Then
                txtCountry.Text = DS.Tables(0).Rows(0).Item("Country")
            Else
                txtCountry.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Misc")) Then
                txtMisc.Text = DS.Tables(0).Rows(0).Item("Misc")
            Else
                txtMisc.Text = ""
            End If
            'Added/Modified: columns 0 and 1 are the added-by and modified-by user names.
            lblAddedDate.Text = Format(CDate(DS.Tables(0).Rows(0).Item("AddDate")), DateFormat)
            lblAddedUser.Text = DS.Tables(0).Rows(0).Item(0)
            ' Both audit dates are shown with DateFormat, the same format the save calls use when
            ' they stamp Format(Date.Now, DateFormat).
            lblModifiedDate.Text = Format(CDate(DS.Tables(0).Rows(0).Item("ModifyDate")), DateFormat)
            lblModifiedUser.Text = DS.Tables(0).Rows(0).Item(1)
            ' The loaded Active flag drives Button4's caption in Load and the toggle direction in
            ' Button4_Click.
            chkActive.Checked = DS.Tables(0).Rows(0).Item("Active")
            chkSpecialDonor.Checked = DS.Tables(0).Rows(0).Item("SpecialDonor")
            chkNocall.Checked = DS.Tables(0).Rows(0).Item("nocall")
            chkNomail.Checked = DS.Tables(0).Rows(0).Item("nomail")
            chkNoexchange.Checked = DS.Tables(0).Rows(0).Item("noexchange")
            chkDeceased.Checked = DS.Tables(0).Rows(0).Item("deceased")
            'Hebrew Data
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("cDonorID")) Then
                ' The cDonorID value sits with the Hebrew data, but its box is not among the
                ' controls Load hides.
                txtCID.Text = DS.Tables(0).Rows(0).Item("cDonorID")
            Else
                txtCID.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("HFirstName")) Then
                txtHFirstName.Text = DS.Tables(0).Rows(0).Item("HFirstName")
            Else
                txtHFirstName.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("HMI")) Then
                txtHMI.Text = DS.Tables(0).Rows(0).Item("HMI")
            Else
                txtHMI.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("HLastName")) Then
                txtHLastname.Text = DS.Tables(0).Rows(0).Item("HLastName")
            Else
                txtHLastname.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("HNickName")) Then
                txtHNickname.Text = DS.Tables(0).Rows(0).Item("HNickName")
            Else
                txtHNickname.Text = ""
            End If
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("HBirthDate")) Then
                txtHBirthDate.Text = DS.Tables(0).Rows(0).Item("HBirthDate")
            Else
                txtHBirthDate.Text = ""
            End If
            ' The window caption uses the loaded names. The save handlers set it the same way
            ' after a successful add or update.
            Me.Text = txtFirstName.Text + " " + txtLastName.Text + " - Donor Details"
        End If
        ' The dataset is disposed on both paths, whether or not a row was copied into the form.
        DS.Dispose()
    End Sub

    ''' <summary>
    ''' Closes the form without saving, so anything not yet sent by Button3 or Button4 is discarded.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both branches run the same four name checks in the same order, and only the first failing
    ''' check's message is shown. No save call is made until all four checks pass.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The caption doubles as the mode flag: "Update" edits the loaded donor and anything else
        ' inserts a new one. Renaming the caption changes the behaviour.
        If Button3.Text = "Update" Then
            Me.Cursor = Cursors.WaitCursor
            'Check for nothing
            If txtFirstName.Text = "" Then
                lblDetails.Text = "Please enter First Name"
            ElseIf InStr(txtFirstName.Text, "_") Or InStr(txtFirstName.Text, "%") Then
                lblDetails.Text = "Please enter First Name correctly"
            ElseIf txtLastName.Text = "" Then
                lblDetails.Text = "Please enter Last Name"
            ElseIf InStr(txtLastName.Text, "_") Or InStr(txtLastName.Text, "%") Then
                lblDetails.Text = "Please enter Last Name correctly"
            Else
                ' The texts go on as typed (UpdateDonor escapes their quotes). -CInt(True) is 1,
                ' so each check box is sent as 1 or 0. CDate throws unless cmbBirth holds a date,
                ' and a title must be selected or the iDonorTitles lookup fails.
                If UpdateDonor(DonorID, txtFirstName.Text, txtMI.Text, txtLastName.Text, iDonorTitles(cmbTitle.SelectedIndex), SetDonorSex(rSex1.Checked), cmbType.SelectedIndex, Format(CDate(cmbBirth.Text), DateFormat), cmbMaritalStatus.SelectedIndex, txtJob.Text, txtCompany.Text, txtSSN.Text, txtPhoneHome.Text, txtPhoneWork.Text, txtPhoneMobile.Text, txtEmail.Text, txtAddress1.Text, txtAddress2.Text, -CInt(chkBadAddress.Checked), txtCity.Text, txtState.Text, txtZip.Text, txtCountry.Text, Format(Date.Now, DateFormat), optUserID, Format(Date.Now, DateFormat), optUserID, txtMisc.Text, -CInt(chkActive.Checked), txtNickname.Text, -CInt(chkSpecialDonor.Checked), -CInt(chkNocall.Checked), -CInt(chkNomail.Checked), -CInt(chkNoexchange.Checked), -CInt(chkDeceased.Checked), txtCID.Text, txtHFirstName.Text, txtHMI.Text, txtHLastname.Text, txtHNickname.Text, txtHBirthDate.Text) Then
                    ' The window caption tracks the saved name.
                    Me.Text = txtFirstName.Text + " " + txtLastName.Text + " - Donor Details"
                    lblDetails.Text = "Donor Updated"
                Else
                    ' On failure the form stays in update mode with the typed values in place, so
                    ' the user can correct them and click again.
                    lblDetails.Text = "Update Error!"
                End If
            End If
            Me.Cursor = Cursors.Default
        Else
            ' The insert branch repeats the name checks, then refuses any first and last name pair
            ' that DonorExists already finds.
            Me.Cursor = Cursors.WaitCursor
            'Check for nothing
            If txtFirstName.Text = "" Then
                lblDetails.Text = "Please enter First Name"
            ElseIf InStr(txtFirstName.Text, "_") Or InStr(txtFirstName.Text, "%") Then
                lblDetails.Text = "Please enter First Name correctly"
            ElseIf txtLastName.Text = "" Then
                lblDetails.Text = "Please enter Last Name"
            ElseIf InStr(txtLastName.Text, "_") Or InStr(txtLastName.Text, "%") Then
                lblDetails.Text = "Please enter Last Name correctly"
            Else
                'Check if already exists
                If DonorExists(txtFirstName.Text, txtLastName.Text) Then
                    ' Only first and last name are compared, so two different people who share
                    ' both names cannot both be added from this form.
                    lblDetails.Text = "The Donor already exists"
                Else
                    ' The argument list matches UpdateDonor's, minus the DonorID, and the added
                    ' and modified stamps both get the current time and optUserID. Each check box
                    ' goes through -CInt: a checked box gives -CInt(True), which is -(-1) = 1, and
                    ' a clear box gives 0.
                    If InsertDonor(txtFirstName.Text, txtMI.Text, txtLastName.Text, iDonorTitles(cmbTitle.SelectedIndex), SetDonorSex(rSex1.Checked), cmbType.SelectedIndex, Format(CDate(cmbBirth.Text), DateFormat), cmbMaritalStatus.SelectedIndex, txtJob.Text, txtCompany.Text, txtSSN.Text, txtPhoneHome.Text, txtPhoneWork.Text, txtPhoneMobile.Text, txtEmail.Text, txtAddress1.Text, txtAddress2.Text, -CInt(chkBadAddress.Checked), txtCity.Text, txtState.Text, txtZip.Text, txtCountry.Text, Format(Date.Now, DateFormat), optUserID, Format(Date.Now, DateFormat), optUserID, txtMisc.Text, -CInt(chkActive.Checked), txtNickname.Text, -CInt(chkSpecialDonor.Checked), -CInt(chkNocall.Checked), -CInt(chkNomail.Checked), -CInt(chkNoexchange.Checked), -CInt(chkDeceased.Checked), txtCID.Text, txtHFirstName.Text, txtHMI.Text, txtHLastname.Text, txtHNickname.Text, txtHBirthDate.Text) Then
                        lblDetails.Text = "Donor Added"
                        ' After a successful insert, the form switches to update mode for the same
                        ' donor.
                        Button3.Text = "Update"
                        ' With a record now saved, deactivation is allowed. Button4's caption
                        ' still comes from Load's reading of chkActive.
                        Button4.Enabled = True
                        Me.Text = txtFirstName.Text + " " + txtLastName.Text + " - Donor Details"
                        ' InsertDonor reports only success, so the new ID is looked up by first
                        ' and last name. The DonorExists check above keeps that pair unique at
                        ' insert time. A nonzero DonorID then enables the lists in Activated and
                        ' the pledge and donation buttons.
                        DonorID = GetDonorId(txtFirstName.Text, txtLastName.Text)
                    Else
                        ' DonorID stays 0 after a failed insert, so the pledge, donation, tender,
                        ' communication and occasion buttons keep refusing.
                        lblDetails.Text = "Add Error!"
                    End If
                End If
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Every field is sent along with the inverted active flag, so any unsaved edits on the form
    ''' are written together with the deactivation or restore.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The same four name checks as in Button3_Click run first, because the update below sends
        ' the typed names.
        Me.Cursor = Cursors.WaitCursor
        'Check for nothing
        If txtFirstName.Text = "" Then
            lblDetails.Text = "Please enter First Name"
        ElseIf InStr(txtFirstName.Text, "_") Or InStr(txtFirstName.Text, "%") Then
            lblDetails.Text = "Please enter First Name correctly"
        ElseIf txtLastName.Text = "" Then
            lblDetails.Text = "Please enter Last Name"
        ElseIf InStr(txtLastName.Text, "_") Or InStr(txtLastName.Text, "%") Then
            lblDetails.Text = "Please enter Last Name correctly"
        Else
            ' Only deactivating or restoring needs this right; add and update are not checked.
            If usrRights(1) = False Then
                lblDetails.Text = "You don't have permission!"
            Else
                ' The active flag is sent inverted, so this button toggles the donor between
                ' active and inactive rather than removing the record.
                If UpdateDonor(DonorID, txtFirstName.Text, txtMI.Text, txtLastName.Text, iDonorTitles(cmbTitle.SelectedIndex), SetDonorSex(rSex1.Checked), cmbType.SelectedIndex, Format(CDate(cmbBirth.Text), DateFormat), cmbMaritalStatus.SelectedIndex, txtJob.Text, txtCompany.Text, txtSSN.Text, txtPhoneHome.Text, txtPhoneWork.Text, txtPhoneMobile.Text, txtEmail.Text, txtAddress1.Text, txtAddress2.Text, -CInt(chkBadAddress.Checked), txtCity.Text, txtState.Text, txtZip.Text, txtCountry.Text, Format(Date.Now, DateFormat), optUserID, Format(Date.Now, DateFormat), optUserID, txtMisc.Text, -CInt(Not chkActive.Checked), txtNickname.Text, -CInt(chkSpecialDonor.Checked), -CInt(chkNocall.Checked), -CInt(chkNomail.Checked), -CInt(chkNoexchange.Checked), -CInt(chkDeceased.Checked), txtCID.Text, txtHFirstName.Text, txtHMI.Text, txtHLastname.Text, txtHNickname.Text, txtHBirthDate.Text) Then
                    ' chkActive still holds the state from before the call, so checked here means
                    ' the donor has just been deactivated.
                    If chkActive.Checked Then
                        lblDetails.Text = "Donor Deleted"
                        Button4.Text = "Restore"
                    Else
                        lblDetails.Text = "Donor Restored"
                        Button4.Text = "Delete"
                    End If
                    ' Flipping the box only after a successful call keeps chkActive and Button4's
                    ' caption in step for the next click. For example, an active donor is sent 0,
                    ' the caption becomes "Restore", and the box is cleared.
                    chkActive.Checked = Not chkActive.Checked
                Else
                    If chkActive.Checked Then
                        ' On failure chkActive is unchanged, so its state still names the action
                        ' that was attempted.
                        lblDetails.Text = "Delete Error"
                    Else
                        lblDetails.Text = "Restore Error"
                    End If
                End If
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears every field, then reloads the donor, discarding unsaved edits.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' get_donor_details leaves the fields alone when no row comes back. A donor this user may
        ' not see therefore stays blank after the clear instead of keeping the earlier values.
        ClearAll()

        get_donor_details()
    End Sub

    Private Sub cmdAddPledge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddPledge.Click
        ' A pledge needs a saved donor, so an unsaved form with DonorID 0 cannot open one.
        If DonorID <> 0 Then

            Dim frmPledgeLoad As New frmPledge
            ' The donor ID is handed over before Show, so the pledge form receives the value
            ' DonorID holds at this moment.
            frmPledgeLoad.DonorID = DonorID
            ' The pledge form opens as a non-modal MDI sibling. This form keeps running, and its
            ' lists refresh on the next Activated.
            frmPledgeLoad.MdiParent = Me.MdiParent
            frmPledgeLoad.Show()
        Else
            MsgBox("Add a donor first!", MsgBoxStyle.Information, "Credit Card error!")
        End If
    End Sub

    Private Sub cmdAddDonation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddDonation.Click
        ' As with pledges, a donation needs a saved donor ID.
        If DonorID <> 0 Then

            Dim frmDonateLoad = New frmDonate
            frmDonateLoad.DonorID = DonorID
            ' Like the pledge form, the donation form is non-modal with the same MDI parent. This
            ' form's lists are not refreshed until it is activated again.
            frmDonateLoad.MdiParent = Me.MdiParent
            frmDonateLoad.Show()
        Else
            MsgBox("Add a donor first!", MsgBoxStyle.Information, "Credit Card error!")
        End If
    End Sub

    'Totals by currency
    Private Sub cmbCurrencyPledge_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrencyPledge.SelectedIndexChanged
        ' iCurrencyPledge is passed with this combo to GetListOfCurrencyDrop and indexed in step
        ' with its items, so the selected index picks the currency ID for the total. The result
        ' reaches Text through implicit conversion.
        txtTotalCurrencyPledge.Text = TotalPledgeByCurrency(DonorID, iCurrencyPledge(cmbCurrencyPledge.SelectedIndex))
    End Sub

    Private Sub cmbCurrencyDonation_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrencyDonation.SelectedIndexChanged
        ' The donation total works the same way with its own combo and the iCurrencyDonation
        ' array. The three currency combos can therefore each show a different currency.
        txtTotalCurrencyDonation.Text = TotalDonationsByCurrency(DonorID, iCurrencyDonation(cmbCurrencyDonation.SelectedIndex))
    End Sub

    ''' <summary>
    ''' The balance is what the donor has pledged in that currency and not yet given.
    ''' </summary>
    Private Sub cmbCurrencyBallance_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrencyBallance.SelectedIndexChanged
        ' Both totals are fetched for the same currency ID and subtracted, which takes two total
        ' calls per change. For 500 pledged and 300 given, the box shows 200. If 500 was given
        ' against 300 pledged, it shows -200.
        txtCurrencyBallance.Text = TotalPledgeByCurrency(DonorID, iCurrencyBallance(cmbCurrencyBallance.SelectedIndex)) - TotalDonationsByCurrency(DonorID, iCurrencyBallance(cmbCurrencyBallance.SelectedIndex))
    End Sub

    'Credit cards
    Private Sub cmdNewCreditCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewCreditCard.Click
        If DonorID <> 0 Then
            Dim frmCC As New frmTendersCC
            frmCC.DonorID = DonorID
            ' DefaultName is built from the name boxes as they stand, which may hold unsaved
            ' edits.
            frmCC.DefaultName = txtFirstName.Text & " " & txtLastName.Text
            ' ShowDialog blocks until the card form closes, so the refresh below runs after any
            ' save made there. The dialog's CCID is read afterwards and passed as the last
            ' argument.
            frmCC.ShowDialog()
            ' -CInt(chkShowActiveCC.Checked) is 1 while active cards are shown and 0 otherwise, so
            ' the rebuilt list keeps the filter the user chose.
            GetListOfTendersCC(lvCreditCards, DonorID, -CInt(chkShowActiveCC.Checked), frmCC.CCID)
        Else
            MsgBox("Add a donor first!", MsgBoxStyle.Information, "Credit Card error!")
        End If
    End Sub

    Private Sub lvCreditCards_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvCreditCards.DoubleClick
        ' The double-click acts only when exactly one item is selected. That item's Tag is handed
        ' to the card form as its CCID, so the list builder must keep the card ID in Tag.
        If lvCreditCards.SelectedItems.Count = 1 Then
            Dim frmCC As New frmTendersCC
            frmCC.DonorID = DonorID
            frmCC.CCID = lvCreditCards.SelectedItems(0).Tag
            frmCC.ShowDialog()
            GetListOfTendersCC(lvCreditCards, DonorID, -CInt(chkShowActiveCC.Checked), frmCC.CCID)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected card of the active list, or restores one of the inactive list.
    ''' </summary>
    Private Sub cmdDeleteCreditCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteCreditCard.Click
        If lvCreditCards.SelectedItems.Count = 1 Then
            ' The second argument is -CShort(Not chkShowActiveCC.Checked). With active cards
            ' shown, Not gives False and the call gets 0. With inactive cards shown, Not gives
            ' True, CShort(True) is -1, and the call gets 1. The same button therefore deactivates
            ' or reactivates a card, depending on the filter.
            If DeleteTendersCC(lvCreditCards.SelectedItems(0).Tag, -CShort(Not chkShowActiveCC.Checked)) Then
                If chkShowActiveCC.Checked Then lblDetails.Text = "Credit Card Deleted" Else lblDetails.Text = "Credit Card Restored"
                ' The changed card no longer matches the current filter, so the list is rebuilt
                ' with -1 rather than with the card's ID.
                GetListOfTendersCC(lvCreditCards, DonorID, -CInt(chkShowActiveCC.Checked), -1)
            Else
                lblDetails.Text = "Delete Error!"
            End If
        Else
            MsgBox("Select a Credit Card first!", MsgBoxStyle.Information, "Credit Card error!")
        End If
    End Sub

    Private Sub chkShowActiveCC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowActiveCC.CheckedChanged
        ' The button caption follows the filter, matching the 0 or 1 that the delete handler
        ' sends.
        If chkShowActiveCC.Checked Then cmdDeleteCreditCard.Text = "Delete Credit Card" Else cmdDeleteCreditCard.Text = "Restore Credit Card"
        ' Rebuilding the list here applies the new filter at once.
        GetListOfTendersCC(lvCreditCards, DonorID, -CInt(chkShowActiveCC.Checked), -1)
    End Sub

    'Checks
    Private Sub cmdNewCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewCheck.Click
        ' Checks mirror credit cards: the same DonorID gate, the same DefaultName, a modal dialog,
        ' and a refresh that passes the dialog's CheckID.
        If DonorID <> 0 Then
            Dim frmCheck As New frmTendersChecks
            frmCheck.DonorID = DonorID
            frmCheck.DefaultName = txtFirstName.Text & " " & txtLastName.Text
            frmCheck.ShowDialog()
            GetListOfTendersChecks(lvChecks, DonorID, -CInt(chkShowActiveChecks.Checked), frmCheck.CheckID)
        Else
            MsgBox("Add a donor first!", MsgBoxStyle.Information, "Check error!")
        End If
    End Sub

    Private Sub lvChecks_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvChecks.DoubleClick
        If lvChecks.SelectedItems.Count = 1 Then
            Dim frmCheck As New frmTendersChecks
            frmCheck.DonorID = DonorID
            ' As with cards, the list builder must keep the check's ID in the item's Tag for this
            ' hand-over to open the right check.
            frmCheck.CheckID = lvChecks.SelectedItems(0).Tag
            frmCheck.ShowDialog()
            GetListOfTendersChecks(lvChecks, DonorID, -CInt(chkShowActiveChecks.Checked), frmCheck.CheckID)
        End If
    End Sub

    Private Sub cmdDeleteCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteCheck.Click
        If lvChecks.SelectedItems.Count = 1 Then
            ' As with cards, the status argument is 0 while active checks are shown and 1 while
            ' inactive checks are shown.
            If DeleteTendersCheck(lvChecks.SelectedItems(0).Tag, -CShort(Not chkShowActiveChecks.Checked)) Then
                If chkShowActiveChecks.Checked Then lblDetails.Text = "Check Deleted" Else lblDetails.Text = "Check Restored"
                GetListOfTendersChecks(lvChecks, DonorID, -CInt(chkShowActiveChecks.Checked), -1)
            Else
                lblDetails.Text = "Delete Error!"
            End If
        Else
            MsgBox("Select a Check first!", MsgBoxStyle.Information, "Check error!")
        End If
    End Sub

    Private Sub chkShowActiveChecks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowActiveChecks.CheckedChanged
        If chkShowActiveChecks.Checked Then cmdDeleteCheck.Text = "Delete Check" Else cmdDeleteCheck.Text = "Restore Check"
        ' Switching the filter rebuilds the check list immediately and resets the button caption
        ' to match.
        GetListOfTendersChecks(lvChecks, DonorID, -CInt(chkShowActiveChecks.Checked), -1)
    End Sub

    'Communications
    Private Sub cmdNewCommunication_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewCommunication.Click
        ' Communications have no active filter, so this list and its delete handler take only
        ' DonorID and an item ID.
        If DonorID <> 0 Then
            Dim frmComm As New frmCommunications
            frmComm.DonorID = DonorID
            frmComm.ShowDialog()
            GetListOfCommunications(lvCommunications, DonorID, frmComm.CommunicationsID)
        Else
            MsgBox("Add a donor first!", MsgBoxStyle.Information, "Communications error!")
        End If
    End Sub

    Private Sub lvCommunications_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvCommunications.DoubleClick
        If lvCommunications.SelectedItems.Count = 1 Then
            Dim frmComm As New frmCommunications
            frmComm.DonorID = DonorID
            frmComm.CommunicationsID = lvCommunications.SelectedItems(0).Tag
            frmComm.ShowDialog()
            ' After the dialog closes, the list is rebuilt with the dialog's CommunicationsID,
            ' whether or not anything was saved.
            GetListOfCommunications(lvCommunications, DonorID, frmComm.CommunicationsID)
        End If
    End Sub

    Private Sub cmdDeleteCommunication_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteCommunication.Click
        If lvCommunications.SelectedItems.Count = 1 Then
            ' DeleteCommunications gets only the item ID, and there is no restore path here as
            ' there is for cards and checks.
            If DeleteCommunications(lvCommunications.SelectedItems(0).Tag) Then
                lblDetails.Text = "Communication Deleted"
                GetListOfCommunications(lvCommunications, DonorID, -1)
            Else
                lblDetails.Text = "Delete Error!"
            End If
        Else
            MsgBox("Select a Communication first!", MsgBoxStyle.Information, "Communications error!")
        End If
    End Sub

    'Occasions
    Private Sub cmdNewOccasion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewOccasion.Click
        ' Occasions follow the same new, edit and delete flow as communications, with OccasionsID
        ' read back from the dialog.
        If DonorID <> 0 Then
            Dim frmOcc As New frmOccasions
            frmOcc.DonorID = DonorID
            frmOcc.ShowDialog()
            GetListOfOccasions(lvOccasions, DonorID, frmOcc.OccasionsID)
        Else
            MsgBox("Add a donor first!", MsgBoxStyle.Information, "Occasions error!")
        End If
    End Sub

    Private Sub lvOccasions_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvOccasions.DoubleClick
        If lvOccasions.SelectedItems.Count = 1 Then
            Dim frmOcc As New frmOccasions
            frmOcc.DonorID = DonorID
            frmOcc.OccasionsID = lvOccasions.SelectedItems(0).Tag
            frmOcc.ShowDialog()
            GetListOfOccasions(lvOccasions, DonorID, frmOcc.OccasionsID)
        End If
    End Sub

    Private Sub cmdDeleteOccasion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteOccasion.Click
        If lvOccasions.SelectedItems.Count = 1 Then
            ' As with communications, only the item ID is passed and no restore path exists for
            ' occasions.
            If DeleteOccasions(lvOccasions.SelectedItems(0).Tag) Then
                lblDetails.Text = "Occasion Deleted"
                GetListOfOccasions(lvOccasions, DonorID, -1)
            Else
                lblDetails.Text = "Delete Error!"
            End If
        Else
            MsgBox("Select an Occasion first!", MsgBoxStyle.Information, "Occasions error!")
        End If
    End Sub

    ''' <summary>
    ''' Opening the occasion types form needs no donor, so it also works on an unsaved form. Because
    ''' that form is non-modal, lvOccasions is rebuilt only by Activated when focus returns here.
    ''' </summary>
    Private Sub cmdSetOccasions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetOccasions.Click
        Dim newForm As New frmOccasionsTypes
        newForm.MdiParent = Me.MdiParent
        newForm.Show()
    End Sub

End Class
End Namespace
