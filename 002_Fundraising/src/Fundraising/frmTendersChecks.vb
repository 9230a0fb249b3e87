Namespace fundraising
''' <summary>
''' Adds or edits one check. The opener sets DonorID, DefaultName and CheckID before showing the
''' form.
''' </summary>
Public Class frmTendersChecks
    ''' <summary>
    ''' When adding, prefills the holder's name and goes into the title.
    ''' </summary>
    Public DefaultName As String = ""
    Public DonorID As Short = 0
    ''' <summary>
    ''' 0 opens the dialog to add a check; after a save it holds the check's id, which the opener
    ''' reads back.
    ''' </summary>
    Public CheckID As Short = 0
    ''' <summary>
    ''' Maps each currency combo index to its currency id. GetListOfCurrencyDrop2 fills it alongside
    ''' the combo.
    ''' </summary>
    Dim iCurrency(10000) As Short

    Private Sub frmTendersChecks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The currency list is filled first. For an existing check, get_check_details fills it
        ' again with the check's currency id.
        GetListOfCurrencyDrop2(cmbCurrency, iCurrency, -1)
        If CheckID <> 0 Then
            get_check_details()
            Button2.Text = "Update"
            If chkActive.Checked Then Button3.Text = "Delete" Else Button3.Text = "Restore"
        Else
            Me.Text = "Add Check for " & DefaultName
            Button2.Text = "Add"
            ' Delete stays off until the check has been saved and has an id.
            Button3.Enabled = False
            txtHoldersName.Text = DefaultName
        End If
    End Sub

    Private Sub get_check_details()
        Dim ch As New DataSet
        ' Only the first row of the first table is read. If the lookup fails, the fields keep
        ' their defaults. billingAddress is the only column tested for DBNull.
        If GetTendersCheckInfo(ch, CheckID) = True Then
            txtHoldersName.Text = ch.Tables(0).Rows(0).Item("name")
            txtNumber.Text = ch.Tables(0).Rows(0).Item("number")
            cmbDate.Value = CDate(ch.Tables(0).Rows(0).Item("aDate"))
            txtValue.Text = ch.Tables(0).Rows(0).Item("value")
            GetListOfCurrencyDrop2(cmbCurrency, iCurrency, ch.Tables(0).Rows(0).Item("idCurrency"))
            chkUsed.Checked = ch.Tables(0).Rows(0).Item("Used")
            If Not IsDBNull(ch.Tables(0).Rows(0).Item("billingAddress")) Then txtBillingAddress.Text = ch.Tables(0).Rows(0).Item("billingAddress") Else txtBillingAddress.Text = ""
            chkActive.Checked = ch.Tables(0).Rows(0).Item("Active")
            Me.Text = "Edit Check " & txtNumber.Text
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If txtHoldersName.Text = "" Then
            lblDetails.Text = "Please enter Holder's Name"
            Exit Sub
        ElseIf InStr(txtHoldersName.Text, "_") Or InStr(txtHoldersName.Text, "%") Then
            lblDetails.Text = "Please enter Holder's Name correctly"
            Exit Sub
        ElseIf txtNumber.Text = "" Then
            lblDetails.Text = "Please enter Check No#"
            Exit Sub
        ElseIf InStr(txtNumber.Text, "_") Or InStr(txtNumber.Text, "%") Then
            lblDetails.Text = "Please enter Check No# correctly"
            Exit Sub
        ElseIf Not IsNumeric(txtValue.Text) Then
            lblDetails.Text = "Please enter Check value"
            Exit Sub
        End If
        ' The helpers double the quotes themselves, so the texts go as they are typed.
        If Button2.Text = "Add" Then
            ' Duplicates are found by check number alone, whatever the donor.
            If TendersCheckExists(txtNumber.Text) Then
                lblDetails.Text = "Check already entered!"
                Exit Sub
            End If
            ' The checkboxes go in as 1 or 0, and the currency id is looked up by the combo's
            ' index.
            If InsertTendersCheck(DonorID, txtHoldersName.Text, txtNumber.Text, Format(CDate(cmbDate.Text), DateFormat), txtValue.Text, iCurrency(cmbCurrency.SelectedIndex), -CInt(chkUsed.Checked), txtBillingAddress.Text, -CInt(chkActive.Checked)) Then
                lblDetails.Text = "Check Added"
                ' The button's caption decides the branch, so renaming it to Update sends later
                ' saves down the update path.
                Button2.Text = "Update"
                Button3.Enabled = True
                ' The new id is read back by check number, which the duplicate test above keeps
                ' unique.
                CheckID = TendersCheckId(txtNumber.Text)
            Else
                lblDetails.Text = "Add Error!"
            End If
        Else
            If UpdateTendersCheck(CheckID, txtHoldersName.Text, txtNumber.Text, Format(CDate(cmbDate.Text), DateFormat), txtValue.Text, iCurrency(cmbCurrency.SelectedIndex), -CInt(chkUsed.Checked), txtBillingAddress.Text, -CInt(chkActive.Checked)) Then
                lblDetails.Text = "Check Updated"
                If chkActive.Checked Then Button3.Text = "Delete" Else Button3.Text = "Restore"
            Else
                lblDetails.Text = "Update Error!"
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' A ticked Active sends 0, which deletes the check; an unticked one sends 1, which
        ' restores it. On success the box is flipped to match the stored state.
        If DeleteTendersCheck(CheckID, -CShort(Not chkActive.Checked)) Then
            If chkActive.Checked Then
                lblDetails.Text = "Check Deleted"
                Button3.Text = "Restore"
            Else
                lblDetails.Text = "Check Restored"
                Button3.Text = "Delete"
            End If
            chkActive.Checked = Not chkActive.Checked
        Else
            lblDetails.Text = "Delete Error!"
        End If
    End Sub
End Class
End Namespace
