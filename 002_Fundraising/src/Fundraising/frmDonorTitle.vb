' Runs a form for adding, editing, deleting and restoring donor titles, with every database call
' going through shared helpers. The form has two modes. Mode 1 clears the fields, reloads the list
' and enables only Button2 (add). Mode 2 follows a list selection and enables Button3 (update) and
' Button4 (delete or restore). The selection handler stores TitleID, which both edit buttons then
' act on.
Namespace fundraising
Public Class frmDonorTitle
    ''' <summary>
    ''' 1 means adding a new title; 2 means a listed title is selected for editing.
    ''' </summary>
    Private mode As Short
    ''' <summary>
    ''' Set only by the list selection handler. It stays 0 until then, and 0 is treated as the
    ''' default title.
    ''' </summary>
    Private TitleID As Short

    Private Sub frmDonorTitle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetMode(1)
    End Sub

    Sub SetMode(ByVal intMode As Short)
        mode = intMode

        If mode = 1 Then
            ClearAll()
            ' CInt(True) is -1 in VB, so negating gives 1 when chkDeleted is checked and 0 when it
            ' is clear. The -1 third argument differs from the TitleID passed after an update.
            Call GetListOfDonorTitles(lvDonorTitles, CShort(-CInt(chkDeleted.Checked)), -1)
            Button2.Enabled = True
            Button4.Enabled = False
            Button3.Enabled = False
        Else
            Button2.Enabled = False
            Button4.Enabled = True
            Button3.Enabled = True
        End If

        ' Button4's caption follows chkDeleted in both modes, so it always names the action its
        ' click will take.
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
        Dim Params(1) As Object

        Me.Cursor = Cursors.WaitCursor

        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The name goes on as typed; InsertDonorTitle escapes its quotes.
        Params(0) = txtName.Text
        ' Stores the active flag as 1 or 0, using the same sign flip as the list filter.
        Params(1) = -CInt(chkActive.Checked)

        'Insert the new donor title into the database
        If InsertDonorTitle(Params) = True Then
            Call SetMode(1)
            lblDetails.Text = "Donor Title Added"
        Else
            lblDetails.Text = "Add Error!"
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Cursors.WaitCursor

        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Clearing Active on the default title counts as deleting it, so it is refused. Renaming
        ' it is still allowed.
        If TitleID = 0 And chkActive.Checked = False Then
            lblDetails.Text = "You can't delete the default title"
            Me.Cursor = Cursors.Default

            Exit Sub
        End If

        If UpdateDonorTitle(TitleID, txtName.Text, CShort(-CInt(chkActive.Checked))) = True Then
            ' Reloads the list with the same filter and passes TitleID, then stays in mode 2 so
            ' the record remains editable.
            Call GetListOfDonorTitles(lvDonorTitles, CShort(-CInt(chkDeleted.Checked)), TitleID)
            Call SetMode(2)
            lblDetails.Text = "Donor Title Updated"
        Else
            lblDetails.Text = "Update Error!"
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Cursor = Cursors.WaitCursor

        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
            Me.Cursor = Cursors.Default

            Exit Sub
        End If

        ' The default title can be neither deleted nor restored.
        If TitleID = 0 Then
            lblDetails.Text = "You can't delete the default title"
            Me.Cursor = Cursors.Default

            Exit Sub
        End If

        ' With chkDeleted checked, Not gives False, so Active is written as 0 ("Delete"). With it
        ' clear, Active is written as 1 ("Restore").
        If UpdateDonorTitle(TitleID, txtName.Text, CShort(-CInt(Not chkDeleted.Checked))) = True Then
            Call SetMode(1)
            If chkDeleted.Checked = True Then
                lblDetails.Text = "Donor Title Deleted"
            Else
                lblDetails.Text = "Donor Title Restored"
            End If
        Else
            If chkDeleted.Checked = True Then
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

    Private Sub lvCmp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDonorTitles.SelectedIndexChanged
        Dim ds As DataSet

        ' Fires with zero selected items while the selection changes, so that case is skipped.
        If lvDonorTitles.SelectedItems.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor

            'Get the selected title
            TitleID = CShort(lvDonorTitles.SelectedItems(0).Tag)

            ds = New DataSet

            If GetDonorTitleInfo(ds, TitleID) = True Then
                lblDetails.Text = ""

                'Display the info on the screen
                txtName.Text = CStr(ds.Tables(0).Rows(0).Item("TitleName"))
                chkActive.Checked = CBool(ds.Tables(0).Rows(0).Item("Active"))

                SetMode(2)
            Else
                ' If the lookup fails, the form falls back to add mode, which clears the fields.
                SetMode(1)
            End If

            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub chkDeleted_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDeleted.CheckedChanged
        ' Changing the filter reloads the list and drops any current selection.
        Call SetMode(1)
    End Sub
End Class
End Namespace
