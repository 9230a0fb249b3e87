Namespace fundraising
Partial Public Class frmDonorDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Activated fires whenever the form regains focus, including after a pledge or donation form
    ''' opened from here. Each list is therefore rebuilt to pick up new rows.
    ''' </summary>
    Private Sub frmDonorDetails_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim sQuery As String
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
            If cbGroups.SelectedIndex = 0 Then
                ' With the first entry selected, no group is preselected when the list is rebuilt.
                GetListOfDonorGroupsDrop(cbGroups, iDonorGroups, -1)
            Else
                ' The first combo entry has no counterpart in iDonorGroups, so the array index is
                ' one less than the combo index.
                GetListOfDonorGroupsDrop(cbGroups, iDonorGroups, iDonorGroups(cbGroups.SelectedIndex - 1))
            End If
            GetListOfDonorGroupMemberships(lvGroups, DonorID, -1)
            'Addresses
            GetListOfAddresses(lvAddresses, DonorID, -1)
        End If
    End Sub

    Private Sub frmDonor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title list is filled with no preselection here, and Activated refills it keeping the
        ' current choice.
        GetListOfDonorTitlesDrop(cmbTitle, iDonorTitles, -1)

        ' Without the Hebrew option, all Hebrew name fields are hidden and the misc box is resized
        ' to 90.
        If optHebrew = False Then
            txtMisc.Height = 90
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
            chkSpecialDonor.Visible = False
        End If

        ' DonorID 0 means a new donor. There is no record to deactivate yet, so Button4 stays
        ' disabled until the first save.
        If DonorID = 0 Then
            Button3.Text = "Add"
            Button4.Enabled = False
        Else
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

    Private Sub ClearAll()
        lblDetails.Text = ""
        txtFirstName.Text = ""
        txtMI.Text = ""
        txtLastName.Text = ""
        GetListOfCmpDrop(cmbCurrencyPledge, iCurrencyPledge, False)
        'rSex
        rSex1.Checked = True
        rSex2.Checked = False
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
        chkActive.Checked = True
        chkSpecialDonor.Checked = False
        chkNocall.Checked = False
        chkNomail.Checked = False
        chkNoexchange.Checked = False
        chkDeceased.Checked = False
        'Hebrew Data
        txtCID.Text = ""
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

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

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
                    lblDetails.Text = "Update Error!"
                End If
            End If
            Me.Cursor = Cursors.Default
        Else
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
                    lblDetails.Text = "The Donor already exists"
                Else
                    If InsertDonor(txtFirstName.Text, txtMI.Text, txtLastName.Text, iDonorTitles(cmbTitle.SelectedIndex), SetDonorSex(rSex1.Checked), cmbType.SelectedIndex, Format(CDate(cmbBirth.Text), DateFormat), cmbMaritalStatus.SelectedIndex, txtJob.Text, txtCompany.Text, txtSSN.Text, txtPhoneHome.Text, txtPhoneWork.Text, txtPhoneMobile.Text, txtEmail.Text, txtAddress1.Text, txtAddress2.Text, -CInt(chkBadAddress.Checked), txtCity.Text, txtState.Text, txtZip.Text, txtCountry.Text, Format(Date.Now, DateFormat), optUserID, Format(Date.Now, DateFormat), optUserID, txtMisc.Text, -CInt(chkActive.Checked), txtNickname.Text, -CInt(chkSpecialDonor.Checked), -CInt(chkNocall.Checked), -CInt(chkNomail.Checked), -CInt(chkNoexchange.Checked), -CInt(chkDeceased.Checked), txtCID.Text, txtHFirstName.Text, txtHMI.Text, txtHLastname.Text, txtHNickname.Text, txtHBirthDate.Text) Then
                        lblDetails.Text = "Donor Added"
                        ' After a successful insert, the form switches to update mode for the same
                        ' donor.
                        Button3.Text = "Update"
                        Button4.Enabled = True
                        Me.Text = txtFirstName.Text + " " + txtLastName.Text + " - Donor Details"
                        ' InsertDonor reports only success, so the new ID is looked up by first
                        ' and last name. The DonorExists check above keeps that pair unique at
                        ' insert time. A nonzero DonorID then enables the lists in Activated and
                        ' the pledge and donation buttons.
                        DonorID = GetDonorId(txtFirstName.Text, txtLastName.Text)
                    Else
                        lblDetails.Text = "Add Error!"
                    End If
                End If
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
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
                    Else
                        lblDetails.Text = "Donor Restored"
                    End If
                Else
                    If chkActive.Checked Then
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
        ClearAll()

        get_donor_details()
    End Sub

    Private Sub cmdAddPledge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddPledge.Click
        ' A pledge needs a saved donor, so an unsaved form with DonorID 0 cannot open one.
        If DonorID <> 0 Then

            Dim frmPledgeLoad As New frmPledge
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
            frmDonateLoad.MdiParent = Me.MdiParent
            frmDonateLoad.Show()
        Else
            MsgBox("Add a donor first!", MsgBoxStyle.Information, "Credit Card error!")
        End If
    End Sub

End Class
End Namespace
