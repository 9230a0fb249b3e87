Namespace fundraising
Public Class frmDatabaseSetup

    Private Sub frmDatabaseSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblDetails.Text = ""
        rbLocal.Checked = optUseLocalDatabase
        rbSqlServer.Checked = Not optUseLocalDatabase
        txtServer.Text = optDBServer
        txtDatabase.Text = optDBdatabase
        txtUser.Text = optDBuid
        txtPassword.Text = optDBpwd
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The choice is saved with the other extended options. The next query already uses it, so a
    ''' change of database asks for a restart, where the sign-in runs against the new one.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If rbSqlServer.Checked And (txtServer.Text = "" Or txtDatabase.Text = "") Then
            lblDetails.Text = "Server error!"
            Exit Sub
        End If
        Dim changed As Boolean = optUseLocalDatabase <> rbLocal.Checked
        optUseLocalDatabase = rbLocal.Checked
        optDBServer = txtServer.Text
        optDBdatabase = txtDatabase.Text
        optDBuid = txtUser.Text
        optDBpwd = txtPassword.Text
        Save_Options_Extended()
        lblDetails.Text = "Database Settings Saved"
        If changed Then MsgBox("Please restart the application to use the new database!", MsgBoxStyle.Information, "Database Setup")
    End Sub

    ''' <summary>
    ''' Tests the server settings as they stand on the screen: the database must answer with the
    ''' Users row of UserID 1.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If txtServer.Text = "" Or txtDatabase.Text = "" Then
            lblDetails.Text = "Server error!"
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        If Global.Fundraising.DataLayer.Database.TestConnectionSqlServer(txtServer.Text, txtDatabase.Text, txtUser.Text, txtPassword.Text, "Persist Security Info=False") Then
            lblDetails.Text = "Connection OK"
        Else
            lblDetails.Text = "Connection failed!"
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub rbSqlServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSqlServer.CheckedChanged
        grpServer.Enabled = rbSqlServer.Checked
    End Sub
End Class
End Namespace
