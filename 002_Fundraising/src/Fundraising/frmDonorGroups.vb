' Maintains donor groups and their donor memberships on one form that switches between two modes
' held in mode. Mode 1 clears the editor and lists groups filtered by chkDeleted, leaving only
' Button2 (add) usable. Picking a group in lvDonorGroups loads its fields, stores GroupID and
' switches to mode 2. Mode 2 loads that group's members and the donor drop-down, and enables
' Button3, Button4 and the grDonors panel. Each handler that changes data reports its result in
' lblDetails and reloads the affected list. The member list and membership add both read GroupID,
' so a group should be selected before they run.
Namespace fundraising
Public Class frmDonorGroups
    ''' <summary>
    ''' 1 means list mode; any other value means edit mode. It is set only through SetMode.
    ''' </summary>
    Private mode As Short
    ''' <summary>
    ''' Id of the group last picked in lvDonorGroups; 0 until a selection is made.
    ''' </summary>
    Private GroupID As Short
    ''' <summary>
    ''' Passed to GetListOfDonorsDrop along with cmbDonors; cmdAddDonor reads it at the combo's
    ''' SelectedIndex, so entry n is taken as the donor id for item n, with indexes 0 to 10000.
    ''' </summary>
    Private iDonors(10000) As Short

    ''' <summary>
    ''' Refreshes the member list each time the form gains focus, using whatever GroupID holds at
    ''' that moment.
    ''' </summary>
    Private Sub frmDonorGroups_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        GetListOfGroupDonors(lvDonors, GroupID)
    End Sub

    Private Sub frmDonorGroups_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetMode(1)
    End Sub
    Public Sub SetMode(ByVal intMode As Short)
        mode = intMode
        If mode = 1 Then
            ClearAll()
            ' Negating a Boolean gives 1 for True and 0 for False, so the filter flag is 1 when
            ' chkDeleted is ticked.
            GetListOfDonorGroups(lvDonorGroups, -chkDeleted.Checked, -1)
            Button2.Enabled = True
            Button4.Enabled = False
            Button3.Enabled = False
            grDonors.Enabled = False
        Else
            GetListOfGroupDonors(lvDonors, GroupID)
            GetListOfDonorsDrop(cmbDonors, iDonors, -1)
            Button2.Enabled = False
            Button4.Enabled = True
            Button3.Enabled = True
            grDonors.Enabled = True
        End If
        ' Button4's label follows chkDeleted, and Button4_Click uses the same box to pick the
        ' active value it writes and its message.
        If chkDeleted.Checked = True Then
            Button4.Text = "Delete"
        Else
            Button4.Text = "Restore"
        End If
    End Sub
    Private Sub ClearAll()
        lblDetails.Text = ""
        txtName.Text = ""
        txtDetails.Text = ""
        chkActive.Checked = True
        lvDonors.Items.Clear()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        Dim sFields() As Object
        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
        Else
            ReDim sFields(2)
            ' The texts go on as typed; InsertDonorGroup escapes their quotes.
            sFields(0) = txtName.Text
            sFields(1) = txtDetails.Text
            ' CInt(True) is -1, so negating gives 1 for an active group and 0 otherwise.
            sFields(2) = -CInt(chkActive.Checked)
            If InsertDonorGroup(sFields) = True Then
                ' SetMode(1) clears lblDetails, so the success message must be set after it.
                SetMode(1)
                lblDetails.Text = "Donor Group Added"
            Else
                lblDetails.Text = "Add Error!"
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Cursors.WaitCursor
        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
        Else
            If UpdateDonorGroup(GroupID, txtName.Text, txtDetails.Text, -chkActive.Checked) = True Then
                ' Unlike add, this stays in mode 2 and leaves the fields filled so editing can
                ' continue; the list reload passes GroupID instead of -1.
                GetListOfDonorGroups(lvDonorGroups, -chkDeleted.Checked, GroupID)
                SetMode(2)
                lblDetails.Text = "Donor Group Updated"
            Else
                lblDetails.Text = "Update Error!"
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Cursor = Cursors.WaitCursor
        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
        Else
            ' Not comes before negation: ticked gives Not True = False, written as 0; unticked
            ' gives True, written as 1. Name and details are sent again from the text boxes.
            If UpdateDonorGroup(GroupID, txtName.Text, txtDetails.Text, -Not chkDeleted.Checked) = True Then
                SetMode(1)
                If chkDeleted.Checked = True Then
                    lblDetails.Text = "Donor Group Deleted"
                Else
                    lblDetails.Text = "Donor Group Restored"
                End If
            Else
                If chkDeleted.Checked = True Then
                    lblDetails.Text = "Delete Error"
                Else
                    lblDetails.Text = "Restore Error"
                End If
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        SetMode(1)
    End Sub

    Private Sub lvDonorGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvDonorGroups.SelectedIndexChanged
        Dim dsTemp As DataSet
        ' Deselecting also raises this event with nothing selected, and the guard ignores that
        ' case.
        If lvDonorGroups.SelectedItems.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' Each group list item's Tag holds its group id.
            GroupID = CShort(lvDonorGroups.SelectedItems(0).Tag)
            dsTemp = New DataSet
            If GetDonorGroupInfo(dsTemp, GroupID) = True Then
                lblDetails.Text = ""
                txtName.Text = CStr(dsTemp.Tables(0).Rows(0).Item("GroupName"))
                ' GroupDetails may be DBNull, which CStr cannot convert, so that case maps to an
                ' empty box.
                If IsDBNull(dsTemp.Tables(0).Rows(0).Item("GroupDetails")) = False Then
                    txtDetails.Text = CStr(dsTemp.Tables(0).Rows(0).Item("GroupDetails"))
                Else
                    txtDetails.Text = ""
                End If
                chkActive.Checked = CBool(dsTemp.Tables(0).Rows(0).Item("Active"))
                ' The fields are filled before SetMode(2), which does not clear them.
                SetMode(2)
            Else
                ' A failed lookup falls back to list mode, which clears the editor.
                SetMode(1)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub chkDeleted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDeleted.CheckedChanged
        SetMode(1)
    End Sub



    Private Sub cmdDeleteSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteSelected.Click
        Dim lviDonor As ListViewItem
        Dim noError As Short
        Dim noDeleted As Short
        ' Only ticked rows are processed, and each Tag is passed as the membership key. With 3
        ' ticked and 1 failing, the label reads 2 deleted and 1 not deleted; with none ticked it
        ' reports 0 deleted.
        For Each lviDonor In lvDonors.Items
            If lviDonor.Checked = True Then
                If DeleteDonorGroupMembership(CShort(lviDonor.Tag)) = True Then
                    noDeleted += 1
                Else
                    noError += 1
                End If
            End If
        Next
        If noError <> 0 Then
            lblDetails.Text = noDeleted & " memberships deleted successfully!" & ControlChars.NewLine & noError & " memberships were not deleted!"
        Else
            lblDetails.Text = noDeleted & " memberships deleted successfully!"
        End If
        GetListOfGroupDonors(lvDonors, GroupID)
    End Sub

    Private Sub cmdAddDonor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddDonor.Click
        Dim sFields() As Object
        If cmbDonors.SelectedIndex < 0 Then
            lblDetails.Text = "Please select a donor"
            Exit Sub
        End If
        ' Checking first keeps a donor from being added twice to the same group.
        If DonorGroupMembershipExists(iDonors(cmbDonors.SelectedIndex), GroupID) = True Then
            lblDetails.Text = "Membership already exists"
            Exit Sub
        End If
        ' The field order is donor id, then group id.
        ReDim sFields(1)
        sFields(0) = iDonors(cmbDonors.SelectedIndex)
        sFields(1) = GroupID
        If InsertDonorGroupMembership(sFields) = True Then
            lblDetails.Text = "Membership Added!"
            GetListOfGroupDonors(lvDonors, GroupID)
        Else
            lblDetails.Text = "Membership Add Error!"
        End If
    End Sub
End Class
End Namespace
