' The start: sign-in through frmLogin, the trial rule and the options files.
Public Class SignInTests
    ''' <summary>
    ''' Signs in through frmLogin with SignIn, which fills the form, clicks OK while Answering
    ''' collects the boxes, and returns the form's result. The tests check the globals a sign-in
    ''' sets and the two refusals. They also check the remembered user read back from the options
    ''' file, and the thirty-day trial count from optDate. StartTests calls the application's own
    ''' startup handler with the trial already over.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
    End Sub

    Private Function SignIn(ByVal user As String, ByVal pwd As String, ByRef messages As Collections.Generic.List(Of String), Optional ByVal remember As Boolean = False) As Boolean
        Dim frm As New frmLogin
        frm.Show()
        frm.txtUserName.Text = user
        frm.txtPassword.Text = pwd
        frm.chkRememberMe.Checked = remember
        messages = Answering(DialogResult.OK, Sub() frm.cmdOK.PerformClick())
        Dim result As Boolean = frm.result
        frm.Dispose()
        Return result
    End Function

    <Fact>
    Public Sub FirstAdministratorSignsInWithAllRights()
        Dim messages As Collections.Generic.List(Of String) = Nothing
        ' Rights are cleared first, so each one found true afterwards was set by this sign-in.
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
        ' The user gets every right, so the refusal comes from the final False.
        Assert.True(InsertUser("inactive", EasyEncrypt("pw", "inactive"), "", 2, SetUserRights("inactive", True, True, True, True, True, True, True, True, True, True, True, True, True, True, True, True), False))
        Assert.False(SignIn("inactive", "pw", messages))
        Assert.Single(messages)
    End Sub

    <Fact>
    Public Sub TrialCountsThirtyDaysFromOptDate()
        Dim saved As Date = optDate
        Try
            optDate = Date.Today.AddDays(-10)
            ' Ten days after optDate leaves 30 - 10 = 20.
            Assert.Equal(20, CInt(Generate_intRegister()))
            Assert.False(Condition_intRegister(4) Or Condition_intRegister(5))
            ' A start date two days ahead must make condition 5 true.
            optDate = Date.Today.AddDays(2)
            Generate_intRegister()
            Assert.True(Condition_intRegister(5), "the clock was set back")
        Finally
            optDate = saved
            intRegister = 0
        End Try
    End Sub

    <Fact>
    Public Sub RememberMeFillsInTheNextSignIn()
        Dim messages As Collections.Generic.List(Of String) = Nothing
        Assert.True(SignIn("admin", "admin", messages, True))
        ' The in-memory values are cleared so the form can only show what Get_Options reads back
        ' from the file.
        optRememberMe = False : optUserName = ""
        Get_Options()
        Dim frm As New frmLogin
        frm.Show()
        Assert.True(frm.chkRememberMe.Checked)
        Assert.Equal("admin", frm.txtUserName.Text)
        Assert.Equal("admin", frm.txtPassword.Text)
        frm.Dispose()
        ' Signing in with it unticked forgets the user again.
        Assert.True(SignIn("admin", "admin", messages))
        Get_Options()
        Assert.False(optRememberMe)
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
            ' My.MyApplication is looked up in frmMain's assembly and created through its
            ' non-public constructor; its private startup handler is then called by reflection
            ' with an empty command line.
            Dim appType As Type = GetType(frmMain).Assembly.GetType("My.MyApplication")
            Dim app As Object = Activator.CreateInstance(appType, True)
            Dim e As New Microsoft.VisualBasic.ApplicationServices.StartupEventArgs(New Collections.ObjectModel.ReadOnlyCollection(Of String)(New String() {}))
            Dim startup = appType.GetMethod("MyApplication_Startup", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim messages = Answering(DialogResult.No, Sub() startup.Invoke(app, New Object() {app, e}))
            ' An expired trial cancels startup, and the register value must differ from -1 both in
            ' memory and after the options are read back from file.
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
