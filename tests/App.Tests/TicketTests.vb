' Misc > Tickets (frmTickets): internal mail between users and notes.
Public Class TicketTests
    ''' <summary>
    ''' Switches users through frmLogin with SignInAs, which also asserts that no box appeared.
    ''' Tests frmTickets as each user sees it: mail sent from admin to tara and answered, and a note
    ''' added, changed and deleted. Each step is checked against both the form's label and the
    ''' Tickets rows.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
    End Sub

    Private Sub SignInAs(ByVal user As String, ByVal pwd As String)
        Dim login As New frmLogin
        login.Show()
        login.txtUserName.Text = user
        login.txtPassword.Text = pwd
        Assert.Empty(Answering(DialogResult.OK, Sub() login.cmdOK.PerformClick()))
        Assert.True(login.result)
        login.Dispose()
    End Sub

    ''' <summary>
    ''' Column 1 holds the subject; Nothing means the list does not show that ticket.
    ''' </summary>
    Private Function Mine(ByVal f As frmTickets, ByVal subject As String) As ListViewItem
        For Each item As ListViewItem In f.lvTickets.Items
            If item.SubItems(1).Text = subject Then Return item
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub MailReachesTheOtherUserAfterSignInAndIsAnswered()
        ' The database is shared by every test of a run, so tara is created only when absent.
        If Db("SELECT COUNT(*) FROM Users WHERE Username = 'tara'") = "0" Then Assert.True(InsertUser("tara", EasyEncrypt("pw", "tara"), "", 2, SetUserRights("tara", True, False, True, False, True, False, True, False, True, False, True, False, True, False, False, False), True))
        Dim tara As String = Db("SELECT UserID FROM Users WHERE Username = 'tara'")
        SignInAs("admin", "admin")
        Dim f As New frmTickets
        f.Show()
        Assert.True(f.rb1.Checked)
        ' Apostrophes in subject and body check that they are stored as typed.
        f.txtMailSubject.Text = "O'Brien's gift"
        f.txtMailBody.Text = "Call O'Brien."
        f.Button2.PerformClick()
        Assert.Equal("User error!", f.lblDetails.Text)
        f.cmbMailUsers.SelectedIndex = f.cmbMailUsers.FindStringExact("tara")
        f.Button2.PerformClick()
        Assert.Equal("Ticket Added", f.lblDetails.Text)
        Assert.Equal("0|1|O'Brien's gift|Call O'Brien.", Db("SELECT Type, aFrom, Subject, Body FROM Tickets WHERE aTo = " & tara))
        ' The sender's own list does not show the mail sent.
        Assert.Null(Mine(f, "O'Brien's gift"))
        f.Close()

        SignInAs("tara", "pw")
        f = New frmTickets
        f.Show()
        Mine(f, "O'Brien's gift").Selected = True
        Assert.Equal("From", f.lblTo.Text)
        Assert.Equal("admin", f.cmbMailUsers.Text)
        Assert.Equal("Call O'Brien.", f.txtMailBody.Text)
        Assert.True(f.txtMailBody.ReadOnly)
        Assert.Equal("Reply", f.Button2.Text)
        ' The first click turns the received mail into a reply with a Re: subject; the second
        ' sends it.
        f.Button2.PerformClick()
        Assert.Equal("Re: O'Brien's gift", f.txtMailSubject.Text)
        f.txtMailBody.Text = "Done."
        f.Button2.PerformClick()
        Assert.Equal("Ticket Added", f.lblDetails.Text)
        ' The reply goes to user 1, the admin, from tara; quotes inside the SQL literal are
        ' doubled.
        Assert.Equal(tara, Db("SELECT aFrom FROM Tickets WHERE aTo = 1 AND Subject = 'Re: O''Brien''s gift'"))
        f.Close()
        ' Admin is signed in again so later tests do not run as tara.
        SignInAs("admin", "admin")
    End Sub

    <Fact>
    Public Sub NoteIsAddedChangedAndDeleted()
        SignInAs("admin", "admin")
        Dim f As New frmTickets
        f.Show()
        f.rb2.Checked = True
        Assert.Equal("Add", f.Button2.Text)
        f.txtNotesTitle.Text = "Test note"
        f.txtNotesBody.Text = "Don't forget"
        f.Button2.PerformClick()
        Assert.Equal("Ticket Added", f.lblDetails.Text)

        f.cmbFilterType.SelectedIndex = 2
        Mine(f, "Test note").Selected = True
        Assert.True(f.rb2.Checked)
        Assert.Equal("Don't forget", f.txtNotesBody.Text)
        f.txtNotesBody.Text = "Don't forget Monday"
        f.Button3.PerformClick()
        Assert.Equal("Ticket Updated", f.lblDetails.Text)
        Assert.Equal("1|1|1|Don't forget Monday", Db("SELECT Type, aTo, aFrom, Body FROM Tickets WHERE Subject = 'Test note'"))

        Mine(f, "Test note").Selected = True
        f.Button4.PerformClick()
        Assert.Equal("Ticket Deleted", f.lblDetails.Text)
        ' Deleting removes the row rather than marking it.
        Assert.Equal("0", Db("SELECT COUNT(*) FROM Tickets WHERE Subject = 'Test note'"))
        Assert.Null(Mine(f, "Test note"))
        f.Close()
    End Sub
End Class
