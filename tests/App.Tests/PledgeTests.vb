' Donations > Pledges (frmPledge): adding, listing, viewing, changing, deleting and restoring
' pledges.
Public Class PledgeTests
    ''' <summary>
    ''' Opens frmPledge with a donor chosen, adds pledges through its buttons, and checks both the
    ''' label message and the Pledges rows left behind. The checks cover a change of status and
    ''' value, the colour filter, deletion guarded by right 9 that sets Status 4, and a restore that
    ''' sets it back to 0. The database is built once per run and shared by all tests, so the list
    ''' is narrowed with the donor filter before items are picked by index.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
        SignInAsAdmin()
    End Sub

    ''' <summary>
    ''' FindStringExact gives -1 when the full name is absent, so this fails early with the donor's
    ''' name rather than at a later click.
    ''' </summary>
    Private Function OpenWithDonor(ByVal donor As String) As frmPledge
        Dim f As New frmPledge
        f.Show()
        f.cmbDonor.SelectedIndex = f.cmbDonor.FindStringExact(donor)
        Assert.True(f.cmbDonor.SelectedIndex >= 0, donor & " is offered")
        Return f
    End Function

    <Fact>
    Public Sub PledgesAreAddedListedViewedAndChanged()
        Dim donor As Short = NewDonor("Penny", "Pledge")
        Assert.True(InsertLetter("Reminder Test", 2, "", "<p>%PledgeValue</p>"))
        Dim f As frmPledge = OpenWithDonor("Penny Pledge")
        ' Choosing rb3 with an empty payment count is refused before anything is saved.
        f.rb3.Checked = True
        f.txtValue.Text = "120"
        f.txtPayments.Text = ""
        f.Button2.PerformClick()
        Assert.Equal("Please enter number of payments", f.lblDetails.Text)

        f.txtPayments.Text = "12"
        f.cmbDate.Value = New Date(2027, 1, 15)
        f.chkPledgeReminder.Checked = True
        f.cbPledgeReminder.SelectedIndex = f.cbPledgeReminder.FindStringExact("Reminder Test")
        f.txtPledgeReminder.Text = "5"
        f.Button2.PerformClick()
        Assert.Equal("Pledge Added", f.lblDetails.Text)
        f.cmbDonor.SelectedIndex = f.cmbDonor.FindStringExact("Penny Pledge")
        f.rb1.Checked = True
        f.txtValue.Text = "30"
        f.cmbDate.Value = New Date(2027, 1, 1)
        f.Button2.PerformClick()
        ' The earlier row holds the rb1 pledge as Frequency 1 with no payments and Status 0; the
        ' later holds rb3 as Frequency 3, 12 payments, Renew 1, and the reminder's 5 days with
        ' ReminderSend 1.
        Assert.Equal("2027/01/01|30.0|0|1|0|0|2027/01/15|120.0|12|3|1|5|1", _
                     Db("SELECT aDate, Value, Payments, Frequency, Renew, Status FROM Pledges WHERE idDonor = " & donor & " ORDER BY aDate LIMIT 1") & "|" & _
                     Db("SELECT aDate, Value, Payments, Frequency, Renew, ReminderDays, ReminderSend FROM Pledges WHERE idDonor = " & donor & " ORDER BY aDate DESC LIMIT 1"))
        Dim reminder As String = Db("SELECT LetterID FROM Letters WHERE Name = 'Reminder Test'")
        Assert.Equal(reminder, Db("SELECT ReminderID FROM Pledges WHERE idDonor = " & donor & " AND Value = 120"))

        ' Active pledges, by date, coloured by status once one is due.
        f.txtFilterDonor.Text = "Penny"
        Assert.Equal(2, f.lvPledges.Items.Count)
        Assert.Equal("2027/01/01", f.lvPledges.Items(0).SubItems(4).Text)
        ' Selecting the later pledge fills the details back from its row; for an active pledge
        ' Button4 reads Delete.
        f.lvPledges.Items(1).Selected = True
        Assert.Equal("Details - Pledge " & Db("SELECT PledgeID FROM Pledges WHERE idDonor = " & donor & " AND Value = 120"), f.grbDetails.Text)
        Assert.True(f.rb3.Checked)
        Assert.Equal("12", f.txtPayments.Text)
        Assert.Equal("Reminder Test", f.cbPledgeReminder.Text)
        Assert.Equal("Delete", f.Button4.Text)
        f.cmbStatus.SelectedIndex = 1
        f.txtValue.Text = "125"
        f.Button3.PerformClick()
        Assert.Equal("Pledge Updated", f.lblDetails.Text)
        Assert.Equal("125.0|1", Db("SELECT Value, Status FROM Pledges WHERE idDonor = " & donor & " AND aDate = '2027/01/15'"))
        f.chkColor.Checked = True
        f.cmbFilterStatus.SelectedIndex = 2
        Assert.Equal(1, f.lvPledges.Items.Count)
        ' With colouring on and the status filter at index 2, one of the two pledges stays listed,
        ' drawn yellow.
        Assert.Equal(Drawing.Color.Yellow, f.lvPledges.Items(0).BackColor)
        f.Close()
    End Sub

    <Fact>
    Public Sub DeleteNeedsRight9AndDeletedPledgeIsRestored()
        Dim donor As Short = NewDonor("Doris", "Dropped")
        Dim f As frmPledge = OpenWithDonor("Doris Dropped")
        f.txtValue.Text = "45"
        f.Button2.PerformClick()
        f.txtFilterDonor.Text = "Doris"
        ' Status filter index 0 still lists the pledge after deletion, so it can be selected again
        ' for restore.
        f.cmbFilterStatus.SelectedIndex = 0
        f.lvPledges.Items(0).Selected = True

        ' With right 9 cleared the delete is refused and the row keeps Status 0.
        usrRights(9) = False
        f.Button4.PerformClick()
        Assert.Equal("You don't have permission!", f.lblDetails.Text)
        Assert.Equal("0", Db("SELECT Status FROM Pledges WHERE idDonor = " & donor))

        usrRights(9) = True
        f.Button4.PerformClick()
        Assert.Equal("Pledge Deleted", f.lblDetails.Text)
        Assert.Equal("4", Db("SELECT Status FROM Pledges WHERE idDonor = " & donor))
        f.lvPledges.Items(0).Selected = True
        Assert.Equal("Restore", f.Button4.Text)
        f.Button4.PerformClick()
        Assert.Equal("Pledge Restored", f.lblDetails.Text)
        Assert.Equal("0", Db("SELECT Status FROM Pledges WHERE idDonor = " & donor))
        f.Close()
    End Sub
End Class
