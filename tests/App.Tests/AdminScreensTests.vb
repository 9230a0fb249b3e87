' Users, currencies, account types, mail settings, registration and About, driven through their
' screens as frmMain opens them.
Imports System.Collections.Generic

''' <summary>
''' xUnit creates a new instance for each test, so FreshDatabase runs in this constructor before
''' every test. Tests that change globals such as intRegister, usrRights or the saved options put
''' those values back themselves in Finally blocks.
''' </summary>
Public Class AdminScreensTests
    Public Sub New()
        FreshDatabase()
    End Sub

    ''' <summary>Adds a Fundraising user through frmUser with the rights that setup checks.</summary>
    Private Function NewUser(ByVal name As String, ByVal pwd As String, ByVal setup As Action(Of frmUser)) As frmUser
        ' The form is shown non-modally so that its Load runs and its lists are filled. Button2 is
        ' the add button, as the "User Added" label checked by callers shows.
        Dim frm As New frmUser
        frm.Show()
        frm.txtUserName.Text = name
        frm.txtPassword.Text = pwd
        frm.cbFundraising.Checked = True
        If setup IsNot Nothing Then setup(frm)
        ' Expecting an empty list means adding raised no message box. A refusal, such as a taken
        ' name, must then appear in lblDetails only.
        Assert.Empty(Answering(DialogResult.OK, Sub() frm.Button2.PerformClick()))
        Return frm
    End Function

    ''' <summary>Runs an action that opens frmLogin modally, answering message boxes with Yes and
    ''' signing in as the given user, or cancelling when the user is Nothing.</summary>
    Private Function SigningIn(ByVal user As String, ByVal pwd As String, ByVal action As Action) As List(Of String)
        ' The action opens frmLogin with ShowDialog, which blocks this call. A WinForms timer
        ' still ticks inside the modal message loop, so every 50 ms it looks for the login form
        ' and drives it.
        Dim t As New Timer()
        t.Interval = 50
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   ' Only a visible frmLogin is driven, so a tick that comes
                                   ' before the dialog appears does nothing and a later tick
                                   ' handles it.
                                   If TypeOf f Is frmLogin AndAlso f.Visible Then
                                       Dim login As frmLogin = CType(f, frmLogin)
                                       ' With no user the sign-in is cancelled. The menus test
                                       ' relies on this to end frmMain.
                                       If user Is Nothing Then login.cmdCancel.PerformClick() : Exit For
                                       login.txtUserName.Text = user
                                       login.txtPassword.Text = pwd
                                       login.cmdOK.PerformClick()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        ' The timer is stopped and disposed even when the action throws, so it cannot go on
        ' clicking login forms in later tests.
        Try
            ' Any message box raised while signing out or in is answered Yes. The returned list
            ' holds their texts.
            Return Answering(DialogResult.Yes, action)
        Finally
            t.Stop()
            t.Dispose()
        End Try
    End Function

    <Fact>
    Public Sub UserWithSomeRightsSignsInAndTheMenusFollow()
        ' The new user gets only the donor, currency and report rights. The assertions after
        ' sign-in check that these menus show and the others are hidden.
        Dim frm As frmUser = NewUser("menus", "pw", Sub(f)
                                                        f.chkDonors.Checked = True
                                                        f.chkCurrency.Checked = True
                                                        f.chkReports.Checked = True
                                                    End Sub)
        Assert.Equal("User Added", frm.lblDetails.Text)
        frm.Dispose()

        Dim adminRights As String = ""
        ' IsValid returns 1 for admin here and fills adminRights. GetUserRightsArray loads
        ' adminRights into usrRights before frmMain is built, so main first shows the admin menus.
        Assert.Equal(1, CInt(IsValid("admin", "admin", adminRights)))
        GetUserRightsArray("admin", adminRights)
        optUserName = "admin"
        Dim main As New frmMain
        Try
            ' Message boxes raised while frmMain opens are answered No.
            Answering(DialogResult.No, Sub() main.Show())
            Assert.True(main.mnuAdmin.Visible)
            ' Signing out reopens frmLogin, and signing in as "menus" must switch optUserName,
            ' usrType and the visible menus on the same frmMain.
            SigningIn("menus", "pw", Sub() main.itmLogOut.PerformClick())
            Assert.Equal("menus", optUserName)
            Assert.Equal(2, CInt(usrType))
            Assert.True(main.mnuDonors.Visible)
            Assert.True(main.itmCurrency.Visible)
            Assert.True(main.tbCurrency.Visible)
            Assert.True(main.itmDonorReports.Visible)
            Assert.False(main.mnuAdmin.Visible)
            Assert.False(main.mnuMail.Visible)
            Assert.False(main.tbDonate.Visible)
            Assert.False(main.mnuCmp.Visible)
            Assert.Equal("Sign Out - menus", main.itmLogOut.Text)
            ' Cancelling the sign-in after a sign-out ends the program.
            SigningIn(Nothing, Nothing, Sub() main.itmLogOut.PerformClick())
            ' After the cancelled sign-in frmMain is already disposed. The Dispose in Finally then
            ' has nothing left to release.
            Assert.True(main.IsDisposed)
        Finally
            main.Dispose()
            ' Whatever the outcome, admin's name and rights are reloaded into the globals.
            IsValid("admin", "admin", adminRights)
            GetUserRightsArray("admin", adminRights)
            optUserName = "admin"
        End Try
    End Sub

    <Fact>
    Public Sub UserIsRenamedDeactivatedAndRestoredWithHisRights()
        ' SelectRow loads the chosen user into the form, so the box changes and the new name below
        ' edit that user. Button3 saves them.
        Dim frm As frmUser = NewUser("before", "secret", Sub(f) f.chkDonors.Checked = True)
        ListScreensTests.SelectRow(frm.lvUsers, "before")
        frm.chkDonors.Checked = False
        frm.chkPledge.Checked = True
        frm.chkPledgeDelete.Checked = True
        frm.cbVolunteers.Checked = True
        frm.txtUserName.Text = "after"
        frm.Button3.PerformClick()
        Assert.Equal("User Updated", frm.lblDetails.Text)

        ' The new name signs in with the same password and rights; the old one no longer does.
        Dim rights As String = ""
        ' IsValid gives -2 for the old name. Its usrType of 1 differs from the 2 the menus user
        ' got, and cbVolunteers is the checked box that sets them apart.
        Assert.Equal(-2, CInt(IsValid("before", "secret", rights)))
        Assert.True(IsValid("after", "secret", rights) > 0)
        Assert.Equal(1, CInt(usrType))
        GetUserRightsArray("after", rights)
        ' Index 9 is the pledge delete flag, so checking chkPledgeDelete must set it. The donor
        ' flag was unchecked, so it must now be False.
        Assert.True(usrRights(USR_PLEDGE_X) And usrRights(9))
        Assert.False(usrRights(USR_DONOR_X) Or usrRights(USR_ADMIN_X) Or usrRights(15))

        ' Loading a user into the screen fills the check boxes and leaves the signed-in user's
        ' own special-donor right alone.
        SeeSpecialDonors = True
        frm.Button5.PerformClick()
        ListScreensTests.SelectRow(frm.lvUsers, "after")
        Assert.Equal("after", frm.txtUserName.Text)
        Assert.Equal("secret", frm.txtPassword.Text)
        Assert.True(frm.cbVolunteers.Checked)
        Assert.True(frm.chkPledge.Checked And frm.chkPledgeDelete.Checked)
        Assert.False(frm.chkDonors.Checked Or frm.chkSpecialDonors.Checked)
        Assert.True(SeeSpecialDonors)

        ' Button4 on an active user deactivates him. He leaves the active list and can no longer
        ' sign in, yet he can still be restored.
        frm.Button4.PerformClick()
        Assert.Equal("User Deleted", frm.lblDetails.Text)
        Assert.False(ListScreensTests.Listed(frm.lvUsers, "after"))
        Assert.Equal(-2, CInt(IsValid("after", "secret", rights)))
        ' With chkShowActive unchecked the deactivated users are listed, and the same Button4
        ' restores instead of deleting.
        frm.chkShowActive.Checked = False
        ListScreensTests.SelectRow(frm.lvUsers, "after")
        frm.Button4.PerformClick()
        Assert.Equal("User Restored", frm.lblDetails.Text)
        Assert.True(IsValid("after", "secret", rights) > 0)

        ' The first administrator can't be deactivated.
        frm.chkShowActive.Checked = True
        ListScreensTests.SelectRow(frm.lvUsers, "admin")
        frm.Button4.PerformClick()
        Assert.Equal("You can't delete the administrator", frm.lblDetails.Text)
        ' Admin still signs in, so the refused delete changed nothing.
        Assert.True(IsValid("admin", "admin", rights) > 0)
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub UserNameMustBeUnique()
        ' NewUser already asserted that no message box appeared. A result of -2 shows no second
        ' "admin" with this password was stored.
        Dim frm As frmUser = NewUser("admin", "other", Nothing)
        Assert.Equal("This user name is taken!", frm.lblDetails.Text)
        Assert.Equal(-2, CInt(IsValid("admin", "other", "")))
        ' Renaming a user to a taken name is refused too, while keeping his own name is not.
        frm.txtUserName.Text = "unique one"
        ' The form still holds the values from the refused add, so only the name has to change
        ' before Button2 adds "unique one".
        frm.Button2.PerformClick()
        ListScreensTests.SelectRow(frm.lvUsers, "unique one")
        frm.txtUserName.Text = "admin"
        frm.Button3.PerformClick()
        Assert.Equal("This user name is taken!", frm.lblDetails.Text)
        ' Saving with the user's own name must pass, so the uniqueness check does not count the
        ' row being edited.
        frm.txtUserName.Text = "unique one"
        frm.Button3.PerformClick()
        Assert.Equal("User Updated", frm.lblDetails.Text)
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Copies the combo items as strings, so the Assert.Contains checks can search them by name.
    ''' </summary>
    Private Function Items(ByVal cb As ComboBox) As List(Of String)
        Dim list As New List(Of String)
        For Each o As Object In cb.Items
            list.Add(CStr(o))
        Next
        Return list
    End Function

    <Fact>
    Public Sub CurrencyIsAddedChangedDeletedAndRestoredAndPledgesPickIt()
        ' The test grants the currency delete flag itself and leaves it True at the end.
        usrRights(USR_CURRENCY_DELETE) = True
        Dim frm As New frmCurrency
        frm.Show()
        frm.txtName.Text = "Test Crown"
        frm.Button2.PerformClick()
        Assert.Equal("Currency Added", frm.lblDetails.Text)
        ListScreensTests.SelectRow(frm.lvCurrency, "Test Crown")
        ' The apostrophe checks that a quoted name is stored, listed and offered unchanged.
        frm.txtName.Text = "Test Florin's"
        frm.Button3.PerformClick()
        Assert.Equal("Currency Updated", frm.lblDetails.Text)

        ' A newly shown frmPledge fills its currency combo, so it shows the renamed currency.
        ' After the delete a new one must leave it out.
        Dim pledge As New frmPledge
        pledge.Show()
        Assert.Contains("Test Florin's", Items(pledge.cmbCurrency))
        pledge.Dispose()

        ListScreensTests.SelectRow(frm.lvCurrency, "Test Florin's")
        frm.Button4.PerformClick()
        Assert.Equal("Currency Deleted", frm.lblDetails.Text)
        Assert.False(ListScreensTests.Listed(frm.lvCurrency, "Test Florin's"))
        pledge = New frmPledge
        pledge.Show()
        Assert.DoesNotContain("Test Florin's", Items(pledge.cmbCurrency))
        pledge.Dispose()

        ' Deleted currencies are listed only with chkShowActive unchecked, and there Button4
        ' restores them.
        frm.chkShowActive.Checked = False
        ListScreensTests.SelectRow(frm.lvCurrency, "Test Florin's")
        frm.Button4.PerformClick()
        Assert.Equal("Currency Restored", frm.lblDetails.Text)
        frm.chkShowActive.Checked = True
        Assert.True(ListScreensTests.Listed(frm.lvCurrency, "Test Florin's"))

        ' The default currency stays, and deleting needs the right.
        ListScreensTests.SelectRow(frm.lvCurrency, "USD")
        frm.Button4.PerformClick()
        Assert.Equal("You can't delete the default currency", frm.lblDetails.Text)
        ' Without the delete flag Button4 refuses, and the currency stays listed.
        usrRights(USR_CURRENCY_DELETE) = False
        ListScreensTests.SelectRow(frm.lvCurrency, "Test Florin's")
        frm.Button4.PerformClick()
        Assert.Equal("You don't have permission!", frm.lblDetails.Text)
        Assert.True(ListScreensTests.Listed(frm.lvCurrency, "Test Florin's"))
        usrRights(USR_CURRENCY_DELETE) = True
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub AccountTypeIsAddedChangedDeletedAndRestoredAndAccountsPickIt()
        ' This is the same add, rename, delete and restore cycle as for currencies, checked
        ' through the type combo of frmAccounts. "General" is the default type that cannot be
        ' deleted.
        Dim frm As New frmAccountTypes
        frm.Show()
        frm.txtName.Text = "Test Trust"
        frm.Button2.PerformClick()
        Assert.Equal("Account Type Added", frm.lblDetails.Text)
        ListScreensTests.SelectRow(frm.lvAccountTypes, "Test Trust")
        frm.txtName.Text = "Test Donor's Trust"
        frm.Button3.PerformClick()
        Assert.Equal("Account Type Updated", frm.lblDetails.Text)

        Dim accounts As New frmAccounts
        accounts.Show()
        Assert.Contains("Test Donor's Trust", Items(accounts.cmbTypes))
        accounts.Dispose()

        ListScreensTests.SelectRow(frm.lvAccountTypes, "Test Donor's Trust")
        frm.Button4.PerformClick()
        Assert.Equal("Account Type Deleted", frm.lblDetails.Text)
        accounts = New frmAccounts
        accounts.Show()
        Assert.DoesNotContain("Test Donor's Trust", Items(accounts.cmbTypes))
        accounts.Dispose()

        frm.chkShowActive.Checked = False
        ListScreensTests.SelectRow(frm.lvAccountTypes, "Test Donor's Trust")
        frm.Button4.PerformClick()
        Assert.Equal("Account Type Restored", frm.lblDetails.Text)
        frm.chkShowActive.Checked = True
        Assert.True(ListScreensTests.Listed(frm.lvAccountTypes, "Test Donor's Trust"))
        ListScreensTests.SelectRow(frm.lvAccountTypes, "General")
        frm.Button4.PerformClick()
        Assert.Equal("You can't delete the default account type", frm.lblDetails.Text)
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub MailSettingsAreSavedAndShownAgain()
        Dim frm As New frmMailServer
        frm.Show()
        frm.txtSenderName.Text = "Office"
        frm.txtSenderEmail.Text = "office@example.org"
        frm.txtMailServer.Text = "127.0.0.1"
        frm.Button2.PerformClick()
        Assert.Equal("Mail Settings Saved", frm.lblDetails.Text)
        frm.Dispose()

        ' Clearing the globals first means the second form can only show values that were saved by
        ' the first, and reading them must set blnMailOk again.
        optSenderName = "" : optSenderEmail = "" : optMailServer = "" : blnMailOk = False
        frm = New frmMailServer
        frm.Show()
        Assert.Equal("Office", frm.txtSenderName.Text)
        Assert.Equal("office@example.org", frm.txtSenderEmail.Text)
        Assert.Equal("127.0.0.1", frm.txtMailServer.Text)
        Assert.True(blnMailOk)
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub RegisterRefusesAFileThatIsNoKey()
        ' This test writes intRegister to the stored options, so the Finally block restores the
        ' old value and saves it again.
        Dim savedRegister As Short = intRegister
        Dim keyFile As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(keyFile, "this is no key")
        Try
            ' A value of 20 is an unregistered copy with 20 trial days. The About test shows that
            ' -1 means registered.
            intRegister = 20
            Dim frm As New frmRegister
            frm.Show()
            Assert.Contains("20 trial days left", frm.lblState.Text)
            ' A path that does not exist is refused with its own message before any key check.
            frm.txtKeyFile.Text = keyFile & ".missing"
            Dim messages As List(Of String) = Answering(DialogResult.OK, Sub() frm.cmdRegister.PerformClick())
            Assert.Contains("Choose the key file first!", messages(0))
            frm.txtKeyFile.Text = keyFile
            ' A file that exists but holds no key gives exactly one message, and leaves both
            ' intRegister and optRegisterName unchanged.
            messages = Answering(DialogResult.OK, Sub() frm.cmdRegister.PerformClick())
            Assert.Single(messages)
            Assert.Contains("Incorrect Key!", messages(0))
            Assert.Equal(20, CInt(intRegister))
            Assert.Equal("NOT REGISTERED", optRegisterName)
            ' The saved options keep the program unregistered at the next start.
            Get_Options_Extended()
            ' Re-reading the stored options gives the same 20 days, and Condition_intRegister(2)
            ' still holds. That is the check start-up uses before counting the trial.
            Assert.Equal(20, CInt(intRegister))
            Assert.True(Condition_intRegister(2))
        Finally
            IO.File.Delete(keyFile)
            intRegister = savedRegister
            Save_Options_Extended()
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheRegistrationOrTheTrialDaysLeft()
        Dim savedRegister As Short = intRegister
        Dim savedName As String = optRegisterName
        Try
            ' A positive count shows the trial days left. Setting -1 switches the label to the
            ' registered name.
            intRegister = 12
            Dim frm As New frmAbout
            frm.Show()
            Assert.Equal("Not registered: 12 trial days left", frm.lblRegister.Text)
            frm.Dispose()
            intRegister = -1
            optRegisterName = "Some Charity"
            frm = New frmAbout
            frm.Show()
            Assert.Equal("Registered to Some Charity", frm.lblRegister.Text)
            frm.Dispose()
        Finally
            intRegister = savedRegister
            optRegisterName = savedName
        End Try
    End Sub

    <Fact>
    Public Sub DatabaseSetupKeepsTheLocalDatabaseAndReportsAServerThatDoesNotAnswer()
        Dim frm As New frmDatabaseSetup
        frm.Show()
        Try
            ' The local database is the default, so the server fields start disabled.
            Assert.True(frm.rbLocal.Checked)
            Assert.False(frm.grpServer.Enabled)
            frm.rbSqlServer.Checked = True
            frm.txtServer.Text = "127.0.0.1"
            ' With only a server filled in, Button3 reports "Server error!". With a database and
            ' credentials added, it tries to connect and reports "Connection failed!" when nothing
            ' answers.
            frm.Button3.PerformClick()
            Assert.Equal("Server error!", frm.lblDetails.Text)
            frm.txtDatabase.Text = "Fundraising"
            frm.txtUser.Text = "sa"
            frm.txtPassword.Text = "secret"
            frm.Button3.PerformClick()
            Assert.Equal("Connection failed!", frm.lblDetails.Text)
            ' A failed test leaves the local database in use.
            Assert.True(optUseLocalDatabase)

            ' Switching asks for a restart; keeping the local database saves the server settings
            ' for later and does not.
            Assert.Contains("restart", Answering(DialogResult.OK, Sub() frm.Button2.PerformClick())(0))
            ' Saving with the server chosen switches optUseLocalDatabase. The later save after
            ' going back is silent, so the single message came from switching back to local.
            Assert.False(optUseLocalDatabase)
            frm.rbLocal.Checked = True
            Assert.Single(Answering(DialogResult.OK, Sub() frm.Button2.PerformClick()))
            Assert.Empty(Answering(DialogResult.OK, Sub() frm.Button2.PerformClick()))
            Assert.Equal("Database Settings Saved", frm.lblDetails.Text)
            ' The server name is cleared first, so reading the options proves the server settings
            ' were stored even though the local database stays in use.
            optDBServer = ""
            Get_Options_Extended()
            Assert.True(optUseLocalDatabase)
            Assert.Equal("127.0.0.1", optDBServer)
            Assert.Equal("Fundraising", optDBdatabase)
            Assert.True(UniqueUsername("nobody by that name"))
        Finally
            frm.Dispose()
            ' The local database and empty server settings are put back and saved whatever the
            ' outcome.
            optUseLocalDatabase = True
            optDBServer = "" : optDBdatabase = "" : optDBuid = "" : optDBpwd = ""
            Save_Options_Extended()
        End Try
    End Sub
End Class
