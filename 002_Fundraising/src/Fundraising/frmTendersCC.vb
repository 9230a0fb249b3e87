Namespace fundraising
''' <summary>
''' Edits or adds one credit card record for a donor; the caller sets CCID (and DonorID or
''' DefaultName) before showing the form, and CCID = 0 selects add mode in the Load handler.
''' </summary>
Public Class frmTendersCC
    Public CCID As Short = 0
    Public DonorID As Short
    ''' <summary>
    ''' Used only in add mode, as both the window title suffix and the pre-filled holder's name.
    ''' </summary>
    Public DefaultName As String = ""
    Private Sub frmTendersCC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbExpDate.CustomFormat = "MM/yyyy"
        If CCID <> 0 Then
            get_cc_details()
            Button2.Text = "Update"
            ' The third button offers the opposite of the stored state: an active card shows
            ' Delete, an inactive one shows Restore.
            If chkActive.Checked Then Button3.Text = "Delete" Else Button3.Text = "Restore"
        Else
            Me.Text = "Add Credit Card for " & DefaultName
            Button2.Text = "Add"
            Button3.Enabled = False
            txtHoldersName.Text = DefaultName
            cmbCType.SelectedIndex = 4
        End If
    End Sub

    Private Sub get_cc_details()
        Dim cc As New DataSet
        ' Fields are filled only when the lookup returns True, from the first row of the first
        ' table; otherwise the controls keep their designer values while the buttons are still set
        ' for editing.
        If GetTendersCCInfo(cc, CCID) = True Then
            txtHoldersName.Text = cc.Tables(0).Rows(0).Item("name")
            txtCCNo.Text = cc.Tables(0).Rows(0).Item("no")
            cmbExpDate.Value = CDate(cc.Tables(0).Rows(0).Item("expDate"))
            txtCvv.Text = cc.Tables(0).Rows(0).Item("cvv")
            ' The card type is stored as the combo box index, matching how SelectedIndex is saved
            ' on add and update.
            cmbCType.SelectedIndex = cc.Tables(0).Rows(0).Item("cType")
            If Not IsDBNull(cc.Tables(0).Rows(0).Item("billingAddress")) Then txtBillingAddress.Text = cc.Tables(0).Rows(0).Item("billingAddress") Else txtBillingAddress.Text = ""
            chkActive.Checked = cc.Tables(0).Rows(0).Item("Active")
            Me.Text = "Edit Credit Card " & txtCCNo.Text
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The button's caption doubles as the mode flag, so a successful add switches it to
        ' "Update" and the next click updates the same record.
        If Button2.Text = "Add" Then
            If txtHoldersName.Text = "" Then
                lblDetails.Text = "Please enter Holder's Name"
                Exit Sub
            ElseIf InStr(txtHoldersName.Text, "_") Or InStr(txtHoldersName.Text, "%") Then
                lblDetails.Text = "Please enter Holder's Name correctly"
                Exit Sub
            ElseIf txtCCNo.Text = "" Then
                lblDetails.Text = "Please enter Credit Card No#"
                Exit Sub
            ElseIf InStr(txtCCNo.Text, "_") Or InStr(txtCCNo.Text, "%") Then
                lblDetails.Text = "Please enter Credit Card No# correctly"
                Exit Sub
            ElseIf txtCvv.Text = "" Then
                lblDetails.Text = "Please enter CVV"
                Exit Sub
            ElseIf InStr(txtCvv.Text, "_") Or InStr(txtCvv.Text, "%") Then
                lblDetails.Text = "Please enter CVV correctly"
                Exit Sub
            ElseIf TendersCCExists(txtCCNo.Text) Then
                lblDetails.Text = "Credit Card already entered!"
                Exit Sub
            End If
            ' CInt(True) is -1, so negating it sends 1 for an active card and 0 for an inactive
            ' one.
            If InsertTendersCC(DonorID, txtHoldersName.Text, txtCCNo.Text, Format(CDate(cmbExpDate.Text), DateFormat), txtCvv.Text, cmbCType.SelectedIndex, txtBillingAddress.Text, -CInt(chkActive.Checked)) Then
                lblDetails.Text = "Credit Card Added"
                Button2.Text = "Update"
                Button3.Enabled = True
                ' The new record's id is looked up by card number so later Update and
                ' Delete/Restore clicks target it.
                CCID = TendersCCId(txtCCNo.Text)
            Else
                lblDetails.Text = "Add Error!"
            End If
        Else
            ' Same checks as the add branch, without the duplicate-number test.
            If txtHoldersName.Text = "" Then
                lblDetails.Text = "Please enter Holder's Name"
                Exit Sub
            ElseIf InStr(txtHoldersName.Text, "_") Or InStr(txtHoldersName.Text, "%") Then
                lblDetails.Text = "Please enter Holder's Name correctly"
                Exit Sub
            ElseIf txtCCNo.Text = "" Then
                lblDetails.Text = "Please enter Credit Card No#"
                Exit Sub
            ElseIf InStr(txtCCNo.Text, "_") Or InStr(txtCCNo.Text, "%") Then
                lblDetails.Text = "Please enter Credit Card No# correctly"
                Exit Sub
            ElseIf txtCvv.Text = "" Then
                lblDetails.Text = "Please enter CVV"
                Exit Sub
            ElseIf InStr(txtCvv.Text, "_") Or InStr(txtCvv.Text, "%") Then
                lblDetails.Text = "Please enter CVV correctly"
                Exit Sub
            End If
            If UpdateTendersCC(CCID, txtHoldersName.Text, txtCCNo.Text, Format(CDate(cmbExpDate.Text), DateFormat), txtCvv.Text, cmbCType.SelectedIndex, txtBillingAddress.Text, -CInt(chkActive.Checked)) Then
                lblDetails.Text = "Credit Card Updated"
                If chkActive.Checked Then Button3.Text = "Delete" Else Button3.Text = "Restore"
            Else
                lblDetails.Text = "Update Error!"
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The argument is the target state: an active card gives Not True = False, so 0 is sent,
        ' while an inactive card gives -CShort(True) = 1.
        If DeleteTendersCC(CCID, -CShort(Not chkActive.Checked)) Then
            If chkActive.Checked Then
                lblDetails.Text = "Credit Card Deleted"
                Button3.Text = "Restore"
            Else
                lblDetails.Text = "Credit Card Restored"
                Button3.Text = "Delete"
            End If
            ' The checkbox is flipped only after the call succeeds, so it keeps matching the
            ' stored state and the caption logic above.
            chkActive.Checked = Not chkActive.Checked
        Else
            lblDetails.Text = "Delete Error!"
        End If
    End Sub
End Class
End Namespace
