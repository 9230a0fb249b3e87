' Maintains organization records on a form: a list view shows organizations filtered by the
' active/inactive checkbox, selecting one loads its details into the text boxes, and buttons add a
' record, save edits, or flip its active flag through InsertOrganization, UpdateOrganization,
' GetOrganizationInfo and GetListOfOrganizations. SetMode switches between list mode (1), where
' fields are cleared and only adding is enabled, and edit mode (2), entered after a record loads,
' where update and delete/restore are enabled. OrgID carries the loaded record between handlers,
' so update and delete act on whatever was last selected.
Namespace fundraising
Public Class frmOrganizations
    ''' <summary>
    ''' Set only by SetMode: 1 is list/add mode, any other value is edit mode.
    ''' </summary>
    Dim mode As Short
    ''' <summary>
    ''' Tag of the last selected list item; record 1 is the default organization and is guarded
    ''' against deactivation.
    ''' </summary>
    Dim OrgID As Short


    Private Sub frmCmp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Start in list mode so the list is filled and the entry fields are empty.
        Call SetMode(1)
    End Sub

    ''' <summary>
    ''' Enables buttons for the mode and relabels Button4; mode 1 also clears all fields and reloads
    ''' the list.
    ''' </summary>
    Public Sub SetMode(ByVal intMode As Short)
        mode = intMode

        If mode = 1 Then
            Call ClearAll()
            ' -CShort(True) is 1 and -CShort(False) is 0, so the list loads active organizations
            ' when the box is checked and inactive ones otherwise.
            Call GetListOfOrganizations(lvOrg, -CShort(chkShowActive.Checked), -1)
            Button2.Enabled = True
            Button4.Enabled = False
            Button3.Enabled = False
        Else
            Button2.Enabled = False
            Button4.Enabled = True
            Button3.Enabled = True
        End If

        ' Viewing active records means Button4 deactivates ("Delete"); viewing inactive ones means
        ' it reactivates ("Restore").
        If chkShowActive.Checked Then
            Button4.Text = "Delete"
        Else
            Button4.Text = "Restore"
        End If

    End Sub
    ''' <summary>
    ''' Empties the status label too, so callers must set any message after calling SetMode(1).
    ''' </summary>
    Private Sub ClearAll()
        lblDetails.Text = ""
        txtName.Text = ""
        txtDetails.Text = ""
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        txtCity.Text = ""
        txtState.Text = ""
        txtZip.Text = ""
        txtCountry.Text = ""
        txtPhone.Text = ""
        txtFax.Text = ""
        txtEmail.Text = ""
        txtCID.Text = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds a new organization from the fields; a blank name is rejected before any insert.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
        Else
            ' The texts go on as typed (InsertOrganization escapes their quotes). -CInt(True)
            ' gives 1 and -CInt(False) gives 0, so the active flag goes out as 1 or 0.
            If InsertOrganization(txtName.Text, txtDetails.Text, txtAddress1.Text, _
                                    txtAddress2.Text, txtCity.Text, txtState.Text, _
                                    txtZip.Text, txtCountry.Text, txtPhone.Text, _
                                    txtFax.Text, txtEmail.Text, txtCID.Text, -CInt(chkActive.Checked)) = True Then
                ' Reset first, then show the message, because SetMode(1) clears lblDetails.
                SetMode(1)
                lblDetails.Text = "Organization Added"
            Else
                lblDetails.Text = "Add Error!"
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves edits to the loaded record, keeping the form in edit mode on success.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Cursors.WaitCursor
        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
        Else
            ' Blocks only deactivating record 1 through the Active box; other edits to it still go
            ' through.
            If OrgID = 1 And chkActive.Checked = False Then
                lblDetails.Text = "You can't delete the default organization"
            Else
                If UpdateOrganization(OrgID, txtName.Text, txtDetails.Text, txtAddress1.Text, _
                                    txtAddress2.Text, txtCity.Text, txtState.Text, _
                                    txtZip.Text, txtCountry.Text, txtPhone.Text, _
                                    txtFax.Text, txtEmail.Text, txtCID.Text, -CInt(chkActive.Checked)) = True Then
                    ' Reloads the list filtered by the record's own Active state, with OrgID as
                    ' the third argument instead of -1.
                    Call GetListOfOrganizations(lvOrg, -CShort(chkActive.Checked), OrgID)
                    SetMode(2)
                    lblDetails.Text = "Organization Updated"
                Else
                    lblDetails.Text = "Update Error!"
                End If
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Flips the active flag of the loaded record: delete when viewing active records, restore when
    ''' viewing inactive ones.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Cursor = Cursors.WaitCursor
        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
        Else
            ' Record 1 is refused here outright, for restore as well as delete.
            If OrgID = 1 Then
                lblDetails.Text = "You can't delete the default organization"
            Else
                ' Sends the inverse of the Active box: an active record (True) goes out as
                ' -CInt(False) = 0, an inactive one as 1.
                If UpdateOrganization(OrgID, txtName.Text, txtDetails.Text, txtAddress1.Text, _
                                    txtAddress2.Text, txtCity.Text, txtState.Text, _
                                    txtZip.Text, txtCountry.Text, txtPhone.Text, _
                                    txtFax.Text, txtEmail.Text, txtCID.Text, -CInt(Not chkActive.Checked)) = True Then
                    ' Back to list mode so the record vanishes from the current filtered list; the
                    ' message comes after because SetMode clears the label.
                    SetMode(1)
                    If chkShowActive.Checked Then
                        lblDetails.Text = "Organization Deleted"
                    Else
                        lblDetails.Text = "Organization Restored"
                    End If
                Else
                    If chkShowActive.Checked Then
                        lblDetails.Text = "Delete Error"
                    Else
                        lblDetails.Text = "Restore Error"
                    End If
                End If
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Cancels editing by discarding the fields and returning to list mode.
        SetMode(1)
    End Sub

    Private Sub lvOrg_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvOrg.SelectedIndexChanged
        ' The event also fires when the selection is cleared, with no items selected; that case is
        ' skipped.
        If lvOrg.SelectedItems.Count > 0 Then
            Dim dsOrg As DataSet
            Me.Cursor = Cursors.WaitCursor
            ' The item's Tag is converted implicitly to Short to become the current record.
            OrgID = lvOrg.SelectedItems.Item(0).Tag
            dsOrg = New DataSet
            If GetOrganizationInfo(dsOrg, OrgID) = True Then
                lblDetails.Text = ""
                ' OrgName is read without a DBNull check, unlike the optional columns below, which
                ' become empty text when null.
                txtName.Text = dsOrg.Tables(0).Rows(0).Item("OrgName")
                If Not IsDBNull(dsOrg.Tables(0).Rows(0).Item("OrgDetails")) Then
                    txtDetails.Text = dsOrg.Tables(0).Rows(0).Item("OrgDetails")
                Else
                    txtDetails.Text = ""
                End If
                If Not IsDBNull(dsOrg.Tables(0).Rows(0).Item("OrgAddress1")) Then
                    txtAddress1.Text = dsOrg.Tables(0).Rows(0).Item("OrgAddress1")
                Else
                    txtAddress1.Text = ""
                End If
                If Not IsDBNull(dsOrg.Tables(0).Rows(0).Item("OrgAddress2")) Then
                    txtAddress2.Text = dsOrg.Tables(0).Rows(0).Item("OrgAddress2")
                Else
                    txtAddress2.Text = ""
                End If
                If Not IsDBNull(dsOrg.Tables(0).Rows(0).Item("OrgCity")) Then
                    txtCity.Text = dsOrg.Tables(0).Rows(0).Item("OrgCity")
                Else
                    txtCity.Text = ""
                End If
                If Not IsDBNull(dsOrg.Tables(0).Rows(0).Item("OrgState")) Then
                    txtState.Text = dsOrg.Tables(0).Rows(0).Item("OrgState")
                Else
                    txtState.Text = ""
                End If
                If Not IsDBNull(dsOrg.Tables(0).Rows(0).Item("OrgZip")) Then
                    txtZip.Text = dsOrg.Tables(0).Rows(0).Item("OrgZip")
                Else
                    txtZip.Text = ""
                End If
                If Not IsDBNull(dsOrg.Tables(0).Rows(0).Item("OrgCountry")) Then
                    txtCountry.Text = dsOrg.Tables(0).Rows(0).Item("OrgCountry")
                Else
                    txtCountry.Text = ""
                End If
                If Not IsDBNull(dsOrg.Tables(0).Rows(0).Item("OrgPhone")) Then
                    txtPhone.Text = dsOrg.Tables(0).Rows(0).Item("OrgPhone")
                Else
                    txtPhone.Text = ""
                End If
                If Not IsDBNull(dsOrg.Tables(0).Rows(0).Item("OrgFax")) Then
                    txtFax.Text = dsOrg.Tables(0).Rows(0).Item("OrgFax")
                Else
                    txtFax.Text = ""
                End If
                If Not IsDBNull(dsOrg.Tables(0).Rows(0).Item("OrgEmail")) Then
                    txtEmail.Text = dsOrg.Tables(0).Rows(0).Item("OrgEmail")
                Else
                    txtEmail.Text = ""
                End If
                If Not IsDBNull(dsOrg.Tables(0).Rows(0).Item("cOrgID")) Then
                    txtCID.Text = dsOrg.Tables(0).Rows(0).Item("cOrgID")
                Else
                    txtCID.Text = ""
                End If
                ' Active is assigned straight to the checkbox, so it is read as a
                ' Boolean-convertible non-null value.
                chkActive.Checked = dsOrg.Tables(0).Rows(0).Item("Active")
                ' Only a successful load enables update and delete/restore.
                SetMode(2)
            Else
                ' On a failed lookup the form falls back to list mode, clearing any fields from a
                ' previous record.
                SetMode(1)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub chkShowActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowActive.CheckedChanged
        ' Switching the filter reloads the list, clears the fields and relabels Button4 between
        ' Delete and Restore.
        SetMode(1)
    End Sub
End Class
End Namespace
