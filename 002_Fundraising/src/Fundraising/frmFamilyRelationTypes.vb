' Maintains family relation type records. A list view shows records filtered by the deleted
' checkbox, and selecting one loads its name and active flag into the editor. Buttons add, update,
' flip the flag or cancel, and every path ends in SetMode. Mode 1 clears the editor and reloads
' the list for adding, and mode 2 enables editing of the record whose ID was stored on selection.
' The update and flag buttons rely on that stored ID, which is why only mode 2 enables them.
Namespace fundraising
Public Class frmFamilyRelationTypes
    ''' <summary>
    ''' 1 means list/add state and 2 means a loaded record is being edited; it is changed only
    ''' through SetMode.
    ''' </summary>
    Dim mode As Short
    ''' <summary>
    ''' ID of the record last loaded from the list view; Button3 and Button4 write back to this ID.
    ''' </summary>
    Dim FamilyRelationTypeID As Short
    Private Sub frmFamilyRelationTypes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetMode(1)
    End Sub

    Sub SetMode(ByVal intMode As Short)
        mode = intMode
        If mode = 1 Then
            ClearAll()
            ' CShort(True) is -1 in VB, so negating turns the checkbox into 1 or 0; -1 is passed
            ' where Button3 passes the edited record's ID.
            GetListOfFamilyRelationTypes(lvFamilyRelations, -CShort(chkDeleted.Checked), -1)

            Button2.Enabled = True
            Button4.Enabled = False
            Button3.Enabled = False

        Else
            Button2.Enabled = False
            Button4.Enabled = True
            Button3.Enabled = True
        End If
        ' This runs in both modes, so the Button4 caption follows chkDeleted even while a record
        ' is being edited.
        If chkDeleted.Checked = True Then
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
        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
        Else
            Dim args(1) As Object
            args(0) = txtName.Text
            args(1) = -CInt(chkActive.Checked)
            If InsertFamilyRelationTypes(args) = True Then
                ' SetMode(1) runs ClearAll, which blanks lblDetails, so the status message must be
                ' set after this call or it would be wiped.
                SetMode(1)
                lblDetails.Text = "Family Relation Type Added"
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
            ' The active flag goes in as 1 or 0; for example, checked gives CShort(True) = -1,
            ' negated to 1.
            If UpdateFamilyRelationTypes(FamilyRelationTypeID, txtName.Text, -CShort(chkActive.Checked)) = True Then
                GetListOfFamilyRelationTypes(lvFamilyRelations, -CShort(chkDeleted.Checked), FamilyRelationTypeID)
                ' Mode is already 2 here, so this only refreshes button states and the caption;
                ' the list was reloaded just above with this ID.
                SetMode(2)
                lblDetails.Text = "Family Relation Type Updated"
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
            ' The flag comes from the inverse of chkDeleted, not from chkActive: checked gives Not
            ' True, which becomes 0, and unchecked gives 1.
            If UpdateFamilyRelationTypes(FamilyRelationTypeID, txtName.Text, -CShort(Not chkDeleted.Checked)) = True Then
                SetMode(1)
                If chkDeleted.Checked = True Then
                    lblDetails.Text = "Family Relation Type Deleted"
                Else
                    lblDetails.Text = "Family Relation Type Restored"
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

    Private Sub lvCmp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvFamilyRelations.SelectedIndexChanged
        If lvFamilyRelations.SelectedItems.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' The list item's Tag carries the record ID, which is kept in the field so later
            ' button clicks know which record to update.
            FamilyRelationTypeID = CShort(lvFamilyRelations.SelectedItems(0).Tag)
            Dim ds As DataSet = New DataSet
            If GetFamilyRelationTypesInfo(ds, FamilyRelationTypeID) = True Then
                lblDetails.Text = ""
                ' Only the first row of the first returned table is read.
                txtName.Text = CStr(ds.Tables(0).Rows(0).Item("name"))
                chkActive.Checked = CBool(ds.Tables(0).Rows(0).Item("Active"))
                SetMode(2)
            Else
                ' A failed lookup falls back to list mode, which clears the editor.
                SetMode(1)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub chkDeleted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDeleted.CheckedChanged
        ' Changing the filter reloads the list and drops any record being edited.
        SetMode(1)
    End Sub
End Class
End Namespace
