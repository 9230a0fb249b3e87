' A Windows form for maintaining occasion types: it lists them, loads a picked one into the
' editor, and adds, updates, deletes or restores entries. Mode 1 clears the editor, reloads the
' list and enables only Add; mode 2 follows a successful load of the selected row and enables only
' Update and Delete/Restore. The selection handler stores the chosen ID in OccasionTypeID, which
' the Update and Delete/Restore handlers then send back to the database helpers.
Namespace fundraising
Public Class frmOccasionsTypes
    Private mode As Short
    ''' <summary>
    ''' Set only by the selection handler; ClearAll and mode 1 leave the last value in place.
    ''' </summary>
    Private OccasionTypeID As Short 'selected


    Private Sub frmOccasions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetMode(1)
    End Sub

    ''' <summary>
    ''' Mode 1 reloads the list with -1 as the third argument, while the Update handler passes the
    ''' current ID there instead.
    ''' </summary>
    Sub SetMode(ByVal intMode As Short)
        mode = intMode
        If mode = 1 Then
            Call ClearAll()
            ' -CShort(True) is -(-1) = 1 and -CShort(False) is 0, so the deleted checkbox becomes
            ' a 1/0 flag.
            Call GetListOfOccasionsTypes(lvOccasionTypes, -CShort(chkDeleted.Checked), -1)
            Button2.Enabled = True
            Button4.Enabled = False
            Button3.Enabled = False
        Else
            Button2.Enabled = False
            Button4.Enabled = True
            Button3.Enabled = True
        End If
        If chkDeleted.Checked = True Then
            Button4.Text = "Delete"
        Else
            Button4.Text = "Restore"
        End If
    End Sub
    Private Sub ClearAll()
        'clear fields
        lblDetails.Text = ""
        txtName.Text = ""
        chkActive.Checked = True
        rb1.Checked = True
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps the radio buttons to frequency codes 1, 2 or 3; the selection handler maps them back,
    ''' sending any other stored value to rb3.
    ''' </summary>
    Private Function Set_Occasion_Types() As Short
        If rb1.Checked = True Then
            Return 1
        ElseIf rb2.Checked = True Then
            Return 2
        Else
            Return 3
        End If
    End Function


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Every action handler jumps to EventExitSub on error so the wait cursor is always
        ' restored.
        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
            GoTo EventExitSub
        End If
        Dim stTemp(2) As Object
        ' The name goes on as typed; InsertOccasionsTypes escapes its quotes.
        stTemp(0) = txtName.Text
        stTemp(1) = Me.Set_Occasion_Types()
        ' Stores 1 when Active is checked and 0 otherwise, by the same negated-Boolean rule.
        stTemp(2) = -CInt(chkActive.Checked)

        If InsertOccasionsTypes(stTemp) = True Then
            SetMode(1)
            lblDetails.Text = "Occasion Type Added"
        Else
            lblDetails.Text = "Add Error!"
        End If


EventExitSub:
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
            GoTo EventExitSub
        End If

        If UpdateOccasionsTypes(OccasionTypeID, txtName.Text, Me.Set_Occasion_Types, -CShort(chkActive.Checked)) = True Then
            Call GetListOfOccasionsTypes(lvOccasionTypes, -CShort(chkDeleted.Checked), OccasionTypeID)
            ' Stays in mode 2 so the updated record remains open for more edits.
            SetMode(2)
            lblDetails.Text = "Occasion Type Updated"
        Else
            lblDetails.Text = "Update Error!"
        End If

EventExitSub:
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
            GoTo EventExitSub
        End If

        ' The fourth argument comes from the deleted checkbox rather than chkActive: checked gives
        ' -CShort(False) = 0 and unchecked gives -CShort(True) = 1.
        If UpdateOccasionsTypes(OccasionTypeID, txtName.Text, Me.Set_Occasion_Types, -CShort(Not chkDeleted.Checked)) = True Then
            SetMode(1)
            If chkDeleted.Checked = True Then
                lblDetails.Text = "Occasion Type Deleted"
            Else
                lblDetails.Text = "Occasion Type Restored"
            End If
        Else
            If chkDeleted.Checked = True Then
                lblDetails.Text = "Delete Error"
            Else
                lblDetails.Text = "Restore Error"
            End If
        End If


EventExitSub:
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        SetMode(1)
    End Sub

    Private Sub lvCmp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvOccasionTypes.SelectedIndexChanged
        If lvOccasionTypes.SelectedItems.Count > 0 Then

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' The item's Tag holds the record ID, converted implicitly to Short.
            OccasionTypeID = lvOccasionTypes.SelectedItems(0).Tag
            Dim ds As New DataSet
            If GetOccasionsTypesInfo(ds, OccasionTypeID) = True Then
                lblDetails.Text = ""
                ' Only row 0 is read, so a successful lookup is assumed to return at least one
                ' row.
                txtName.Text = ds.Tables(0).Rows(0).Item("name")
                Select Case CInt(ds.Tables(0).Rows(0).Item("frequency"))
                    Case 1
                        rb1.Checked = True
                    Case 2
                        rb2.Checked = True
                    Case Else
                        rb3.Checked = True
                End Select

                chkActive.Checked = ds.Tables(0).Rows(0).Item("Active")


                SetMode(2)
            Else
                ' A failed lookup clears the editor and goes back to Add mode.
                SetMode(1)

            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub chkDeleted_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDeleted.CheckedChanged
        ' Toggling the deleted filter resets the editor and reloads the list using the new flag.
        Call SetMode(1)
    End Sub
End Class
End Namespace
