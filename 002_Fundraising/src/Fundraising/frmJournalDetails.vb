Namespace fundraising
Partial Public Class frmJournalDetails
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Zero means the form is editing a journal that has not been saved yet. Load, Button3_Click
    ''' and the donor and honoree handlers branch on it, and a successful insert replaces it with
    ''' the new ID.
    ''' </summary>
    Public JournalID As Short = 0
    ''' <summary>
    ''' These five arrays run parallel to their combo boxes: the GetListOf... calls fill them so
    ''' that entry N holds the database ID for item N of the matching combo. Every save reads an ID
    ''' back through SelectedIndex. There are 10001 slots, indexes 0 to 10000.
    ''' </summary>
    Dim iJournalTypes(10000) As Short
    Dim iCampaigns(10000) As Short
    Dim iCurrencies(10000) As Short
    Dim iPages(10000) As Short
    Dim iDonors(10000) As Short

    ''' <summary>
    ''' This handler runs each time the form regains focus, not only on first show, so the
    ''' drop-downs and lists are refreshed after other windows may have changed the data. It does
    ''' nothing for a journal that has not been saved yet.
    ''' </summary>
    Private Sub frmJournalDetails_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If JournalID <> 0 Then
            ' Each refill takes the ID behind the current selection as its last argument. That is
            ' the same argument that get_journal_details fills from the stored row and ClearAll
            ' sets to -1.
            Call modDatabase.GetListOfCmpDrop2(cmbCampaign, iCampaigns, iCampaigns(cmbCampaign.SelectedIndex))
            Call GetListOfJournalPageTypesDrop(cmbTypes, iJournalTypes, iJournalTypes(cmbTypes.SelectedIndex))
            Call GetListOfCurrencyDrop2(cmbCurrencies, iCurrencies, iCurrencies(cmbCurrencies.SelectedIndex))
            Call GetListOfLettersDrop(cmbPage, iPages, 6, iPages(cmbPage.SelectedIndex))

            ' The donor drop-down is refilled with -1, so any donor picked before the form lost
            ' focus is not passed back in.
            Call GetListOfDonorsDrop(cmbDonors, iDonors, -1)
            Call GetListOfJournalDonors(lvDonors, JournalID)
            Call GetListOfJournalHonorees(lvHonorees, JournalID)
        End If
    End Sub

    Private Sub frmJournalDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' ClearAll runs first so a new journal starts from empty lists and defaults.
        ' get_journal_details then overwrites those defaults for an existing one.
        Call ClearAll()
        If JournalID <> 0 Then
            Call get_journal_details()
            ' Button3_Click chooses between update and insert by this caption, so the caption is
            ' the form's mode flag.
            Button3.Text = "Update"
        Else
            Button3.Text = "Add"
            ' Delete/Restore is disabled because a new journal has no row to act on. Button3_Click
            ' enables it once the insert succeeds.
            Button4.Enabled = False
        End If

        ' The caption is chosen after the stored Active value has been loaded. An inactive journal
        ' therefore opens showing Restore.
        If chkActive.Checked = True Then
            Button4.Text = "Delete"
        Else
            Button4.Text = "Restore"
        End If
    End Sub

    ''' <summary>
    ''' This resets every input to its default. The third argument of each drop-down call is -1
    ''' here, while get_journal_details passes the stored ID in that slot.
    ''' </summary>
    Private Sub ClearAll()

        Call GetListOfCmpDrop2(cmbCampaign, iCampaigns, -1)
        Call GetListOfJournalPageTypesDrop(cmbTypes, iJournalTypes, -1)
        Call GetListOfCurrencyDrop2(cmbCurrencies, iCurrencies, -1)
        txtValue.Text = "0"
        cmbDate.ResetText()
        Call GetListOfLettersDrop(cmbPage, iPages, 6, -1)
        chkActive.Checked = True            'Checked = Active so display Deactivate button
        txtMisc.Text = ""

        Call GetListOfDonorsDrop(cmbDonors, iDonors, -1)

        txtHonoreeFirstName.Text = ""
        txtHonoreeLastName.Text = ""
        lvHonorees.Items.Clear()

    End Sub

    ''' <summary>
    ''' The journal's row is read into a DataSet and copied into the controls. The donor and honoree
    ''' lists are then reloaded. If GetJournalInfo returns False, the controls keep whatever they
    ''' held before.
    ''' </summary>
    Private Sub get_journal_details()

        Me.Cursor = Cursors.WaitCursor
        Dim dds As New DataSet

        If GetJournalInfo(dds, JournalID) Then

            lblDetails.Text = ""
            ' Only row 0 of the first table is read. Each stored ID is converted to Short to match
            ' the parallel arrays.
            Call GetListOfCmpDrop2(cmbCampaign, iCampaigns, CShort(dds.Tables(0).Rows(0).Item("idCampaign")))
            Call GetListOfJournalPageTypesDrop(cmbTypes, iJournalTypes, CShort(dds.Tables(0).Rows(0).Item("JournalTypeID")))
            Call GetListOfCurrencyDrop2(cmbCurrencies, iCurrencies, CShort(dds.Tables(0).Rows(0).Item("idCurrency")))
            txtValue.Text = CStr(dds.Tables(0).Rows(0).Item("PageValue"))
            cmbDate.Text = CDate(dds.Tables(0).Rows(0).Item("JournalDate"))
            ' The page combo is filled with the same argument 6 used in ClearAll and the Activated
            ' handler. The stored PageText is converted to Short and passed in the slot that the
            ' other drop-downs use for a stored ID.
            Call GetListOfLettersDrop(cmbPage, iPages, 6, CShort(dds.Tables(0).Rows(0).Item("PageText")))
            chkActive.Checked = CBool(dds.Tables(0).Rows(0).Item("Active"))
            txtMisc.Text = CStr(dds.Tables(0).Rows(0).Item("JournalDetails"))

            Call GetListOfDonorsDrop(cmbDonors, iDonors, -1)
            Call GetListOfJournalDonors(lvDonors, JournalID)
            Call GetListOfJournalHonorees(lvHonorees, JournalID)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' This discards unsaved edits. The form is cleared, and for a saved journal the stored
        ' values are reloaded.
        Call ClearAll()
        If JournalID <> 0 Then Call get_journal_details()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Delete clears the page's active flag and Restore sets it, as the journal list does.
        If modDatabase.DeleteJournal(JournalID, -CShort(Button4.Text = "Restore")) Then
            ' The box takes the state just written to the database. Example: Restore gives
            ' CShort(True) = -1, negated to 1, so the journal becomes active, the box is checked
            ' and the caption flips to Delete.
            chkActive.Checked = (Button4.Text = "Restore")
            If chkActive.Checked Then
                Button4.Text = "Delete"
                lblDetails.Text = "Journal Restored"
            Else
                Button4.Text = "Restore"
                lblDetails.Text = "Journal Deleted"
            End If
        Else
            ' On failure the caption is left unchanged, so the same action can be tried again.
            lblDetails.Text = Button4.Text & " Error!"
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If Button3.Text = "Update" Then
            Me.Cursor = Cursors.WaitCursor
            ' The IDs come from the parallel arrays at each combo's SelectedIndex. The date is
            ' parsed from the combo text and reformatted with DateFormat. The Active flag becomes
            ' 1 when checked and 0 when not, because CInt(True) is -1.
            If modDatabase.UpdateJournal(JournalID, _
                                iCampaigns(cmbCampaign.SelectedIndex), _
                                iJournalTypes(cmbTypes.SelectedIndex), _
                                iCurrencies(cmbCurrencies.SelectedIndex), _
                                txtValue.Text, _
                                Format(CDate(cmbDate.Text), DateFormat), _
                                iPages(cmbPage.SelectedIndex), _
                                -CInt(chkActive.Checked), txtMisc.Text) Then
                lblDetails.Text = "Journal Updated"
            Else
                lblDetails.Text = "Update Error!"
            End If
            Me.Cursor = Cursors.Default
        Else
            If modDatabase.InsertJournal(iCampaigns(cmbCampaign.SelectedIndex), _
                                iJournalTypes(cmbTypes.SelectedIndex), _
                                iCurrencies(cmbCurrencies.SelectedIndex), _
                                txtValue.Text, _
                                Format(CDate(cmbDate.Text), DateFormat), _
                                iPages(cmbPage.SelectedIndex), _
                                -CInt(chkActive.Checked), txtMisc.Text) Then
                lblDetails.Text = "Journal Added"
                Button3.Text = "Update"
                Button4.Enabled = True
                ' JournalID is read only after a successful insert. From this point the form
                ' behaves as if an existing journal had been opened: Update mode, Delete enabled,
                ' and donors and honorees allowed.
                JournalID = modDatabase.GetJournalId()
            Else
                lblDetails.Text = "Add Error!"
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub cmdAddDonor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddDonor.Click

        ' The checks run in order: the journal must be saved, a donor must be chosen, and the
        ' amount must be numeric. Only the first failing check is reported.
        If JournalID = 0 Then
            MsgBox("Add a journal first!", vbOKOnly + vbInformation, "Donor Error!")
        ElseIf cmbDonors.SelectedIndex < 0 Then
            lblDetails.Text = "Please select a donor"
        ElseIf IsNumeric(txtAmount.Text) = False Then
            lblDetails.Text = "Please add the amount"
        Else
            'Add the pledge
            If Not modDatabase.InsertPledges(iCampaigns(cmbCampaign.SelectedIndex), _
                                            iDonors(cmbDonors.SelectedIndex), _
                                            Format(Now(), DateFormat), _
                                            txtAmount.Text, _
                                            iCurrencies(cmbCurrencies.SelectedIndex), _
                                            1, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, _
                                            JournalID) Then

                lblDetails.Text = "Pledge add error!"

            Else

                'Add the donor to the journal
                If modDatabase.JournalAddDonor(iDonors(cmbDonors.SelectedIndex), _
                                                JournalID, _
                                                txtAmount.Text, _
                                                modDatabase.GetPledgeLastID, _
                                                CDbl(txtAmount.Text) + CDbl(txtValue.Text)) Then

                    ' The whole form is reloaded from the database, not just the donor list.
                    ' Unsaved edits to the journal fields are therefore replaced by the stored
                    ' values.
                    Call get_journal_details()
                    lblDetails.Text = "Donor added!"

                Else
                    lblDetails.Text = "Add error!"
                End If
            End If
        End If
    End Sub

    Private Sub cmdDeleteSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteSelected.Click

        ' The item's Tag holds the journal-donor row ID, the same value SelectedDonorID turns into
        ' a donor ID.
        If lvDonors.SelectedItems.Count = 1 Then
            ' Takes the donor's amount off the page and deletes the pledge made for it.
            If modDatabase.JournalDeleteDonor(CShort(lvDonors.SelectedItems(0).Tag)) Then
                Call get_journal_details()
                lblDetails.Text = "Donor Deleted"
            Else
                lblDetails.Text = "Delete Error!"
            End If
        Else
            MsgBox("Select a Donor first!", vbOKOnly + vbInformation, "Donor Error!")
        End If

    End Sub

    ''' <summary>
    ''' The Communications tab holds the communications with the donor selected on the Donors tab.
    ''' </summary>
    Private Function SelectedDonorID() As Short
        ' The Tag is a journal-donor row ID, so a lookup converts it to the donor's own ID. Zero
        ' is returned when no row is selected or more than one is.
        If lvDonors.SelectedItems.Count = 1 Then Return modDatabase.GetJournalDonorId(CShort(lvDonors.SelectedItems(0).Tag))
        Return 0
    End Function

    Private Sub lvDonors_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDonors.SelectedIndexChanged
        ' With no single donor selected this passes 0. The -1 is the same final argument used
        ' after a communication is deleted.
        GetListOfCommunications(lvCommunications, SelectedDonorID(), -1)
    End Sub

    Private Sub cmdNewCommunication_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewCommunication.Click
        If SelectedDonorID() <> 0 Then
            Dim frmComm As New frmCommunications
            frmComm.DonorID = SelectedDonorID()
            frmComm.ShowDialog()
            ' The dialog's DonorID and CommunicationsID are read back after it closes.
            ' CommunicationsID goes in the final slot, where the other refreshes pass -1.
            GetListOfCommunications(lvCommunications, frmComm.DonorID, frmComm.CommunicationsID)
        Else
            MsgBox("Select a Donor first!", vbOKOnly + vbInformation, "Communications Error!")
        End If
    End Sub

    Private Sub lvCommunications_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvCommunications.DoubleClick
        If lvCommunications.SelectedItems.Count = 1 Then
            Dim frmComm As New frmCommunications
            frmComm.DonorID = SelectedDonorID()
            ' The communication's Tag holds its ID, so the dialog opens that record rather than a
            ' new one.
            frmComm.CommunicationsID = CShort(lvCommunications.SelectedItems(0).Tag)
            frmComm.ShowDialog()
            GetListOfCommunications(lvCommunications, frmComm.DonorID, frmComm.CommunicationsID)
        End If
    End Sub

    Private Sub cmdDeleteCommunication_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteCommunication.Click
        If lvCommunications.SelectedItems.Count = 1 Then
            If DeleteCommunications(CShort(lvCommunications.SelectedItems(0).Tag)) Then
                lblDetails.Text = "Communication Deleted"
                ' The list is rebuilt for the donor still selected, so it only changes if the
                ' donor selection changed.
                GetListOfCommunications(lvCommunications, SelectedDonorID(), -1)
            Else
                lblDetails.Text = "Delete Error!"
            End If
        Else
            MsgBox("Select a Communication first!", vbOKOnly + vbInformation, "Communications Error!")
        End If
    End Sub

    Private Sub cmdAddHonoree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAddHonoree.Click

        ' Honorees attach to a saved journal, so a new one must be added first. Both names are
        ' then required, and the first missing one is reported.
        If JournalID = 0 Then
            MsgBox("Add a journal first!", vbOKOnly + vbInformation, "Honoree Error!")
        Else
            If txtHonoreeFirstName.Text = "" Then
                lblDetails.Text = "Please enter Honoree First Name!"
            Else
                If txtHonoreeLastName.Text = "" Then
                    lblDetails.Text = "Please enter Honoree Last Name!"
                Else
                    If modDatabase.InsertJournalHonoree(txtHonoreeFirstName.Text, txtHonoreeLastName.Text, JournalID) Then
                        lblDetails.Text = "Honoree Added!"
                        ' Only the honoree list is refreshed, so edits to the journal fields are
                        ' kept.
                        Call GetListOfJournalHonorees(lvHonorees, JournalID)
                    Else
                        lblDetails.Text = "Add Error!"
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub cmdDeleteHonoree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDeleteHonoree.Click

        If lvHonorees.SelectedItems.Count = 1 Then
            ' The item's Tag holds the honoree row ID that DeleteJournalHonoree takes.
            If modDatabase.DeleteJournalHonoree(CShort(lvHonorees.SelectedItems(0).Tag)) Then
                lblDetails.Text = "Honoree Deleted"
                Call GetListOfJournalHonorees(lvHonorees, JournalID)
            Else
                lblDetails.Text = "Delete Error!"
            End If
        Else
            MsgBox("Select a Honoree first!", vbOKOnly + vbInformation, "Honoree Error!")
        End If

    End Sub

End Class

End Namespace
