Imports fundraising

Namespace My

    ' The start: options, the trial check and the sign-in run before frmMain opens.
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            StartupPath = System.Windows.Forms.Application.StartupPath
            Get_Options()
            Get_Options_Extended()
            blnMailOk = Get_Options_Mail()

            ' An unregistered copy counts its 30 days from optDate; when they are over, or the
            ' clock was set back before optDate, nobody signs in.
            If Condition_intRegister(2) Then
                Generate_intRegister()
                If Condition_intRegister(4) Or Condition_intRegister(5) Then
                    ' -1 marks a registered copy: an expired trial has no days left, whatever
                    ' the count gave (30 - 31 days is -1).
                    intRegister = 0
                    If MsgBox("The trial period of Fundraising Organizer is over." & vbCrLf & "Do you want to register it now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "Trial Expired") = MsgBoxResult.Yes Then
                        Dim frmRegisterE As New frmRegister
                        frmRegisterE.ShowDialog()
                    End If
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            Dim frmLoginE As New frmLogin
            frmLoginE.ShowDialog()
            If Not frmLoginE.result Then e.Cancel = True
        End Sub
    End Class
End Namespace
