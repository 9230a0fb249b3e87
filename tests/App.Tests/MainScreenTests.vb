' frmMain: the menus and toolbar buttons of donations, pledges, tickets and backup, the backup
' reminder and the daily check that its set-up runs at each sign-in.
Imports System.Reflection

''' <summary>
''' Drives frmMain through Open, which shows the form while Answering replies to each message box
''' and gathers its text. The tests then check three things: which MDI child screens the menus and
''' toolbar open, when the backup reminder appears, and how the sign-in check updates pledges that
''' are due. Each test sets the module-level options before opening the form, because the boxes they
''' cause are raised while Show runs. The constructor builds the database once per run and signs in
''' as administrator first.
''' </summary>
Public Class MainScreenTests
    Public Sub New()
        FreshDatabase()
        SignInAsAdmin()
        usrType = 3
    End Sub

    ''' <summary>
    ''' messages is ByRef so the caller gets the texts of the boxes raised during Show, each
    ''' answered with answer; the form is returned still open for further clicks.
    ''' </summary>
    Private Function Open(ByVal answer As DialogResult, ByRef messages As Collections.Generic.List(Of String)) As frmMain
        Dim m As New frmMain
        messages = Answering(answer, Sub() m.Show())
        Return m
    End Function

    ''' <summary>
    ''' Children are listed in MdiChildren order, so one string shows which screens were opened and
    ''' how many of each.
    ''' </summary>
    Private Function Children(ByVal m As frmMain) As String
        Dim names As New Collections.Generic.List(Of String)
        For Each child As Form In m.MdiChildren
            names.Add(child.GetType().Name)
        Next
        Return String.Join(",", names)
    End Function

    <Fact>
    Public Sub MenusAndToolbarOpenTheScreens()
        optLastVerifyDate = Now
        optBackupInterval = 0
        Dim messages As Collections.Generic.List(Of String) = Nothing
        Dim m As frmMain = Open(DialogResult.No, messages)
        Assert.Empty(messages)
        ' ToolBar gives no public way to click a single button, so its protected OnButtonClick is
        ' called by reflection with the args a real click carries; button 7 is expected to open
        ' frmDonate, button 0 frmTickets.
        Dim click As MethodInfo = GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        click.Invoke(m.ToolBar2, New Object() {New ToolBarButtonClickEventArgs(m.ToolBar2.Buttons(7))})
        click.Invoke(m.ToolBar2, New Object() {New ToolBarButtonClickEventArgs(m.ToolBar2.Buttons(0))})
        m.itmDonation.PerformClick()
        m.itmPledges.PerformClick()
        m.itmMiscTickets.PerformClick()
        m.itmBackupManagement.PerformClick()
        ' Each click adds a new child even when one of that type is open, hence frmDonate and
        ' frmTickets twice.
        Assert.Equal("frmDonate,frmTickets,frmDonate,frmPledge,frmTickets,frmDatabaseBackup", Children(m))
        m.Close()
    End Sub

    <Fact>
    Public Sub BackupReminderOffersTheBackupWhenDue()
        optLastVerifyDate = Now
        optBackupInterval = 7
        Dim messages As Collections.Generic.List(Of String) = Nothing
        Try
            optBackupDate = Date.Today.AddDays(-3)
            Dim m As frmMain = Open(DialogResult.Yes, messages)
            Assert.Empty(messages)
            m.Close()

            optBackupDate = Date.Today.AddDays(-7)
            m = Open(DialogResult.Yes, messages)
            Assert.Single(messages)
            Assert.Contains("The scheduled backup is today!", messages(0))
            Assert.Equal("frmDatabaseBackup", Children(m))
            m.Close()

            ' Ten days against an interval of seven gives the 3 days of the message; answering No
            ' opens no screen.
            optBackupDate = Date.Today.AddDays(-10)
            m = Open(DialogResult.No, messages)
            Assert.Contains("posponed with 3 days", messages(0))
            Assert.Equal("", Children(m))
            m.Close()
        Finally
            optBackupDate = Date.Today
            optBackupInterval = 7
            Save_Options_Extended()
        End Try
    End Sub

    <Fact>
    Public Sub SignInRunsTheDailyCheckForEachDayMissed()
        Dim donor As Short = NewDonor("Mona", "Missed")
        Dim twoDaysAgo As String = Format(Date.Today.AddDays(-2), modOptions.DateFormat)
        Dim today As String = Format(Date.Today, modOptions.DateFormat)
        Assert.True(InsertPledges(1, donor, twoDaysAgo, 75, 1, 0, 0, 0, 1, 0, 0, 0, 3, 0, 0, 1, 0, 0, 0))
        Assert.True(InsertPledges(1, donor, today, 25, 1, 0, 0, 0, 1, 0, 0, 0, 3, 0, 0, 1, 0, 0, 0))
        optBackupInterval = 0
        optLastVerifyDate = Date.Today.AddDays(-3)
        Dim messages As Collections.Generic.List(Of String) = Nothing
        Dim m As frmMain = Open(DialogResult.No, messages)
        Assert.Empty(messages)
        ' Due two days ago, overdue since yesterday; due today.
        Assert.Equal("2|1", Db("SELECT GROUP_CONCAT(Status, '|') FROM (SELECT Status FROM Pledges WHERE idDonor = " & donor & " ORDER BY aDate)"))
        Assert.Equal(Date.Today, optLastVerifyDate.Date)
        For Each f As Form In Application.OpenForms
            Assert.IsNotType(Of frmProgress)(f)
        Next
        m.Close()
        optBackupInterval = 7
    End Sub
End Class
