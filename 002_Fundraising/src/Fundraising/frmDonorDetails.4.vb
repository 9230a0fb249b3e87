Namespace fundraising
Partial Public Class frmDonorDetails
    Inherits System.Windows.Forms.Form

    Public DonorID As Short
    Private iDonorGroups() As Short

    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents lvFamilyRelations As System.Windows.Forms.ListView
    Friend WithEvents lvGroups As System.Windows.Forms.ListView
    Friend WithEvents cbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents lvAddresses As System.Windows.Forms.ListView

    Private Sub cmdDeleteRelation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteRelation.Click
        Dim iRelationType As Short
        Dim sLastname, sFirstname As String
        If lvFamilyRelations.SelectedItems.Count = 1 Then
            iRelationType = GetFamilyRelationType(lvFamilyRelations.SelectedItems(0).Tag)
            ' Type 0 removes the family member first and then the relation. Type 1 removes only
            ' the relation. Any other type deletes nothing but still refreshes the list.
            If iRelationType = 0 Then
                ' The names go to the member lookup as shown; GetFamilyMemberId escapes them.
                sLastname = lvFamilyRelations.SelectedItems(0).SubItems(2).Text
                sFirstname = lvFamilyRelations.SelectedItems(0).SubItems(3).Text
                If DeleteFamilyMember(GetFamilyMemberId(sLastname, sFirstname, DonorID)) Then
                    ' This runs only after the member was deleted. If it fails, the member is
                    ' already gone.
                    If DeleteFamilyRelation(lvFamilyRelations.SelectedItems(0).Tag) Then
                        Me.Close()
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
            ' This still runs after Me.Close(), because Close does not leave the Sub.
            GetListOfFamilyRelations(lvFamilyRelations, DonorID, -1)
        Else
            MsgBox("Select a Family Relation first!", MsgBoxStyle.Information, "Family Relations error!")
        End If

    End Sub

    Private Sub cmdSetGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim newForm As New frmDonorGroups
        newForm.MdiParent = Me.MdiParent
        newForm.Show()

    End Sub

    Private Sub cmdDeleteMembership_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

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

    Private Sub cmdAddMembership_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim values(1) As Object
        If cbGroups.SelectedIndex < 1 Then
            lblDetails.Text = "Select a valid Group"
        ElseIf DonorGroupMembershipExists(DonorID, iDonorGroups(cbGroups.SelectedIndex - 1)) Then
            lblDetails.Text = "Membership already exists"
        Else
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

    Private Sub cmdNewAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' DonorID 0 means the donor has not been saved yet, so no address can be attached.
        If DonorID <> 0 Then
            Dim newForm As New frmDonorAddresses
            newForm.DonorID = DonorID
            ' ShowDialog blocks, so the list reloads only after the dialog closes.
            newForm.ShowDialog()
            GetListOfAddresses(lvAddresses, DonorID, -1)
        Else
            MsgBox("Add a donor first!", MsgBoxStyle.Information, "Addresses error!")
        End If
    End Sub

    Private Sub cmdDeleteAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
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

    Private Sub lvAddresses_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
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

End Class
End Namespace
