Namespace fundraising
Public Class frmRegister

    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' -1 means registered. Any other value is the trial days left, and Math.Max shows values
        ' below zero as 0, so -5 reads "0 trial days left."
        If intRegister = -1 Then
            lblState.Text = "Registered to " & optRegisterName
        Else
            lblState.Text = "Not registered: " & Math.Max(CInt(intRegister), 0) & " trial days left."
        End If
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        If ofd.ShowDialog() = DialogResult.OK Then txtKeyFile.Text = ofd.FileName
    End Sub

    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        ' Only the file's existence is checked here. Reading the key file is left to register, and
        ' the form closes once it returns.
        If Not System.IO.File.Exists(txtKeyFile.Text) Then
            MsgBox("Choose the key file first!", MsgBoxStyle.Exclamation, "Register")
            Exit Sub
        End If
        register(txtKeyFile.Text)
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
