Namespace fundraising
Public Class frmAccountTypes
    ''' <summary>
    ''' 1 means nothing is loaded and only Add is enabled. 2 means a listed account type is loaded,
    ''' with Update and Delete/Restore enabled.
    ''' </summary>
    Private mode As Short
    ''' <summary>
    ''' Holds the id of the row last picked in the list, and Update and Delete/Restore both act on
    ''' it. ClearAll does not reset it, so it keeps the last selection after SetMode(1).
    ''' </summary>
    Private AccTypeID As Short

    Private Sub frmAccountTypes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetMode(1)
    End Sub

    ''' <summary>
    ''' Any mode other than 1 takes the second branch. Button2 is Add, Button3 is Update and Button4
    ''' is Delete/Restore, so the enabled set follows the mode rules above.
    ''' </summary>
    Sub SetMode(ByVal intMode As Short)
        mode = intMode

        If mode = 1 Then
            ClearAll()
            ' -CInt(True) is -(-1) = 1 and -CInt(False) is 0, so a checked filter asks for active
            ' types (1) and an unchecked one for inactive types (0). The update path passes the
            ' edited id where -1 is used here.
            Call GetListOfAccountTypes(lvAccountTypes, CShort(-CInt(chkShowActive.Checked)), -1)
            Button2.Enabled = True
            Button4.Enabled = False
            Button3.Enabled = False
        Else
            Button2.Enabled = False
            Button4.Enabled = True
            Button3.Enabled = True
        End If

        ' Button4's caption follows the filter. With active types shown it deactivates the loaded
        ' type, and with inactive types shown it brings the type back.
        If chkShowActive.Checked = True Then
            Button4.Text = "Delete"
        Else
            Button4.Text = "Restore"
        End If
    End Sub

    Private Sub ClearAll()
        lblDetails.Text = ""
        txtName.Text = ""
        chkActive.Checked = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        ' An empty name is rejected before any database call. The new type's active flag is 1 when
        ' chkActive is checked and 0 otherwise, by the same negation as above.
        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
        ElseIf InsertAccountType(txtName.Text, -CInt(chkActive.Checked)) = True Then
            Call SetMode(1)
            lblDetails.Text = "Account Type Added"
        Else
            lblDetails.Text = "Add Error!"
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Cursors.WaitCursor
        ' Id 1 is the default type. It may be renamed, but Update refuses to clear its active
        ' flag.
        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
        ElseIf AccTypeID = 1 And chkActive.Checked = False Then
            lblDetails.Text = "You can't delete the default account type"
        ElseIf UpdateAccountType(AccTypeID, txtName.Text, CShort(-CInt(chkActive.Checked))) = True Then
            ' The list reloads with the edited id, and then mode 2 keeps the fields and the
            ' Update/Delete buttons. SetMode(1) would clear them.
            Call GetListOfAccountTypes(lvAccountTypes, CShort(-CInt(chkShowActive.Checked)), AccTypeID)
            Call SetMode(2)
            lblDetails.Text = "Account Type Updated"
        Else
            lblDetails.Text = "Update Error!"
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Cursor = Cursors.WaitCursor
        ' The active flag sent is the opposite of the filter. With active types shown (checked),
        ' Not True gives 0 and deactivates the type. Unchecked gives 1 and restores it. The name
        ' is sent back unchanged.
        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
        ElseIf AccTypeID = 1 Then
            lblDetails.Text = "You can't delete the default account type"
        ElseIf UpdateAccountType(AccTypeID, txtName.Text, CShort(-CInt(Not chkShowActive.Checked))) = True Then
            ' Mode 1 reloads the list, and the changed type drops out of the current filter.
            Call SetMode(1)
            If chkShowActive.Checked = True Then
                lblDetails.Text = "Account Type Deleted"
            Else
                lblDetails.Text = "Account Type Restored"
            End If
        Else
            If chkShowActive.Checked = True Then
                lblDetails.Text = "Delete Error"
            Else
                lblDetails.Text = "Restore Error"
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Call SetMode(1)
    End Sub

    Private Sub lvAccountTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvAccountTypes.SelectedIndexChanged
        Dim ds As DataSet

        If lvAccountTypes.SelectedItems.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' A selection change that leaves nothing selected skips this block, so the fields keep
            ' their last values.
            AccTypeID = CShort(lvAccountTypes.SelectedItems(0).Tag)
            ds = New DataSet
            ' Rows(0) is read straight away whenever GetAccountTypeInfo returns True.
            If GetAccountTypeInfo(ds, AccTypeID) = True Then
                lblDetails.Text = ""
                txtName.Text = CStr(ds.Tables(0).Rows(0).Item("AccTypeName"))
                chkActive.Checked = CBool(ds.Tables(0).Rows(0).Item("AccTypeActive"))
                SetMode(2)
            Else
                SetMode(1)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Changing the filter discards any loaded type, because the list is rebuilt for the other
    ''' active state.
    ''' </summary>
    Private Sub chkShowActive_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowActive.CheckedChanged
        Call SetMode(1)
    End Sub
End Class
End Namespace
