Namespace fundraising
Partial Public Class frmDonorDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Donor id 0 means the donor is not saved yet, so the address and relation actions below
    ''' refuse to run.
    ''' </summary>
    Public DonorID As Short
    ''' <summary>
    ''' Maps a group combo index to a group id, shifted by one because combo item 0 is a
    ''' placeholder. For example, SelectedIndex 3 reads iDonorGroups(2).
    ''' </summary>
    Private iDonorGroups(10000) As Short
    Dim iDonorTitles(10000) As Short
    Dim iCurrencyPledge(10000) As Short
    Dim iCurrencyDonation(10000) As Short
    Dim iCurrencyBallance(10000) As Short

    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents lvFamilyRelations As System.Windows.Forms.ListView
    Friend WithEvents lvGroups As System.Windows.Forms.ListView
    Friend WithEvents cbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents lvAddresses As System.Windows.Forms.ListView

    Private Sub cmdDeleteRelation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteRelation.Click
        Dim iRelationType As Short
        Dim sLastname, sFirstname As String
        If lvFamilyRelations.SelectedItems.Count = 1 Then
            ' Each list item's Tag holds the relation id, and the relation type is looked up from
            ' it.
            iRelationType = GetFamilyRelationType(lvFamilyRelations.SelectedItems(0).Tag)
            ' Type 0 removes the family member first and then the relation. Type 1 removes only
            ' the relation. Any other type deletes nothing but still refreshes the list.
            If iRelationType = 0 Then
                ' The names go to the member lookup as shown; GetFamilyMemberId escapes them.
                sLastname = lvFamilyRelations.SelectedItems(0).SubItems(2).Text
                ' Columns 2 and 3 of the list must hold the last and first name, as
                ' GetListOfFamilyRelations lays them out.
                sFirstname = lvFamilyRelations.SelectedItems(0).SubItems(3).Text
                If DeleteFamilyMember(GetFamilyMemberId(sLastname, sFirstname, DonorID)) Then
                    ' This runs only after the member was deleted. If it fails, the member is
                    ' already gone.
                    If DeleteFamilyRelation(lvFamilyRelations.SelectedItems(0).Tag) Then
                        lblDetails.Text = "Family Relation Deleted"
                    Else
                        lblDetails.Text = "Delete Error!"
                    End If
                Else
                    lblDetails.Text = "Delete Error!"
                End If
            ElseIf iRelationType = 1 Then
                If DeleteFamilyRelation(lvFamilyRelations.SelectedItems(0).Tag) Then
                    lblDetails.Text = "Family Relation Deleted"
                Else
                    lblDetails.Text = "Delete Error!"
                End If
            End If
            ' The list reloads whatever the outcome, including for relation types other than 0 and
            ' 1.
            GetListOfFamilyRelations(lvFamilyRelations, DonorID, -1)
        Else
            ' Exactly one item must be selected, so a multiple selection also gets this message.
            MsgBox("Select a Family Relation first!", MsgBoxStyle.Information, "Family Relations error!")
        End If

    End Sub

    ''' <summary>
    ''' The group editor opens as a non-modal MDI child. Show returns at once, so nothing here
    ''' reloads after the editor closes.
    ''' </summary>
    Private Sub cmdSetGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetGroups.Click
        Dim newForm As New frmDonorGroups
        newForm.MdiParent = Me.MdiParent
        newForm.Show()

    End Sub

    ''' <summary>
    ''' The Tag of each membership item holds the membership id that is passed to the delete.
    ''' </summary>
    Private Sub cmdDeleteMembership_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteMembership.Click

        If lvGroups.SelectedItems.Count = 1 Then
            If DeleteDonorGroupMembership(lvGroups.SelectedItems(0).Tag) Then
                lblDetails.Text = "Membership Deleted"
                GetListOfDonorGroupMemberships(lvGroups, DonorID, -1)
            Else
                lblDetails.Text = "Delete Error!"
            End If
        Else
            MsgBox("Select a Group Membership first!", MsgBoxStyle.Information, "Check error!")
        End If

    End Sub

    Private Sub cmdAddMembership_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddMembership.Click
        Dim values(1) As Object
        ' An index below 1 rejects both the placeholder at index 0 and no selection at -1.
        If cbGroups.SelectedIndex < 1 Then
            lblDetails.Text = "Select a valid Group"
        ElseIf DonorGroupMembershipExists(DonorID, iDonorGroups(cbGroups.SelectedIndex - 1)) Then
            ' The duplicate check runs before the insert, so an existing membership is never added
            ' twice from this screen.
            lblDetails.Text = "Membership already exists"
        Else
            ' The values go to the insert as donor id first, then group id.
            values(0) = DonorID
            values(1) = iDonorGroups(cbGroups.SelectedIndex - 1)
            If InsertDonorGroupMembership(values) Then
                lblDetails.Text = "Membership Added!"
                ' Resetting to the placeholder means the next add needs a fresh group choice.
                cbGroups.SelectedIndex = 0
                GetListOfDonorGroupMemberships(lvGroups, DonorID, -1)
            Else
                lblDetails.Text = "Membership Add Error!"
            End If
        End If

    End Sub

    Private Sub cmdNewAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewAddress.Click
        ' DonorID 0 means the donor has not been saved yet, so no address can be attached.
        If DonorID <> 0 Then
            Dim newForm As New frmDonorAddresses
            newForm.DonorID = DonorID
            ' ShowDialog blocks, so the list reloads only after the dialog closes.
            newForm.ShowDialog()
            ' The address list reloads after the modal dialog closes, whether or not anything was
            ' saved.
            GetListOfAddresses(lvAddresses, DonorID, -1)
        Else
            MsgBox("Add a donor first!", MsgBoxStyle.Information, "Addresses error!")
        End If
    End Sub

    Private Sub cmdDeleteAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAddress.Click
        If lvAddresses.SelectedItems.Count = 1 Then
            If DeleteDonorAddress(lvAddresses.SelectedItems(0).Tag) Then
                lblDetails.Text = "Address Deleted"
                GetListOfAddresses(lvAddresses, DonorID, -1)
            Else
                lblDetails.Text = "Delete Error!"
            End If
        Else
            MsgBox("Select an Address first!", MsgBoxStyle.Information, "Addresses error!")
        End If

    End Sub

    ''' <summary>
    ''' Double-clicking opens the same address dialog in edit mode for the selected row.
    ''' </summary>
    Private Sub lvAddresses_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvAddresses.DoubleClick
        If lvAddresses.SelectedItems.Count = 1 Then
            Dim newForm As New frmDonorAddresses
            newForm.DonorID = DonorID
            ' Setting DAID from the row's Tag opens the dialog on that existing address. The
            ' new-address path leaves it unset.
            newForm.DAID = lvAddresses.SelectedItems(0).Tag
            newForm.ShowDialog()
            GetListOfAddresses(lvAddresses, DonorID, -1)

        End If
    End Sub

    'Family relations: New Relation offers an existing donor or a new family member.
    Private Sub cmdNewRelation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewRelation.Click
        ' The context menu opens just below the button, at x 0 and y equal to the button's Height.
        If DonorID <> 0 Then
            cms.Show(cmdNewRelation, 0, cmdNewRelation.Height)
        Else
            MsgBox("Add a donor first!", MsgBoxStyle.Information, "Family Relations error!")
        End If
    End Sub

    ''' <summary>
    ''' The dialog is modal, so the relation list reloads only after it closes.
    ''' </summary>
    Private Sub WithExistingDonorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WithExistingDonorToolStripMenuItem.Click
        Dim newForm As New frmFamilyRelationExisting
        newForm.DonorID = DonorID
        newForm.ShowDialog()
        GetListOfFamilyRelations(lvFamilyRelations, DonorID, -1)
    End Sub

    Private Sub WithNewMemberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WithNewMemberToolStripMenuItem.Click
        Dim newForm As New frmFamilyRelationNew
        newForm.DonorID = DonorID
        newForm.ShowDialog()
        GetListOfFamilyRelations(lvFamilyRelations, DonorID, -1)
    End Sub

    ''' <summary>
    ''' DD 1 marks a relation with an existing donor; any other value, one with a family member.
    ''' </summary>
    Private Sub lvFamilyRelations_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFamilyRelations.DoubleClick
        If lvFamilyRelations.SelectedItems.Count = 1 Then
            ' Only type 1 opens the existing-donor dialog, and every other type, 0 included, opens
            ' the new-member dialog. The delete handler instead does nothing for types other than
            ' 0 and 1.
            If GetFamilyRelationType(lvFamilyRelations.SelectedItems(0).Tag) = 1 Then
                Dim newForm As New frmFamilyRelationExisting
                newForm.DonorID = DonorID
                newForm.FamilyRelationID = lvFamilyRelations.SelectedItems(0).Tag
                newForm.ShowDialog()
            Else
                Dim newForm As New frmFamilyRelationNew
                newForm.DonorID = DonorID
                newForm.FamilyRelationID = lvFamilyRelations.SelectedItems(0).Tag
                newForm.ShowDialog()
            End If
            GetListOfFamilyRelations(lvFamilyRelations, DonorID, -1)
        End If
    End Sub

    ''' <summary>
    ''' The relation types editor opens as a non-modal MDI child, so the relation list is not
    ''' refreshed when it closes.
    ''' </summary>
    Private Sub cmdSetRelations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetRelations.Click
        Dim newForm As New frmFamilyRelationTypes
        newForm.MdiParent = Me.MdiParent
        newForm.Show()
    End Sub

End Class
End Namespace
