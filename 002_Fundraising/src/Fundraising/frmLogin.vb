Namespace fundraising
''' <summary>
''' Sign-in dialog. The caller reads result after the form closes, and on success the user's id,
''' name and rights are left in the shared globals that other screens read.
''' </summary>
Public Class frmLogin
    ' True once a user has signed in; frmMain's sign-out reads it.
    Public result As Boolean = False

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When remember-me was saved, the stored name and password are filled in and the box is
        ' ticked, so OK alone signs in.
        If optRememberMe Then
            txtUserName.Text = optUserName
            txtPassword.Text = optPassword
            chkRememberMe.Checked = True
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim Rights As String = ""
        Dim UserID As Short = IsValid(txtUserName.Text, txtPassword.Text, Rights)
        ' IsValid returning -2 is the only failure case; any other value is taken as the user's
        ' id. Only the password is cleared, so the name stays for a retry.
        If UserID = -2 Then
            MsgBox("Wrong user name or password, or the user is not active!", MsgBoxStyle.Exclamation, "Sign-In")
            txtPassword.Text = ""
            txtPassword.Focus()
            Exit Sub
        End If
        If chkRememberMe.Checked Then
            Save_Options(True, txtUserName.Text, txtPassword.Text)
        Else
            ' Unticking remember-me overwrites the stored name and password with empty strings.
            Save_Options(False, "", "")
        End If
        GetUserRightsArray(txtUserName.Text, Rights)
        usrID = UserID
        optUserID = UserID
        optUserName = txtUserName.Text
        result = True
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        result = False
        Me.Close()
    End Sub
End Class
End Namespace
