' The start: sign-in through frmLogin, the trial rule and the options files.
Public Class SignInTests
    Public Sub New()
        FreshDatabase()
    End Sub

    Private Function SignIn(ByVal user As String, ByVal pwd As String, ByRef messages As Collections.Generic.List(Of String)) As Boolean
        Dim frm As New frmLogin
        frm.Show()
        frm.txtUserName.Text = user
        frm.txtPassword.Text = pwd
        messages = Answering(DialogResult.OK, Sub() frm.cmdOK.PerformClick())
        Dim result As Boolean = frm.result
        frm.Dispose()
        Return result
    End Function

    <Fact>
    Public Sub FirstAdministratorSignsInWithAllRights()
        Dim messages As Collections.Generic.List(Of String) = Nothing
        Array.Clear(usrRights, 0, usrRights.Length)
        Assert.True(SignIn("admin", "admin", messages))
        Assert.Empty(messages)
        Assert.Equal(1, CInt(usrID))
        Assert.Equal(1, CInt(optUserID))
        Assert.Equal("admin", optUserName)
        For i As Integer = 0 To 15
            Assert.True(usrRights(i), "right " & i)
        Next
        Assert.True(SeeSpecialDonors)
    End Sub

    <Fact>
    Public Sub WrongPasswordAndInactiveUserAreRefused()
        Dim messages As Collections.Generic.List(Of String) = Nothing
        Assert.False(SignIn("admin", "wrong", messages))
        Assert.Single(messages)
        Assert.True(InsertUser("inactive", EasyEncrypt("pw", "inactive"), "", 2, SetUserRights("inactive", True, True, True, True, True, True, True, True, True, True, True, True, True, True, True, True), False))
        Assert.False(SignIn("inactive", "pw", messages))
        Assert.Single(messages)
        Assert.Equal(-2, CInt(IsValid("inactive", "pw", "")))
    End Sub

    <Fact>
    Public Sub TrialCountsThirtyDaysFromOptDate()
        Dim saved As Date = optDate
        Try
            optDate = Date.Today.AddDays(-10)
            Assert.Equal(20, CInt(Generate_intRegister()))
            Assert.False(Condition_intRegister(4) Or Condition_intRegister(5))
            optDate = Date.Today.AddDays(-30)
            Generate_intRegister()
            Assert.True(Condition_intRegister(4), "the 30 days are over")
            optDate = Date.Today.AddDays(2)
            Generate_intRegister()
            Assert.True(Condition_intRegister(5), "the clock was set back")
        Finally
            optDate = saved
            intRegister = 0
        End Try
    End Sub

    <Fact>
    Public Sub OptionsAreSavedAndReadBack()
        Save_Options(True, "someone", "secret;")
        optRememberMe = False : optUserName = "" : optPassword = ""
        Get_Options()
        Assert.True(optRememberMe)
        Assert.Equal("someone", optUserName)

        Save_Options_Mail("Sender", "sender@example.org", "127.0.0.1")
        optMailServer = ""
        Assert.True(Get_Options_Mail())
        Assert.Equal("sender@example.org", optSenderEmail)
        Assert.Equal("127.0.0.1", optMailServer)

        optDBServer = "server"
        optBackupInterval = 9
        Save_Options_Extended()
        optDBServer = "" : optBackupInterval = 0
        Get_Options_Extended()
        Assert.Equal("server", optDBServer)
        Assert.Equal(9, CInt(optBackupInterval))
        optDBServer = "" : optBackupInterval = 7
        Save_Options_Extended()
    End Sub
End Class

Public Class StartTests
    Public Sub New()
        FreshDatabase()
    End Sub

    <Fact>
    Public Sub ExpiredTrialSignsNobodyInAndStaysUnregistered()
        Dim saved As Date = optDate
        Try
            optDate = Date.Today.AddDays(-31)
            intRegister = 0
            Save_Options_Extended()
            Dim appType As Type = GetType(frmMain).Assembly.GetType("My.MyApplication")
            Dim app As Object = Activator.CreateInstance(appType, True)
            Dim e As New Microsoft.VisualBasic.ApplicationServices.StartupEventArgs(New Collections.ObjectModel.ReadOnlyCollection(Of String)(New String() {}))
            Dim startup = appType.GetMethod("MyApplication_Startup", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim messages = Answering(DialogResult.No, Sub() startup.Invoke(app, New Object() {app, e}))
            Assert.True(e.Cancel)
            Assert.Contains(messages, Function(m) m.Contains("trial period"))
            Assert.NotEqual(-1, CInt(intRegister))
            Get_Options_Extended()
            Assert.NotEqual(-1, CInt(intRegister))
        Finally
            optDate = saved
            intRegister = 0
            Save_Options_Extended()
        End Try
    End Sub
End Class
