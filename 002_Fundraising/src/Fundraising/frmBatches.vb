' Provides a form for listing, adding, editing, deactivating and restoring donation batches, with
' all storage done through modDatabase. Each combo box is filled together with a parallel array,
' so a combo's SelectedIndex is the position in that array of the record id saved to the batch.
' SetMode(1) clears the form, reloads the batch list and leaves only adding possible, while
' SetMode(2) enables the edit, delete, open and donations buttons for the batch picked in
' lvBatches. Picking a batch loads its row into the controls and sets BatchID, which the update,
' delete, open and donations handlers then use.
Namespace fundraising
Public Class frmBatches
    Inherits System.Windows.Forms.Form

    Dim mode As Short
    ''' <summary>
    ''' Set only when a list item is selected; ClearAll does not reset it, so after SetMode(1) it
    ''' still holds the last batch picked.
    ''' </summary>
    Dim BatchID As Short
    ''' <summary>
    ''' Parallel id arrays: the GetListOf...DropBatch calls fill each array alongside its combo, so
    ''' element n is the id shown at combo index n.
    ''' </summary>
    Dim iCampaign(10000) As Short
    Dim iCurrency(10000) As Short
    Dim iThankYou(10000) As Short
    Dim iAccounts(10000) As Short
    Dim iOrganizations(10000) As Short

    Dim blnLoading As Boolean = False

    Private Sub frmBatches_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnLoading = True
        SetMode(1)
        blnLoading = False
    End Sub
    ''' <summary>
    ''' Mode 1 refills lvBatches with active or inactive batches according to chkShowActive; any
    ''' other value only switches buttons, keeping the loaded batch on screen.
    ''' </summary>
    Public Sub SetMode(ByVal intMode As Short)
        mode = intMode
        If (mode = 1) Then
            Call ClearAll()
            ' A checked box converts to -1 in VB, so negating it passes 1 for active and 0 for
            ' inactive.
            modDatabase.GetListOfBatches(lvBatches, -CShort(chkShowActive.Checked), -1)
            Button2.Enabled = True
            Button4.Enabled = False
            Button3.Enabled = False
            cmbDonations.Enabled = False
            cmbOpen.Enabled = False
        Else
            Button2.Enabled = False
            Button4.Enabled = True
            Button3.Enabled = True
            cmbDonations.Enabled = True
            cmbOpen.Enabled = True
        End If
        ' Button4 removes from the active list and brings back from the inactive list, so its
        ' caption follows chkShowActive in both modes.
        If (chkShowActive.Checked = True) Then
            Button4.Text = "Delete"
        Else
            Button4.Text = "Restore"
        End If
    End Sub
    ''' <summary>
    ''' Refills every combo with -1 as the last argument, where batch selection passes the batch's
    ''' stored id, and sets defaults: payment option rb4, thank-you letter off, active on.
    ''' </summary>
    Private Sub ClearAll()
        Me.Cursor = Cursors.WaitCursor
        txtName.Text = ""
        lblDetails.Text = ""
        Call modDatabase.GetListOfCmpDropBatch(cmbCampaign, iCampaign, -1)
        Call modDatabase.GetListOfCurrencyDropBatch(cmbCurrency, iCurrency, -1)
        rb4.Checked = True
        Call modDatabase.GetListOfAccountsDropBatch(cmbAccount, iAccounts, -1)
        Call modDatabase.GetListOfOrganizationsDropBatch(cmbOrganization, iOrganizations, -1)
        chkThankYouLetter.Checked = False
        Call modDatabase.GetListOfLettersDrop(cmbThankYouLetter, iThankYou, 0, -1)
        chkActive.Checked = True
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps the radio buttons to the stored payment code, rb1 to rb3 giving 0 to 2; anything else,
    ''' including no button checked, gives 3, just as loading sends any stored value other than 0, 1
    ''' or 2 to rb4.
    ''' </summary>
    Private Function generate_payment_type() As Short
        If (rb1.Checked = True) Then
            generate_payment_type = 0
        ElseIf (rb2.Checked = True) Then
            generate_payment_type = 1
        ElseIf (rb3.Checked = True) Then
            generate_payment_type = 2
        Else
            generate_payment_type = 3
        End If
    End Function
    ''' <summary>
    ''' Adds a new batch from the form fields; on success SetMode(1) clears the form and reloads the
    ''' list before the message is shown.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim eInfo() As Object
        Me.Cursor = Cursors.WaitCursor
        If (txtName.Text = "") Then
            lblDetails.Text = "Name error!"
        Else
            ' The insert array has ten slots where updates use nine; the last slot always holds 0.
            ReDim eInfo(9)
            ' The name goes on as typed; InsertBatch escapes its quotes.
            eInfo(0) = txtName.Text
            eInfo(1) = iCampaign(cmbCampaign.SelectedIndex)
            eInfo(2) = iCurrency(cmbCurrency.SelectedIndex)
            eInfo(3) = generate_payment_type()
            eInfo(4) = iAccounts(cmbAccount.SelectedIndex)
            eInfo(5) = iOrganizations(cmbOrganization.SelectedIndex)
            ' -CInt turns a checked box (True, -1) into 1 and an unchecked one into 0, the same
            ' encoding the Active flag uses.
            eInfo(6) = -CInt(chkThankYouLetter.Checked)
            eInfo(7) = iThankYou(cmbThankYouLetter.SelectedIndex)
            eInfo(8) = -CInt(chkActive.Checked)
            eInfo(9) = 0
            If (modDatabase.InsertBatch(eInfo)) Then
                Call SetMode(1)
                lblDetails.Text = "Batch Added"
            Else
                lblDetails.Text = "Add Error!"
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the edited fields, including the Active box, onto the selected batch, then refills the
    ''' list and stays in edit mode instead of clearing the form.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim eInfo() As Object
        Me.Cursor = Cursors.WaitCursor
        If (txtName.Text = "") Then
            lblDetails.Text = "Name error!"
        Else
            ' Batch id 1 may be edited but not saved as inactive through this button.
            If BatchID = 1 And chkActive.Checked = False Then
                lblDetails.Text = "You can't delete the default Batch"
            Else
                ReDim eInfo(8)
                eInfo(0) = txtName.Text
                eInfo(1) = iCampaign(cmbCampaign.SelectedIndex)
                eInfo(2) = iCurrency(cmbCurrency.SelectedIndex)
                eInfo(3) = generate_payment_type()
                eInfo(4) = iAccounts(cmbAccount.SelectedIndex)
                eInfo(5) = iOrganizations(cmbOrganization.SelectedIndex)
                eInfo(6) = -CInt(chkThankYouLetter.Checked)
                eInfo(7) = iThankYou(cmbThankYouLetter.SelectedIndex)
                eInfo(8) = -CInt(chkActive.Checked)
                If (modDatabase.UpdateBatch(BatchID, eInfo)) Then
                    ' Refills the list with BatchID as the last argument, where the other
                    ' refreshes pass -1.
                    Call modDatabase.GetListOfBatches(lvBatches, -CShort(chkShowActive.Checked), BatchID)
                    Call SetMode(2)
                    lblDetails.Text = "Batch Updated"
                Else
                    lblDetails.Text = "Update Error!"
                End If
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Deletes or restores the selected batch, depending on which list is shown; batch id 1 is
    ''' refused in both cases.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim eInfo() As Object
        Me.Cursor = Cursors.WaitCursor
        If (txtName.Text = "") Then
            lblDetails.Text = "Name error!"
        Else
            If BatchID = 1 Then
                lblDetails.Text = "You can't delete the default Batch"
            Else
                ReDim eInfo(8)
                eInfo(0) = txtName.Text
                eInfo(1) = iCampaign(cmbCampaign.SelectedIndex)
                eInfo(2) = iCurrency(cmbCurrency.SelectedIndex)
                eInfo(3) = generate_payment_type()
                eInfo(4) = iAccounts(cmbAccount.SelectedIndex)
                eInfo(5) = iOrganizations(cmbOrganization.SelectedIndex)
                eInfo(6) = -CInt(chkThankYouLetter.Checked)
                eInfo(7) = iThankYou(cmbThankYouLetter.SelectedIndex)
                ' Delete and Restore make the same UpdateBatch call, with the flag opposite to the
                ' list shown: deleting from the active list stores 0 and restoring from the inactive
                ' list stores 1. The form's other field values are saved along with it.
                eInfo(8) = -CInt(chkShowActive.Checked = False)
                ' On success SetMode(1) reloads the list, and the selected batch drops out of it
                ' because its flag now differs from the list filter.
                If (modDatabase.UpdateBatch(BatchID, eInfo)) Then
                    Call SetMode(1)
                    If chkShowActive.Checked = True Then
                        lblDetails.Text = "Batch Deleted"
                    Else
                        lblDetails.Text = "Batch Restored"
                    End If
                Else
                    If chkShowActive.Checked = True Then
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
        Call SetMode(1)
    End Sub


    ''' <summary>
    ''' Fires on every selection change, including when the selection is cleared; with no item
    ''' selected it does nothing, so the form keeps its last values.
    ''' </summary>
    Private Sub lvBatches_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvBatches.SelectedIndexChanged
        Dim BatchData As DataSet
        If (lvBatches.SelectedItems.Count > 0) Then
            Me.Cursor = Cursors.WaitCursor
            ' Each list item's Tag carries its batch id, as filled by GetListOfBatches.
            BatchID = lvBatches.SelectedItems.Item(0).Tag
            BatchData = New DataSet
            ' If GetBatchInfo fails the form falls back to mode 1, clearing it. On success only
            ' the first row of the first table is read.
            If (modDatabase.GetBatchInfo(BatchData, BatchID)) Then
                lblDetails.Text = ""
                txtName.Text = BatchData.Tables(0).Rows(0).Item("BatchName")
                Call modDatabase.GetListOfCmpDropBatch(cmbCampaign, iCampaign, BatchData.Tables(0).Rows(0).Item("dCampaign"))
                Call modDatabase.GetListOfCurrencyDropBatch(cmbCurrency, iCurrency, BatchData.Tables(0).Rows(0).Item("dCurrency"))
                ' Stored payment code to radio button: 0 checks rb1, 2 checks rb3, and any other
                ' value, say 5, checks rb4.
                If BatchData.Tables(0).Rows(0).Item("dPaymentType") = 0 Then
                    rb1.Checked = True
                ElseIf BatchData.Tables(0).Rows(0).Item("dPaymentType") = 1 Then
                    rb2.Checked = True
                ElseIf BatchData.Tables(0).Rows(0).Item("dPaymentType") = 2 Then
                    rb3.Checked = True
                Else
                    rb4.Checked = True
                End If
                Call modDatabase.GetListOfAccountsDropBatch(cmbAccount, iAccounts, BatchData.Tables(0).Rows(0).Item("dAccount"))
                Call modDatabase.GetListOfOrganizationsDropBatch(cmbOrganization, iOrganizations, BatchData.Tables(0).Rows(0).Item("dOrganization"))
                chkThankYouLetter.Checked = BatchData.Tables(0).Rows(0).Item("dLetterSend")
                ' The letter combo is refilled only when sending is on; otherwise it shows "-" and
                ' keeps its earlier items and iThankYou contents.
                If chkThankYouLetter.Checked = True Then
                    Call modDatabase.GetListOfLettersDrop(cmbThankYouLetter, iThankYou, 0, BatchData.Tables(0).Rows(0).Item("dLetterID"))
                Else
                    cmbThankYouLetter.Text = "-"
                End If
                chkActive.Checked = BatchData.Tables(0).Rows(0).Item("Active")
                Call SetMode(2)
            Else
                Call SetMode(1)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Switching between the active and inactive lists clears the form and reloads the list, going
    ''' back to mode 1.
    ''' </summary>
    Private Sub chkShowActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowActive.CheckedChanged
        Call SetMode(1)
    End Sub

    ''' <summary>
    ''' Opens the selected batch and refreshes the list, leaving the mode and field contents
    ''' unchanged.
    ''' </summary>
    Private Sub cmbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOpen.Click
        modDatabase.OpenBatch(BatchID)
        modDatabase.GetListOfBatches(lvBatches, -CShort(chkShowActive.Checked), -1)
    End Sub

    ''' <summary>
    ''' Opens frmDonate for the selected batch as a child of this form's MDI parent, so both windows
    ''' can be used side by side.
    ''' </summary>
    Private Sub cmbDonations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDonations.Click
        Dim frmDonations As New frmDonate
        frmDonations.MdiParent = Me.MdiParent
        frmDonations.ViewBatch = BatchID
        frmDonations.Show()
    End Sub

End Class

End Namespace
