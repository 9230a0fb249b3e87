' Maintains campaign records through a list and a set of edit fields. Selecting a list item loads
' that campaign into the fields, and the buttons add it, update it, or flip its active flag to
' delete or restore it. The mode field tracks whether the fields hold a new entry (1) or a loaded
' campaign (2), and SetMode enables the buttons to match. CmpID is set on selection and reused by
' the update and delete handlers, which this form enables only in mode 2. The show-active checkbox
' decides which campaigns are listed and whether the fourth button deletes or restores.
Option Strict On
Option Explicit On

Namespace fundraising
Public Class frmCmp
    Inherits System.Windows.Forms.Form

    Private mode As Short
    Private CmpID As Short

    Private Sub frmCmp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetMode(1)
    End Sub

    ''' <summary>
    ''' Mode 1 clears the fields and reloads the list, leaving only adding possible. Any other value
    ''' enables update and delete/restore for the loaded campaign. In either mode, the fourth
    ''' button's caption follows the list filter.
    ''' </summary>
    Public Sub SetMode(ByVal intMode As Short)

        mode = intMode
        If mode = 1 Then
            ClearAll()
            ' Negating CShort of a Boolean gives 1 for checked and 0 for unchecked, because True
            ' converts to -1.
            GetListOfCmp(lvCmp, -CShort(chkShowActive.Checked), -1)
            Button2.Enabled = True
            Button4.Enabled = False
            Button3.Enabled = False
        Else
            Button2.Enabled = False
            Button4.Enabled = True
            Button3.Enabled = True

        End If
        If chkShowActive.Checked Then
            Button4.Text = "Delete"
        Else
            Button4.Text = "Restore"
        End If
    End Sub

    Private Sub ClearAll()
        lblDetails.Text = ""
        txtName.Text = ""
        txtText1.Text = ""
        txtText2.Text = ""
        txtCID.Text = ""

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor

        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
        Else
            ' The texts go on as typed; InsertCmp escapes their quotes.
            If InsertCmp(txtName.Text, _
                                 txtText1.Text, _
                                 txtText2.Text, _
                                 txtCID.Text, -CShort(chkActive.Checked)) = True Then
                SetMode(1)
                lblDetails.Text = "Campaign Added"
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
        ElseIf CmpID = 1 And chkActive.Checked = False Then
            lblDetails.Text = "You can't delete the default campaign"
        Else
            If UpdateCmp(CmpID, txtName.Text, _
                                 txtText1.Text, _
                                 txtText2.Text, _
                                 txtCID.Text, -CShort(chkActive.Checked)) = True Then
                GetListOfCmp(lvCmp, -CShort(chkShowActive.Checked), CmpID)
                SetMode(2)
                lblDetails.Text = "Campaign Updated"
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
        ElseIf usrRights(3) = False Then
            lblDetails.Text = "You don't have permission!"
        ElseIf CmpID = 1 Then
            lblDetails.Text = "You can't delete the default campaign"
        Else
            ' Deleting and restoring reuse the update call with the active flag inverted from the
            ' list filter. When viewing active campaigns, Not True gives 0 and marks the campaign
            ' inactive. When viewing inactive ones, it gives 1 and reactivates it.
            If UpdateCmp(CmpID, txtName.Text, _
                                 txtText1.Text, _
                                 txtText2.Text, _
                                 txtCID.Text, -CShort(Not chkShowActive.Checked)) = True Then
                ' Returning to mode 1 clears the fields and reloads the list under the same
                ' filter.
                SetMode(1)

                If chkShowActive.Checked Then
                    lblDetails.Text = "Campaign Deleted"
                Else
                    lblDetails.Text = "Campaign Restored"

                End If
            Else
                If chkShowActive.Checked Then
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


    Private Sub lvCmp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvCmp.SelectedIndexChanged
        If lvCmp.SelectedItems.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' The item's Tag carries the campaign ID, which is kept in CmpID for the later update
            ' and delete calls.
            CmpID = CShort(lvCmp.SelectedItems(0).Tag)
            If GetCmpInfo(CmpID, txtName, txtText1, txtText2, txtCID, chkActive) = True Then
                lblDetails.Text = ""
                SetMode(2)
            Else
                ' If the details can't be loaded, the form resets to an empty new entry rather
                ' than staying in edit mode with stale fields.
                SetMode(1)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub chkShowActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowActive.CheckedChanged
        ' Changing the filter reloads the list and relabels the fourth button.
        SetMode(1)
    End Sub

End Class
End Namespace
