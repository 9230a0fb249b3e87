Namespace fundraising
''' <summary>
''' Manages sign-in users: lists active or inactive ones, adds, edits, and deletes or restores them.
''' </summary>
Public Class frmUser
    ''' <summary>
    ''' 1 means nothing is loaded and only Add is enabled. 2 means a listed user is loaded, with
    ''' Update and Delete/Restore enabled.
    ''' </summary>
    Private mode As Short
    ''' <summary>
    ''' The selected user's id from the list item's Tag. Id 1 is treated as the administrator and
    ''' cannot be made inactive.
    ''' </summary>
    Private UserID As Short

    Private Sub frmUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetMode(1)
    End Sub

    Sub SetMode(ByVal intMode As Short)
        mode = intMode

        If mode = 1 Then
            ClearAll()
            ' Mode 1 clears the form and reloads the list filtered by chkShowActive, passing -1
            ' here; after an update the edited user's id is passed instead.
            Call GetListOfUsers(lvUsers, chkShowActive.Checked, -1)
            Button2.Enabled = True
            Button4.Enabled = False
            Button3.Enabled = False
        Else
            Button2.Enabled = False
            Button4.Enabled = True
            Button3.Enabled = True
        End If

        ' The Button4 caption follows the list shown: active users can be deleted and inactive
        ' ones restored.
        If chkShowActive.Checked = True Then
            Button4.Text = "Delete"
        Else
            Button4.Text = "Restore"
        End If
    End Sub

    Private Sub ClearAll()
        lblDetails.Text = ""
        txtUserName.Text = ""
        txtPassword.Text = ""
        txtDetails.Text = ""
        ' A new user defaults to active and to user type 1, with every right cleared.
        chkActive.Checked = True
        GetUserType(1, cbVolunteers, cbFundraising, cbAdmin)
        Dim chk As CheckBox
        ' Each control in grpRights is cast to CheckBox, so any other kind of control in that
        ' group would make this loop throw.
        For Each chk In grpRights.Controls
            chk.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' The 16 rights in the order of the USR_* indexes, encrypted with the user name.
    ''' </summary>
    Private Function Rights(ByVal usrName As String) As String
        ' The checkboxes must stay in the same order as in the GetUserRights call, which reads the
        ' rights back.
        Return SetUserRights(usrName, chkDonors.Checked, chkDonorsDelete.Checked, chkCmp.Checked, chkCmpDelete.Checked, _
            chkCurrency.Checked, chkCurrencyDelete.Checked, chkDonate.Checked, chkDonateDelete.Checked, _
            chkPledge.Checked, chkPledgeDelete.Checked, chkEmail.Checked, chkEmailServer.Checked, _
            chkEditor.Checked, chkReports.Checked, chkAdmin.Checked, chkSpecialDonors.Checked)
    End Function

    ''' <summary>
    ''' The password and the rights are encrypted with the user name, so both are written again
    ''' whenever the user is saved.
    ''' </summary>
    Private Function SaveUser(ByVal Active As Boolean) As Boolean
        ' The three type boxes are combined into one stored value by SetUserType.
        Dim usrTypeNew As Short = SetUserType(cbVolunteers.Checked, cbFundraising.Checked, cbAdmin.Checked)
        ' Mode 1 means no user is loaded, so it inserts; mode 2 updates the user in UserID.
        If mode = 1 Then
            Return InsertUser(txtUserName.Text, EasyEncrypt(txtPassword.Text, txtUserName.Text), txtDetails.Text, usrTypeNew, Rights(txtUserName.Text), Active)
        Else
            Return UpdateUser(UserID, txtUserName.Text, EasyEncrypt(txtPassword.Text, txtUserName.Text), txtDetails.Text, usrTypeNew, Rights(txtUserName.Text), Active)
        End If
    End Function

    Private Function CheckUser() As Boolean
        If txtUserName.Text = "" Then
            lblDetails.Text = "Name error!"
        ElseIf txtPassword.Text = "" Then
            lblDetails.Text = "Password error!"
        ElseIf UniqueUsername(txtUserName.Text, IIf(mode = 1, -1, UserID)) = False Then
            lblDetails.Text = "This user name is taken!"
        Else
            Return True
        End If
        Return False
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        If CheckUser() Then
            If SaveUser(chkActive.Checked) = True Then
                Call SetMode(1)
                lblDetails.Text = "User Added"
            Else
                lblDetails.Text = "Add Error!"
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Cursors.WaitCursor
        If CheckUser() Then
            ' Id 1 can still be edited, but an update that unticks Active is refused.
            If UserID = 1 And chkActive.Checked = False Then
                lblDetails.Text = "You can't delete the administrator"
            ElseIf SaveUser(chkActive.Checked) = True Then
                ' The list is reloaded with the user's id, and mode 2 is kept, so the edited user
                ' stays loaded on the form.
                Call GetListOfUsers(lvUsers, chkShowActive.Checked, UserID)
                Call SetMode(2)
                lblDetails.Text = "User Updated"
            Else
                lblDetails.Text = "Update Error!"
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Cursor = Cursors.WaitCursor
        ' Delete and restore also run CheckUser and SaveUser, so the other field edits on the form
        ' are saved too. Active is written as the opposite of the list being shown: viewing active
        ' users deactivates, viewing inactive ones restores.
        If CheckUser() Then
            ' Id 1 is blocked from both delete and restore.
            If UserID = 1 Then
                lblDetails.Text = "You can't delete the administrator"
            ElseIf SaveUser(Not chkShowActive.Checked) = True Then
                Call SetMode(1)
                If chkShowActive.Checked = True Then
                    lblDetails.Text = "User Deleted"
                Else
                    lblDetails.Text = "User Restored"
                End If
            Else
                If chkShowActive.Checked = True Then
                    lblDetails.Text = "Delete Error"
                Else
                    lblDetails.Text = "Restore Error"
                End If
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Call SetMode(1)
    End Sub

    Private Sub lvUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvUsers.SelectedIndexChanged
        Dim ds As DataSet

        If lvUsers.SelectedItems.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            UserID = CShort(lvUsers.SelectedItems(0).Tag)
            ds = New DataSet
            If GetUserInfo(ds, UserID) = True Then
                lblDetails.Text = ""
                With ds.Tables(0).Rows(0)
                    txtUserName.Text = .Item("Username")
                    ' The password is shown decrypted with the user name as key, so a later save
                    ' encrypts it again under whatever name is then typed.
                    txtPassword.Text = EasyDecrypt(.Item("Password"), .Item("Username"))
                    If Not IsDBNull(.Item("Details")) Then
                        txtDetails.Text = .Item("Details")
                    Else
                        txtDetails.Text = ""
                    End If
                    GetUserType(.Item("UserType"), cbVolunteers, cbFundraising, cbAdmin)
                    GetUserRights(.Item("Username"), .Item("UserRights"), chkDonors, chkDonorsDelete, chkCmp, chkCmpDelete, _
                        chkCurrency, chkCurrencyDelete, chkDonate, chkDonateDelete, chkPledge, chkPledgeDelete, _
                        chkEmail, chkEmailServer, chkEditor, chkReports, chkAdmin, chkSpecialDonors)
                    chkActive.Checked = .Item("Active")
                End With
                SetMode(2)
            Else
                ' A failed lookup falls back to mode 1, which clears the form and reloads the
                ' list.
                SetMode(1)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub chkShowActive_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowActive.CheckedChanged
        ' Switching between active and inactive users reloads the list and drops any loaded user.
        Call SetMode(1)
    End Sub
End Class
End Namespace
