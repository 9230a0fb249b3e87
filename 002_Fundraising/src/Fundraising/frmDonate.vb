' A Windows form for adding, viewing, editing, deleting and restoring donation payments. SetMode
' drives it: mode 1 clears the editor through ClearAll, fills it with defaults from the open batch
' and reloads the donation list from the query that Generate_strSQL builds out of the filter
' controls. Mode 2 follows a list selection, which loads one donation into the editor. The save
' buttons read database IDs from parallel arrays indexed by each combo's SelectedIndex. The
' blnLoading flag suppresses the cascading change handlers while controls are filled from code.
Option Strict Off
Option Explicit On

Namespace fundraising
''' <summary>
''' Database IDs reach the form only through the module-level list helpers, which fill the combos
''' together with the matching ID arrays below.
''' </summary>
Public Class frmDonate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When nonzero before ClearAll runs, this donor is preselected in the donor combo. ClearAll
    ''' then resets it to 0, so later clears do not select that donor again.
    ''' </summary>
    Public DonorID As Short

    ''' <summary>
    ''' 1 means adding a new donation and 2 means viewing an existing one; SetMode writes it and
    ''' sets the button states to match.
    ''' </summary>
    Private mode As Short
    ''' <summary>
    ''' The ID of the donation loaded in mode 2, taken from the list item's Tag. Update and delete
    ''' send it back, and the filter handlers set it to -1.
    ''' </summary>
    Private DonationID As Short

    ''' <summary>
    ''' Parallel lookup arrays: after a GetListOf… helper fills a combo, element N holds the
    ''' database ID of the combo's entry N, so each save reads IDs as iX(combo.SelectedIndex).
    ''' </summary>
    Private iDonor(10000) As Short
    Private iCampaign(10000) As Short
    Private iCurrency(10000) As Short
    Private iPledge(10000) As Short
    Private iThankYou(10000) As Short
    Private iAccounts(10000) As Short
    Private iOrganizations(10000) As Short

    ''' <summary>
    ''' IDs of the payment tenders in cmbPaymentDetails, offset by two from the combo index (see
    ''' generate_payment_details).
    ''' </summary>
    Private icc(10000) As Short

    ''' <summary>
    ''' Value and currency name of each pledge, at the same index as cmbPledge, so choosing a pledge
    ''' can copy its amount and currency into the editor.
    ''' </summary>
    Private iPledgeValue(10000) As Double
    Private iPledgeCurrency(10000) As String

    ''' <summary>
    ''' While True, the selection and radio handlers skip their reloads, so code that fills controls
    ''' does not trigger cascaded list rebuilds or the new-tender dialog.
    ''' </summary>
    Private blnLoading As Boolean = False

    Private BatchID As Short
    Private BatchName As String
    ''' <summary>
    ''' When nonzero, the donation list is restricted to this batch ID; 0 lists every batch.
    ''' </summary>
    Public ViewBatch As Short = 0

    ''' <summary>
    ''' The journal ID of the linked pledge, sent with every insert or update. It is 0 when there is
    ''' no pledge and is cleared by ClearAll.
    ''' </summary>
    Public idJournal As Short = 0

    ''' <summary>
    ''' The flag is raised first because setting the SelectedIndex of the filter combos fires their
    ''' handlers, and each unguarded handler would call SetMode(1) again before the form is ready.
    ''' </summary>
    Private Sub frmDonate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        blnLoading = True

        txtFilterDonor.Text = ""
        txtFilterCampaign.Text = ""

        ' Index 1 filters on Status = 0 (see Generate_strSQL), so the list opens showing only
        ' status-0 donations instead of all of them.
        cmbFilterStatus.SelectedIndex = 1
        cmbFilterStatus.Select()

        cmbOrderBy.SelectedIndex = 0
        cmbOrderBy.Select()

        ' One explicit SetMode(1) does the initial clear and list load while the handlers are
        ' still suppressed.
        SetMode(1)

        blnLoading = False

    End Sub

    ''' <summary>
    ''' Builds the list query by appending filters to a fixed four-table join. The status filter
    ''' index is shifted down by one, so index 0 means "any status" and index 3 filters on Status =
    ''' 2. Text filters use LIKE with wildcards converted: "j?n" becomes "j_n%". Quotes are doubled,
    ''' so "O'Br*" becomes "O''Br%". A pattern without % gets a trailing %, so "smi" matches names
    ''' that begin with "smi".
    ''' </summary>
    Public Function Generate_strSQL() As String
        Dim strSQL As String = String.Empty
        Dim strSearch As String = String.Empty

        ' Only the join conditions are fixed here. Each active filter below adds one more AND
        ' clause to this string.
        strSQL = "SELECT * " & _
                 "FROM Payments, Cmp, Currency, Donors " & _
                 "WHERE Payments.CmpID = Cmp.CmpID " & _
                 "AND Payments.CurrencyID = Currency.CurrencyID " & _
                 "AND Payments.DonorID = Donors.DonorID"

        'VIEW BATCH (else everything)
        If ViewBatch <> 0 Then _
            strSQL &= " AND BatchID = " & ViewBatch

        'DONATION STATUS FILTER
        If cmbFilterStatus.SelectedIndex > 0 Then _
            strSQL &= " AND Status = " & cmbFilterStatus.SelectedIndex - 1

        'DONOR FILTER
        Dim strDonor As String = Replace(txtFilterDonor.Text, "'", "''")
        ' Quotes are doubled before the wildcards are mapped, so a name with an apostrophe still
        ' produces a valid SQL string literal.
        Dim strCampaign As String = Replace(txtFilterCampaign.Text, "'", "''")

        If Not strDonor = "" Then
            ' User-style wildcards map to SQL LIKE wildcards: ? matches one character (_) and *
            ' matches any run of characters (%).
            strSearch = Replace(strDonor, "?", "_")
            strSearch = Replace(strSearch, "*", "%")
            ' The trailing % is added only when the user typed no wildcard, so "sm*th" is used as
            ' typed while "smith" becomes a prefix search.
            If InStr(strSearch, "%") = 0 Then
                strSearch = strSearch & "%"
            End If

            strSQL = strSQL & " AND (Donors.FirstName LIKE '" & strSearch & "' " & _
                              "OR Donors.LastName LIKE '" & strSearch & "')"
        End If

        'CAMPAIGN FILTER
        If Not strCampaign = "" Then
            ' The campaign filter follows the same rules as the donor filter, but it matches only
            ' the campaign name.
            strSearch = Replace(strCampaign, "?", "_")
            strSearch = Replace(strSearch, "*", "%")
            If InStr(strSearch, "%") = 0 Then
                strSearch = strSearch & "%"
            End If

            strSQL = strSQL & " AND (Cmp.CmpName LIKE '" & strSearch & "')"
        End If

        'ORDER BY
        Select Case cmbOrderBy.SelectedIndex
            ' The sort column follows the cmbOrderBy index from 0 to 6. Any other index, such as
            ' -1 with nothing selected, leaves the query without an ORDER BY.
            Case 0 : strSQL = strSQL & " ORDER BY aDate"
            Case 1 : strSQL = strSQL & " ORDER BY FirstName"
            Case 2 : strSQL = strSQL & " ORDER BY CmpName"
            Case 3 : strSQL = strSQL & " ORDER BY Value"
            Case 4 : strSQL = strSQL & " ORDER BY CurrencyName"
            Case 5 : strSQL = strSQL & " ORDER BY Status"
            Case 6 : strSQL = strSQL & " ORDER BY PledgeID"
        End Select

        Return strSQL
    End Function

    ''' <summary>
    ''' Mode 1 resets the editor and reloads the list, while any other mode only toggles buttons and
    ''' keeps the loaded values. In both modes the Delete/Restore caption is set from the current
    ''' status.
    ''' </summary>
    Public Sub SetMode(ByVal intMode As Short)
        mode = intMode

        ' In add mode only Button2 (insert) is enabled, because update and delete need a loaded
        ' DonationID.
        If mode = 1 Then 'ADD DONATION
            ClearAll()
            GetListOfDonations(lvDonation, Generate_strSQL(), -1)
            Button2.Enabled = True
            Button4.Enabled = False
            Button3.Enabled = False
        Else 'VIEW DONATION
            Button2.Enabled = False
            Button4.Enabled = True
            Button3.Enabled = True
        End If

        ' Status indexes 2 and 3 are the states that Button4_Click shifts back down by two, so the
        ' same button shows "Restore" for them.
        If cmbStatus.SelectedIndex = 2 Or cmbStatus.SelectedIndex = 3 Then
            Button4.Text = "Restore"
        Else
            Button4.Text = "Delete"
        End If
    End Sub

    ''' <summary>
    ''' Resets every editor field for a new entry. It fills the lookup combos and their ID arrays,
    ''' takes the campaign, currency, account, organization, letter and payment-type defaults from
    ''' the open batch, and clears the audit labels and idJournal.
    ''' </summary>
    Private Sub ClearAll()
        Me.Cursor = Cursors.WaitCursor

        lblDetails.Text = ""

        'GENERATE LISTS
        If Not DonorID = 0 Then
            'There has been specified a DonorID for precise selection reason (frmDonors Add Donation)
            GetListOfDonorsDrop(cmbDonor, iDonor, DonorID)
        Else
            ' -1 asks the helper for no preselected donor.
            GetListOfDonorsDrop(cmbDonor, iDonor, -1)
        End If

        'Reset DonorID so GUI will not be messed up
        DonorID = 0

        ' The open batch ID ends up in lblBatchNo.Tag, which GetBatchInfo reads next and every
        ' insert or update sends as the batch.
        GetOpenBatch(lblBatchNo)

        'Open the last batch in order to set the values in accordance to the last "added" value
        'in the batch
        Dim dsData As DataSet

        dsData = New DataSet

        ' For each stored default, 0 means none was saved, so -1 (no preselection) is passed. Any
        ' other value is passed through as the entry to select.
        If GetBatchInfo(dsData, lblBatchNo.Tag) Then

            If dsData.Tables(0).Rows(0).Item("dCampaign") <> 0 Then
                GetListOfCmpDrop2(cmbCampaign, iCampaign, dsData.Tables(0).Rows(0).Item("dCampaign"))
            Else
                GetListOfCmpDrop2(cmbCampaign, iCampaign, -1)
            End If

            If dsData.Tables(0).Rows(0).Item("dCurrency") <> 0 Then
                GetListOfCurrencyDrop2(cmbCurrency, iCurrency, dsData.Tables(0).Rows(0).Item("dCurrency"))
            Else
                GetListOfCurrencyDrop2(cmbCurrency, iCurrency, -1)
            End If

            If dsData.Tables(0).Rows(0).Item("dAccount") <> 0 Then
                GetListOfAccountsDrop(cmbAccount, iAccounts, dsData.Tables(0).Rows(0).Item("dAccount"))
            Else
                GetListOfAccountsDrop(cmbAccount, iAccounts, -1)
            End If

            If dsData.Tables(0).Rows(0).Item("dOrganization") <> 0 Then
                GetListOfOrganizationsDrop(cmbOrganization, iOrganizations, dsData.Tables(0).Rows(0).Item("dOrganization"))
            Else
                GetListOfOrganizationsDrop(cmbOrganization, iOrganizations, -1)
            End If

            ' The batch's letter flag is also applied as given, and the letter combo is refilled
            ' with the batch's letter preselected.
            chkThankYouLetter.Checked = dsData.Tables(0).Rows(0).Item("dLetterSend")
            GetListOfLettersDrop(cmbThankYouLetter, iThankYou, 0, dsData.Tables(0).Rows(0).Item("dLetterID"))

            ' Payment types 0 to 3 map to rb1 to rb4, the same mapping that generate_payment_type
            ' uses when saving. Any other value leaves the radios as they were.
            Select Case CInt(dsData.Tables(0).Rows(0).Item("dPaymentType"))
                Case 0 : rb1.Checked = True
                Case 1 : rb2.Checked = True
                Case 2 : rb3.Checked = True
                Case 3 : rb4.Checked = True
            End Select
        Else
            GetListOfCmpDrop2(cmbCampaign, iCampaign, -1)
            GetListOfCurrencyDrop2(cmbCurrency, iCurrency, -1)
            GetListOfAccountsDrop(cmbAccount, iAccounts, -1)
            GetListOfOrganizationsDrop(cmbOrganization, iOrganizations, -1)

            chkThankYouLetter.Checked = False
            GetListOfLettersDrop(cmbThankYouLetter, iThankYou, 0, -1)
            ' Without batch information the fourth payment type is the default, which is also what
            ' generate_payment_type returns when no other radio is checked.
            rb4.Checked = True
        End If

        cmbDate.ResetText()
        txtValue.Text = ""
        ' A new entry starts as Successful. No pledge is linked, so "-" is the only pledge entry
        ' until a donor or campaign change reloads the list.
        cmbStatus.SelectedIndex = PaymentStatus.Successful
        cmbPledge.Items.Clear()
        cmbPledge.Items.Add("-")
        cmbPledge.Text = "-"

        'GROUP BOX
        grbDetails.Text = "Details"

        'DETAIL LABELS
        lblAddedDate.Text = ""
        lblAddedUser.Text = ""
        lblModifiedDate.Text = ""
        lblModifiedUser.Text = ""

        ' The journal link belongs only to a loaded pledge, so it is cleared here to keep it off
        ' new entries.
        idJournal = 0

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        SetMode(1)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The permission check runs before validation, so a user without rights gets only the
        ' permission message.
        If Not usrRights(7) Then 'usrRights(7) = Donations - Delete
            lblDetails.Text = "You don't have permission!"
            Exit Sub
        End If

        ' The donation is re-saved with every current field, and only the status is shifted.
        ' Because the add and modify dates and users are both set to now and the current user,
        ' this action also stamps those fields.
        If good_to_go() Then
            Dim nStatus As Short

            nStatus = cmbStatus.SelectedIndex

            ' This shifts the status by two. Pending (1) becomes Deleted (3), and Deleted (3) goes
            ' back to Pending (1); Successful (0) and Canceled (2) likewise.
            If nStatus >= 2 Then
                nStatus = nStatus - 2
            Else
                nStatus = nStatus + 2
            End If

            ' The new status is below 2 exactly when a restore was done; 3 goes back to 1, for
            ' example, and that choice also picks the result message.
            If UpdateDonation(DonationID, _
                              iDonor(cmbDonor.SelectedIndex), _
                              iCampaign(cmbCampaign.SelectedIndex), _
                              Format(CDate(cmbDate.Text), DateFormat), _
                              txtValue.Text, _
                              iCurrency(cmbCurrency.SelectedIndex), _
                              iPledge(cmbPledge.SelectedIndex), _
                              -CInt(chkThankYouLetter.Checked), _
                              iThankYou(cmbThankYouLetter.SelectedIndex), _
                              nStatus, _
                              Format(Date.Now, DateFormat), _
                              optUserID, _
                              Format(Date.Now, DateFormat), _
                              optUserID, _
                              generate_payment_type(), _
                              generate_payment_details(), _
                              iAccounts(cmbAccount.SelectedIndex), _
                              iOrganizations(cmbOrganization.SelectedIndex), _
                              lblBatchNo.Tag, _
                              idJournal _
                              ) Then

                SetMode(1)
                If nStatus >= 2 Then
                    lblDetails.Text = "Donation Deleted"
                Else
                    lblDetails.Text = "Donation Restored"
                End If
            Else
                If nStatus >= 2 Then
                    lblDetails.Text = "Delete Error"
                Else
                    lblDetails.Text = "Restore Error"
                End If
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If good_to_go() Then
            Me.Cursor = Cursors.WaitCursor

            ' This is the same argument list as the delete path, but with the status taken from
            ' the combo as the user left it.
            If UpdateDonation(DonationID, _
                              iDonor(cmbDonor.SelectedIndex), _
                              iCampaign(cmbCampaign.SelectedIndex), _
                              Format(CDate(cmbDate.Text), DateFormat), _
                              txtValue.Text, _
                              iCurrency(cmbCurrency.SelectedIndex), _
                              iPledge(cmbPledge.SelectedIndex), _
                              -CInt(chkThankYouLetter.Checked), _
                              iThankYou(cmbThankYouLetter.SelectedIndex), _
                              cmbStatus.SelectedIndex, _
                              Format(Date.Now, DateFormat), _
                              optUserID, _
                              Format(Date.Now, DateFormat), _
                              optUserID, _
                              generate_payment_type(), _
                              generate_payment_details(), _
                              iAccounts(cmbAccount.SelectedIndex), _
                              iOrganizations(cmbOrganization.SelectedIndex), _
                              lblBatchNo.Tag, _
                              idJournal _
                              ) Then

                SetMode(1)
                lblDetails.Text = "Donation Updated"
            Else
                lblDetails.Text = "Update Error!"
            End If

            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If good_to_go() Then
            Me.Cursor = Cursors.WaitCursor

            ' -CInt(Checked) turns the checkbox into 1 or 0, because in VB CInt(True) is -1.
            If InsertDonation(iDonor(cmbDonor.SelectedIndex), _
                              iCampaign(cmbCampaign.SelectedIndex), _
                              Format(CDate(cmbDate.Text), DateFormat), _
                              txtValue.Text, _
                              iCurrency(cmbCurrency.SelectedIndex), _
                              iPledge(cmbPledge.SelectedIndex), _
                              -CInt(chkThankYouLetter.Checked), _
                              iThankYou(cmbThankYouLetter.SelectedIndex), _
                              cmbStatus.SelectedIndex, _
                              Format(Date.Now, DateFormat), _
                              optUserID, _
                              Format(Date.Now, DateFormat), _
                              optUserID, _
                              generate_payment_type(), _
                              generate_payment_details(), _
                              iAccounts(cmbAccount.SelectedIndex), _
                              iOrganizations(cmbOrganization.SelectedIndex), _
                              lblBatchNo.Tag, _
                              idJournal _
                              ) Then

                SetMode(1)
                lblDetails.Text = "Donation Added"
            Else
                lblDetails.Text = "Add Error!"
            End If

            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Returns the payment type from the radio group as 0 to 3. It falls back to 3 (rb4) when none
    ''' of rb1 to rb3 is checked.
    ''' </summary>
    Private Function generate_payment_type() As Short
        If rb1.Checked Then
            Return 0
        ElseIf rb2.Checked Then
            Return 1
        ElseIf rb3.Checked Then
            Return 2
        Else
            Return 3
        End If
    End Function
    ''' <summary>
    ''' Entries from index 2 onward map to icc with an offset of two, so index 5 returns icc(3).
    ''' Index 0 returns 0, meaning no tender is linked. Index 1 is the add-tender entry handled by
    ''' cmbPaymentDetails_SelectedIndexChanged.
    ''' </summary>
    Private Function generate_payment_details() As Short
        If cmbPaymentDetails.SelectedIndex > 0 Then
            Return icc(cmbPaymentDetails.SelectedIndex - 2)
        Else
            Return 0
        End If
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks run in order and each failure overwrites lblDetails, so the message shown belongs to
    ''' the last failing check. A blank donor with value "-5" therefore reports the sign rule.
    ''' </summary>
    Private Function good_to_go() As Boolean
        Dim bln As Boolean = True

        If cmbDonor.Text = "" Then
            lblDetails.Text = "Please enter Donor Name"
            bln = False
        ElseIf txtValue.Text = "" Or Not IsNumeric(txtValue.Text) Then
            lblDetails.Text = "Please enter Donation value"
            bln = False
        End If

        ' CInt rounds before comparing, so "-0.4" becomes 0 and passes this check, while "-5"
        ' fails it.
        If IsNumeric(txtValue.Text) Then
            If CInt(txtValue.Text) < 0 Then
                lblDetails.Text = "Donation value must be a positive integer"
                bln = False
            End If
        End If

        Return bln
    End Function

    ''' <summary>
    ''' Every keystroke drops the loaded donation and rebuilds the list from the new filter text.
    ''' </summary>
    Private Sub txtFilterDonor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilterDonor.TextChanged
        DonationID = -1
        SetMode(1)
        txtFilterDonor.Focus()
        ' Focus returns to the filter box with the caret at the end, so the user can keep typing
        ' after the list reloads.
        txtFilterDonor.Select(txtFilterDonor.Text.Length, 0)
    End Sub

    Private Sub txtFilterCampaign_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilterCampaign.TextChanged
        DonationID = -1
        SetMode(1)
        txtFilterCampaign.Focus()
        txtFilterCampaign.Select(txtFilterCampaign.Text.Length, 0)
    End Sub

    ''' <summary>
    ''' Guarded by blnLoading because frmDonate_Load sets this index itself before the first load.
    ''' </summary>
    Private Sub cmbFilterStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFilterStatus.SelectedIndexChanged
        If Not blnLoading Then
            DonationID = -1
            SetMode(1)
            cmbFilterStatus.Focus()
        End If
    End Sub

    Private Sub cmbOrderBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrderBy.SelectedIndexChanged
        If Not blnLoading Then
            DonationID = -1
            SetMode(1)
            cmbOrderBy.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Pledges depend on both donor and campaign, so a change to either one reloads the pledge list
    ''' with nothing preselected.
    ''' </summary>
    Private Sub cmbDonor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDonor.SelectedIndexChanged
        If Not blnLoading Then
            GetListOfPledgesDrop(cmbPledge, iPledge, iDonor(cmbDonor.SelectedIndex), iCampaign(cmbCampaign.SelectedIndex), iPledgeValue, iPledgeCurrency, -1)
            cmbPledge.Focus()
        End If
    End Sub

    Private Sub cmbCampaign_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCampaign.SelectedIndexChanged
        If Not blnLoading Then
            GetListOfPledgesDrop(cmbPledge, iPledge, iDonor(cmbDonor.SelectedIndex), iCampaign(cmbCampaign.SelectedIndex), iPledgeValue, iPledgeCurrency, -1)
            cmbPledge.Focus()
        End If
    End Sub

    ''' <summary>
    ''' "-" means no pledge, so the value and currency become editable with the currency reset to
    ''' the first entry. A real pledge copies its stored value and currency, from the same index,
    ''' into the editor.
    ''' </summary>
    Private Sub cmbPledge_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPledge.SelectedIndexChanged
        If cmbPledge.Text = "-" Then
            txtValue.Text = ""
            txtValue.Enabled = True

            cmbCurrency.SelectedIndex = 0
            cmbCurrency.Select()
            cmbCurrency.Enabled = True
        Else
            txtValue.Text = iPledgeValue(cmbPledge.SelectedIndex)
            cmbCurrency.Text = iPledgeCurrency(cmbPledge.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Loads the single selected donation, whose ID is in the item's Tag, into the editor and
    ''' switches to mode 2. If the load fails the form returns to add mode, and a selection count
    ''' other than 1 changes nothing.
    ''' </summary>
    Private Sub lvDonation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvDonation.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor

        Dim dsData As New DataSet

        If lvDonation.SelectedItems.Count = 1 Then
            If GetDonationInfo(dsData, lvDonation.SelectedItems(0).Tag) Then
                ' Raised before any control is filled so the donor, campaign and radio handlers do
                ' not reload pledges or tenders halfway through the load.
                blnLoading = True
                DonationID = lvDonation.SelectedItems(0).Tag

                'GROUP BOX
                grbDetails.Text = "Details - Donation " & DonationID

                'DETAIL LABELS
                lblDetails.Text = ""

                ' Setting Text selects the matching combo entry, and the iDonor and iCampaign
                ' lookups below read from that selection.
                cmbDonor.Text = dsData.Tables(0).Rows(0).Item("FirstName") & " " & dsData.Tables(0).Rows(0).Item("LastName")

                cmbCampaign.Text = dsData.Tables(0).Rows(0).Item("CmpName")
                cmbDate.Text = CDate(dsData.Tables(0).Rows(0).Item("aDate"))

                ' When a pledge is linked it is preselected and its journal ID is kept for the
                ' next save; PledgeID 0 reloads the list without a pledge and clears the journal
                ' link.
                If dsData.Tables(0).Rows(0).Item("PledgeID") <> 0 Then
                    GetListOfPledgesDrop(cmbPledge, iPledge, iDonor(cmbDonor.SelectedIndex), iCampaign(cmbCampaign.SelectedIndex), iPledgeValue, iPledgeCurrency, dsData.Tables(0).Rows(0).Item("PledgeID"))
                    idJournal = GetPledgeIDJournal(dsData.Tables(0).Rows(0).Item("PledgeID"))
                Else
                    GetListOfPledgesDrop(cmbPledge, iPledge, iDonor(cmbDonor.SelectedIndex), iCampaign(cmbCampaign.SelectedIndex), iPledgeValue, iPledgeCurrency, 0)
                    idJournal = 0
                End If

                txtValue.Text = dsData.Tables(0).Rows(0).Item("Value")
                cmbCurrency.Text = dsData.Tables(0).Rows(0).Item("CurrencyName")

                GetListOfAccountsDrop(cmbAccount, iAccounts, dsData.Tables(0).Rows(0).Item("AccountID"))
                GetListOfOrganizationsDrop(cmbOrganization, iOrganizations, dsData.Tables(0).Rows(0).Item("OrganizationID"))

                lblBatchNo.Text = GetBatchName(dsData.Tables(0).Rows(0).Item("BatchID"))
                lblBatchNo.Tag = dsData.Tables(0).Rows(0).Item("BatchID")

                chkThankYouLetter.Checked = dsData.Tables(0).Rows(0).Item("TYSend")
                If chkThankYouLetter.Checked Then
                    GetListOfLettersDrop(cmbThankYouLetter, iThankYou, 0, dsData.Tables(0).Rows(0).Item("TYID"))
                Else
                    cmbThankYouLetter.Text = "-"
                End If

                ' The stored status is used directly as the combo index, so status values and
                ' combo entries must stay in the same order.
                cmbStatus.SelectedIndex = dsData.Tables(0).Rows(0).Item("Status")

                'DETAIL LABELS
                lblAddedDate.Text = Format(CDate(dsData.Tables(0).Rows(0).Item("AddDate")), DateFormat)
                ' The two user names are read by position (columns 0 and 1) from whatever row
                ' GetDonationInfo returns, so a change to that query's column order would change
                ' these labels.
                lblAddedUser.Text = dsData.Tables(0).Rows(0).Item(0)
                lblAddedUser.Tag = dsData.Tables(0).Rows(0).Item("AddDate")

                lblModifiedDate.Text = Format(CDate(dsData.Tables(0).Rows(0).Item("ModifyDate")), DateFormat)
                lblModifiedUser.Text = dsData.Tables(0).Rows(0).Item(1)
                lblModifiedUser.Tag = dsData.Tables(0).Rows(0).Item("ModifyUser")

                ' The radio is set before the tender list is filled. With blnLoading raised, a
                ' CheckedChanged from rb1 or rb2 clears and disables the details combo, so filling
                ' it afterwards keeps the loaded tender.
                If dsData.Tables(0).Rows(0).Item("PaymentType") = 0 Then
                    rb1.Checked = True
                    GetListOfTendersCCDrop(cmbPaymentDetails, iDonor(cmbDonor.SelectedIndex), icc, dsData.Tables(0).Rows(0).Item("PaymentDetails"))
                    cmbPaymentDetails.Enabled = True
                ElseIf dsData.Tables(0).Rows(0).Item("PaymentType") = 1 Then
                    rb2.Checked = True
                    GetListOfTendersChecksDrop(cmbPaymentDetails, iDonor(cmbDonor.SelectedIndex), icc, dsData.Tables(0).Rows(0).Item("PaymentDetails"))
                    cmbPaymentDetails.Enabled = True
                ElseIf dsData.Tables(0).Rows(0).Item("PaymentType") = 2 Then
                    rb3.Checked = True
                    cmbPaymentDetails.Items.Clear()
                    cmbPaymentDetails.Enabled = False
                Else
                    rb4.Checked = True
                    cmbPaymentDetails.Items.Clear()
                    cmbPaymentDetails.Enabled = False
                End If

                ' The flag is lowered before SetMode(2) so the handlers react normally to the
                ' user's edits from here on.
                blnLoading = False
                SetMode(2)
            Else
                SetMode(1)
            End If
        End If
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Unchecking shows "-" and locks the letter combo.
    ''' </summary>
    Private Sub chkThankYouLetter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThankYouLetter.CheckedChanged
        If chkThankYouLetter.Checked Then
            cmbThankYouLetter.Enabled = True
        Else
            cmbThankYouLetter.Text = "-"
            cmbThankYouLetter.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' These handlers do not test rb1.Checked, so they run both when rb1 becomes checked and when
    ''' it becomes unchecked. Outside loading they list the donor's card tenders, and only when a
    ''' donor is selected.
    ''' </summary>
    Private Sub rb1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        If Not blnLoading Then
            If cmbDonor.SelectedIndex >= 0 Then
                GetListOfTendersCCDrop(cmbPaymentDetails, iDonor(cmbDonor.SelectedIndex), icc, -1)
                cmbPaymentDetails.Enabled = True
            End If
        Else
            ' During loading the details combo is emptied and disabled. Any tender list needed is
            ' filled by the code that set the radio.
            cmbPaymentDetails.Items.Clear()
            cmbPaymentDetails.Enabled = False
        End If
    End Sub
    Private Sub rb2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged
        If Not blnLoading Then
            If cmbDonor.SelectedIndex >= 0 Then
                GetListOfTendersChecksDrop(cmbPaymentDetails, iDonor(cmbDonor.SelectedIndex), icc, -1)
                cmbPaymentDetails.Enabled = True
            End If
        Else
            cmbPaymentDetails.Items.Clear()
            cmbPaymentDetails.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Payment types 3 and 4 have no tender details, so the combo is emptied and disabled.
    ''' </summary>
    Private Sub rb3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb3.CheckedChanged
        If Not blnLoading Then
            cmbPaymentDetails.Items.Clear()
            cmbPaymentDetails.Enabled = False
        End If
    End Sub
    Private Sub rb4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb4.CheckedChanged
        If Not blnLoading Then
            cmbPaymentDetails.Items.Clear()
            cmbPaymentDetails.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Index 1 is the add-tender entry. Choosing it opens the card or check dialog for the selected
    ''' donor, picked by rb1, with rb2 as the only other radio that enables this combo.
    ''' </summary>
    Private Sub cmbPaymentDetails_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPaymentDetails.SelectedIndexChanged
        If Not blnLoading Then
            If cmbPaymentDetails.SelectedIndex = 1 Then 'We are adding a new tender
                If rb1.Checked Then
                    Dim frmCC As New frmTendersCC

                    frmCC.DefaultName = cmbDonor.Text
                    frmCC.DonorID = iDonor(cmbDonor.SelectedIndex)
                    frmCC.ShowDialog()

                    ' A nonzero ID means a tender was saved, so the list is refilled with it
                    ' preselected. The flag is raised so the refill cannot land on index 1 and
                    ' reopen the dialog.
                    If Not frmCC.CCID = 0 Then
                        blnLoading = True
                        GetListOfTendersCCDrop(cmbPaymentDetails, iDonor(cmbDonor.SelectedIndex), icc, frmCC.CCID)
                        blnLoading = False
                    Else
                        blnLoading = True
                        ' With no tender saved, the selection goes back to index 0, so
                        ' generate_payment_details returns 0 for this payment.
                        cmbPaymentDetails.SelectedIndex = 0
                        blnLoading = False
                    End If
                Else
                    ' The check path follows the same pattern as the card path above, using the
                    ' check dialog and the check tender list.
                    Dim frmCheck As New frmTendersChecks

                    frmCheck.DefaultName = cmbDonor.Text
                    frmCheck.DonorID = iDonor(cmbDonor.SelectedIndex)
                    frmCheck.ShowDialog()

                    If Not frmCheck.CheckID = 0 Then
                        blnLoading = True
                        GetListOfTendersChecksDrop(cmbPaymentDetails, iDonor(cmbDonor.SelectedIndex), icc, frmCheck.CheckID)
                        blnLoading = False
                    Else
                        blnLoading = True
                        cmbPaymentDetails.SelectedIndex = 0
                        blnLoading = False
                    End If
                End If
            End If
        End If
    End Sub

End Class
End Namespace
