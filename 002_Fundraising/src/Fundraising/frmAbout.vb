Namespace fundraising
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblDetails.Text = ""
        lblVersion.Text = "Version " & Me.GetType().Assembly.GetName().Version.ToString()
        ' A value of -1 marks a registered copy. Any other value is shown as the number of trial
        ' days remaining.
        If intRegister = -1 Then
            lblRegister.Text = "Registered to " & optRegisterName
        Else
            ' Math.Max floors the count at 0, so a value of -4 shows "0 trial days left".
            lblRegister.Text = "Not registered: " & Math.Max(CInt(intRegister), 0) & " trial days left"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
End Namespace
