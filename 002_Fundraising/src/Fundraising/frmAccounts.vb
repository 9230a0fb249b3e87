' Manages bank accounts on a form that lists accounts and edits one at a time. Mode 1 clears the
' boxes, reloads the list for the active or inactive filter, and leaves only Add enabled. Picking
' a list item loads that account, switches to mode 2, and enables Update and Delete/Restore. Add,
' Update and Delete/Restore each pack the eleven boxes into an object array in one fixed order and
' hand it to the database routines. AccID and iTypes are shared between the selection handler and
' the save buttons.
Option Strict Off
Option Explicit On

Namespace fundraising
Public Class frmAccounts
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Form state: 1 while entering a new account, 2 while an existing account is loaded. SetMode
    ''' is the only place it changes.
    ''' </summary>
    Dim mode As Short
    ''' <summary>
    ''' Id of the account last picked in the list, read from the item's Tag. ClearAll does not reset
    ''' it, but only Update and Delete/Restore read it.
    ''' </summary>
    Dim AccID As Short
    ''' <summary>
    ''' Type ids, filled together with cmbTypes, so that iTypes(cmbTypes.SelectedIndex) gives the id
    ''' of the chosen type.
    ''' </summary>
    Dim iTypes(10000) As Short

    Private Sub frmCmp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetMode(1)
    End Sub

    Public Sub SetMode(ByVal intMode As Short)
        mode = intMode
        ' Mode 1 reloads the list with the filter flag 1 for active or 0 for inactive (CInt of
        ' True is -1, negated to 1). It passes -1 where the update path passes an account id.
        If mode = 1 Then
            ClearAll()
            modDatabase.GetListOfAccounts(lvAcc, -CInt(chkShowActive.Checked), -1)

            Button2.Enabled = True
            Button4.Enabled = False
            Button3.Enabled = False
        Else
            Button2.Enabled = False
            Button4.Enabled = True
            Button3.Enabled = True
        End If

        ' The caption follows the list filter, not the mode: from the active list the button
        ' deletes, and from the inactive list it restores.
        If chkShowActive.Checked Then
            Button4.Text = "Delete"
        Else
            Button4.Text = "Restore"
        End If
    End Sub

    Private Sub ClearAll()
        ' Refills the type combo and iTypes with -1 as the third argument, where the selection
        ' handler passes the account's stored type.
        modDatabase.GetListOfAccountTypesDrop(cmbTypes, iTypes, -1)
        lblDetails.Text = ""
        txtName.Text = ""
        txtDescription.Text = ""
        txtAccountNumber.Text = ""
        txtRoutingNumber.Text = ""
        txtBankName.Text = ""
        txtBankAddress1.Text = ""
        txtBankAddress2.Text = ""
        txtBankCSZ.Text = ""
        txtNote.Text = ""
        ' New accounts start checked as active.
        chkActive.Checked = True
    End Sub

    Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
        Dim T() As Object

        Me.Cursor = Cursors.WaitCursor


        ' An empty name blocks the save; every other box may stay empty.
        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
        Else
            ReDim T(10)
            ' The text goes on as typed; InsertAccount escapes its quotes.
            T(0) = txtName.Text
            T(1) = txtDescription.Text
            ' T(2) holds the type id looked up through iTypes, not the combo text.
            T(2) = iTypes(cmbTypes.SelectedIndex)
            T(3) = txtAccountNumber.Text
            T(4) = txtRoutingNumber.Text
            T(5) = txtBankName.Text
            T(6) = txtBankAddress1.Text
            T(7) = txtBankAddress2.Text
            T(8) = txtBankCSZ.Text
            T(9) = txtNote.Text
            ' Active is stored as 1 or 0, since CInt(True) is -1.
            T(10) = -CInt(chkActive.Checked)

            ' The message is set after SetMode because mode 1 runs ClearAll, which blanks
            ' lblDetails.
            If InsertAccount(T) Then
                SetMode(1)
                lblDetails.Text = "Account Added"
            Else
                lblDetails.Text = "Add Error!"
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub


    Private Sub Button3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click
        Dim T() As Object

        Me.Cursor = Cursors.WaitCursor


        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
        ElseIf AccID = 1 And chkActive.Checked = False Then
            lblDetails.Text = "You can't delete the default Account"
        Else
            ReDim T(10)
            T(0) = txtName.Text
            T(1) = txtDescription.Text
            T(2) = iTypes(cmbTypes.SelectedIndex)
            T(3) = txtAccountNumber.Text
            T(4) = txtRoutingNumber.Text
            T(5) = txtBankName.Text
            T(6) = txtBankAddress1.Text
            T(7) = txtBankAddress2.Text
            T(8) = txtBankCSZ.Text
            T(9) = txtNote.Text
            T(10) = -CInt(chkActive.Checked)

            If UpdateAccount(AccID, T) Then
                ' After an update the list is reloaded with AccID in place of -1, and the form
                ' stays in mode 2, so the boxes keep the saved values.
                modDatabase.GetListOfAccounts(lvAcc, -CInt(chkShowActive.Checked), AccID)
                SetMode(2)
                lblDetails.Text = "Account Updated"
            Else
                lblDetails.Text = "Update Error!"
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Button4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button4.Click
        Dim T() As Object

        Me.Cursor = Cursors.WaitCursor


        If txtName.Text = "" Then
            lblDetails.Text = "Name error!"
        ElseIf AccID = 1 Then
            lblDetails.Text = "You can't delete the default Account"
        Else
            ReDim T(10)
            T(0) = txtName.Text
            T(1) = txtDescription.Text
            T(2) = iTypes(cmbTypes.SelectedIndex)
            T(3) = txtAccountNumber.Text
            T(4) = txtRoutingNumber.Text
            T(5) = txtBankName.Text
            T(6) = txtBankAddress1.Text
            T(7) = txtBankAddress2.Text
            T(8) = txtBankCSZ.Text
            T(9) = txtNote.Text
            ' The flag saved is the opposite of the list shown: deleting from the active list saves 0
            ' and restoring from the inactive list saves 1. The other fields are saved as they stand in the boxes.
            T(10) = -CInt(Not chkShowActive.Checked)

            ' Delete and Restore go through UpdateAccount with the flipped flag rather than
            ' removing a row. On success, mode 1 clears the boxes and reloads the list under the
            ' same filter.
            If UpdateAccount(AccID, T) Then
                SetMode(1)
                If chkShowActive.Checked Then
                    lblDetails.Text = "Account Deleted"
                Else
                    lblDetails.Text = "Account Restored"
                End If
            ElseIf chkShowActive.Checked Then
                lblDetails.Text = "Delete Error"
            Else
                lblDetails.Text = "Restore Error"
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button5.Click
        SetMode(1)
    End Sub

    Private Sub lvAcc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvAcc.SelectedIndexChanged
        Dim ds As DataSet
        If lvAcc.SelectedItems.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor

            ' The item's Tag carries the account id; CShort limits it to the Short range.
            AccID = CShort(lvAcc.SelectedItems(0).Tag)
            ds = New DataSet
            ' GetAccountInfo fills ds, and every field comes from the first row of its first
            ' table. On failure, mode 1 clears the form.
            If GetAccountInfo(ds, AccID) Then
                lblDetails.Text = ""

                txtName.Text = CStr(ds.Tables(0).Rows(0).Item("AccountName"))
                ' Passing the stored type as the third argument, instead of -1, rebuilds the combo
                ' and iTypes for this account.
                modDatabase.GetListOfAccountTypesDrop(cmbTypes, iTypes, CShort(ds.Tables(0).Rows(0).Item("AccType")))
                ' Columns that may be null become empty text. AccountName, AccType and Active are
                ' read without that check.
                If Not IsDBNull(ds.Tables(0).Rows(0).Item("Description")) Then
                    txtDescription.Text = ds.Tables(0).Rows(0).Item("Description")
                Else
                    txtDescription.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item("AccountNumber")) Then
                    txtAccountNumber.Text = ds.Tables(0).Rows(0).Item("AccountNumber")
                Else
                    txtAccountNumber.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item("RoutingNumber")) Then
                    txtRoutingNumber.Text = ds.Tables(0).Rows(0).Item("RoutingNumber")
                Else
                    txtRoutingNumber.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item("BankName")) Then
                    txtBankName.Text = ds.Tables(0).Rows(0).Item("BankName")
                Else
                    txtBankName.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item("BankAddress1")) Then
                    txtBankAddress1.Text = ds.Tables(0).Rows(0).Item("BankAddress1")
                Else
                    txtBankAddress1.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item("BankAddress2")) Then
                    txtBankAddress2.Text = ds.Tables(0).Rows(0).Item("BankAddress2")
                Else
                    txtBankAddress2.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item("BankCSZ")) Then
                    txtBankCSZ.Text = ds.Tables(0).Rows(0).Item("BankCSZ")
                Else
                    txtBankCSZ.Text = ""
                End If
                If Not IsDBNull(ds.Tables(0).Rows(0).Item("Note")) Then
                    txtNote.Text = ds.Tables(0).Rows(0).Item("Note")
                Else
                    txtNote.Text = ""
                End If
                ' Active is assigned straight to the check box's Boolean, so Delete/Restore and
                ' Update see the stored state.
                chkActive.Checked = ds.Tables(0).Rows(0).Item("Active")


                SetMode(2)
            Else
                SetMode(1)
            End If

            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Changing the filter reloads the list for the other state and clears any loaded account.
    ''' </summary>
    Private Sub chkShowActive_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkShowActive.CheckedChanged
        SetMode(1)
    End Sub
End Class
End Namespace
