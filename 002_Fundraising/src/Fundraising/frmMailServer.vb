Namespace fundraising
Public Class frmMailServer

    Private Sub frmMailServer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblDetails.Text = ""
        ' The saved settings are read again on open, and blnMailOk is refreshed. Other screens
        ' read blnMailOk to enable sending.
        blnMailOk = Get_Options_Mail()
        txtSenderName.Text = optSenderName
        txtSenderEmail.Text = optSenderEmail
        txtMailServer.Text = optMailServer
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        ' The server and the sender address are required; the sender name may be empty.
        If txtMailServer.Text = "" Then
            lblDetails.Text = "Mail server error!"
        ElseIf txtSenderEmail.Text = "" Then
            lblDetails.Text = "E-mail error!"
        Else
            Save_Options_Mail(txtSenderName.Text, txtSenderEmail.Text, txtMailServer.Text)
            ' Re-read after saving so that blnMailOk and the shared settings match what was
            ' stored.
            blnMailOk = Get_Options_Mail()
            lblDetails.Text = "Mail Settings Saved"
        End If
        Me.Cursor = Cursors.Default
    End Sub
End Class
End Namespace
