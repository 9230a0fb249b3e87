' Donations > Donation Info (frmDonate): adding, viewing, changing, deleting and restoring
' donations, the tenders and thank-you letters they take, and the pledges they pay.
Public Class DonationTests
    ''' <summary>
    ''' Each test gets a fresh database and full admin rights.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
        SignInAsAdmin()
    End Sub

    ''' <summary>
    ''' FindStringExact returns -1 when no item matches, and that clears the selection. Returning
    ''' the index lets callers assert that the text was offered.
    ''' </summary>
    Private Function Pick(ByVal cb As ComboBox, ByVal text As String) As Integer
        cb.SelectedIndex = cb.FindStringExact(text)
        Return cb.SelectedIndex
    End Function

    ''' <summary>
    ''' The assert message names the donor if the list does not offer it.
    ''' </summary>
    Private Function OpenWithDonor(ByVal donor As String) As frmDonate
        Dim f As New frmDonate
        f.Show()
        Assert.True(Pick(f.cmbDonor, donor) >= 0, donor & " is offered")
        Return f
    End Function

    <Fact>
    Public Sub DonationIsAddedFoundViewedAndChanged()
        ' Arthur is added so that the name filter below has someone to leave out.
        Dim ann As Short = NewDonor("Annie", "O'Hagan")
        NewDonor("Arthur", "Bell")
        Dim f As frmDonate = OpenWithDonor("Annie O'Hagan")
        f.cmbDate.Value = New Date(2026, 3, 4)
        ' An empty value is refused before anything is written, as the zero count shows.
        f.txtValue.Text = ""
        f.Button2.PerformClick()
        Assert.Equal("Please enter Donation value", f.lblDetails.Text)
        Assert.Equal("0", Db("SELECT COUNT(*) FROM Payments WHERE DonorID = " & ann))

        f.txtValue.Text = "25"
        ' This choice stores PaymentType 2, as the row read below shows.
        f.rb3.Checked = True
        f.Button2.PerformClick()
        Assert.Equal("Donation Added", f.lblDetails.Text)
        Pick(f.cmbDonor, "Arthur Bell")
        f.txtValue.Text = "40"
        f.rb4.Checked = True
        f.Button2.PerformClick()
        Assert.Equal("Donation Added", f.lblDetails.Text)
        ' Db joins the columns with '|', and the REAL value prints as 25.0.
        Assert.Equal("2026/03/04|25.0|2|0|1|1|1", Db("SELECT aDate, Value, PaymentType, Status, CmpID, CurrencyID, AccountID FROM Payments WHERE DonorID = " & ann))

        ' The donor filter takes a prefix of the first or last name, quote and all.
        f.txtFilterDonor.Text = "O'Hag"
        Assert.Equal(1, f.lvDonation.Items.Count)
        ' Selecting the row loads the donation into the form and enables Button3, which then saves
        ' the changed value.
        f.lvDonation.Items(0).Selected = True
        Assert.Equal("Annie O'Hagan", f.cmbDonor.Text)
        Assert.Equal("25", f.txtValue.Text)
        Assert.Equal("admin", f.lblAddedUser.Text)
        Assert.True(f.Button3.Enabled)
        f.txtValue.Text = "30"
        f.Button3.PerformClick()
        Assert.Equal("Donation Updated", f.lblDetails.Text)
        Assert.Equal("30.0", Db("SELECT Value FROM Payments WHERE DonorID = " & ann))
        f.Close()
    End Sub

    <Fact>
    Public Sub DeleteCancelsOrDeletesAndRestoreUndoesItWithRight7()
        Dim donor As Short = NewDonor("Della", "Restor")
        Dim f As frmDonate = OpenWithDonor("Della Restor")
        ' The first donation keeps the default status 0; the second gets status index 1, Pending.
        f.txtValue.Text = "10"
        f.Button2.PerformClick()
        Pick(f.cmbDonor, "Della Restor")
        f.txtValue.Text = "11"
        f.cmbStatus.SelectedIndex = 1
        f.Button2.PerformClick()
        f.txtFilterDonor.Text = "Della"
        ' This filter keeps canceled and deleted donations in the list, which the loop needs in
        ' order to select them again.
        f.cmbFilterStatus.SelectedIndex = 0

        ' Successful (0) <-> Canceled (2), Pending (1) <-> Deleted (3).
        Dim expected As String() = {"2|3", "0|1"}
        ' On the first pass Button4 turns 0 into 2 and 1 into 3; the second pass turns them back.
        ' Rows are read in order of value, 10 then 11.
        For Each statuses As String In expected
            For Each value As String In {"10", "11"}
                Select1(f, value)
                f.Button4.PerformClick()
            Next
            Assert.Equal(statuses, Db("SELECT GROUP_CONCAT(Status, '|') FROM (SELECT Status FROM Payments WHERE DonorID = " & donor & " ORDER BY Value)"))
            Assert.Equal(If(statuses = "2|3", "Donation Deleted", "Donation Restored"), f.lblDetails.Text)
        Next
        ' Once back at Successful, the button offers Delete again.
        Select1(f, "10")
        Assert.Equal("Delete", f.Button4.Text)

        ' Without right 7 the delete is refused, and the status stays 0.
        usrRights(7) = False
        f.Button4.PerformClick()
        Assert.Equal("You don't have permission!", f.lblDetails.Text)
        Assert.Equal("0", Db("SELECT Status FROM Payments WHERE DonorID = " & donor & " AND Value = 10"))
        f.Close()
    End Sub

    ''' <summary>
    ''' Finds a donation by the value in sub-item 2. On a single-line If, both the select and the
    ''' Return run only on a match, so a value that is not listed reaches the Throw.
    ''' </summary>
    Private Sub Select1(ByVal f As frmDonate, ByVal value As String)
        For Each item As ListViewItem In f.lvDonation.Items
            If item.SubItems(2).Text = value Then item.Selected = True : Return
        Next
        Throw New Exception("no donation of " & value)
    End Sub

    <Fact>
    Public Sub DonationPaysThePledgeAndRenewsARecurringOne()
        Dim donor As Short = NewDonor("Paul", "Payer")
        ' A monthly pledge of three payments and a one-time pledge.
        Assert.True(InsertPledges(1, donor, "2026/05/10", 100, 1, 3, 0, 1, 3, 0, 0, 0, 3, 0, 0, 1, 1, 0, 0))
        Assert.True(InsertPledges(1, donor, "2026/06/01", 70, 1, 0, 0, 0, 1, 0, 0, 0, 3, 0, 0, 1, 0, 0, 0))
        Dim monthly As String = Db("SELECT PledgeID FROM Pledges WHERE idDonor = " & donor & " AND Value = 100")
        Dim once As String = Db("SELECT PledgeID FROM Pledges WHERE idDonor = " & donor & " AND Value = 70")

        Dim f As frmDonate = OpenWithDonor("Paul Payer")
        ' The list holds the two pledges plus one more entry.
        Assert.Equal(3, f.cmbPledge.Items.Count)
        ' Each entry reads value, currency, date and status; status 1 shows as Due and status 0 as
        ' Active.
        Pick(f.cmbPledge, "100 USD - 2026/05/10 - Due")
        ' Choosing a pledge fills in its value.
        Assert.Equal("100", f.txtValue.Text)
        f.Button2.PerformClick()
        Assert.Equal("Donation Added", f.lblDetails.Text)
        Dim paid As String = Db("SELECT ID FROM Payments WHERE DonorID = " & donor)
        ' The paid pledge gets status 3 and the id of the payment that paid it.
        Assert.Equal("3|" & paid, Db("SELECT Status, idPayment FROM Pledges WHERE PledgeID = " & monthly))
        ' The next instalment: a month on, one payment less, active.
        Assert.Equal("2026/06/10|2|0|3|1", Db("SELECT aDate, Payments, Status, Frequency, Renew FROM Pledges WHERE idDonor = " & donor & " AND Value = 100 AND PledgeID <> " & monthly))

        Pick(f.cmbDonor, "Paul Payer")
        Pick(f.cmbPledge, "70 USD - 2026/06/01 - Active")
        f.Button2.PerformClick()
        ' The one-time pledge, with frequency 1, is paid but not renewed, so there is still one
        ' pledge of 70.
        Assert.Equal("3", Db("SELECT Status FROM Pledges WHERE PledgeID = " & once))
        Assert.Equal("1", Db("SELECT COUNT(*) FROM Pledges WHERE idDonor = " & donor & " AND Value = 70"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ChecksAndCardsAreChosenOrMadeForTheDonor()
        Dim donor As Short = NewDonor("Carla", "O'Tender")
        ' A check of 55 is stored for the donor, not yet used.
        Assert.True(InsertTendersCheck(donor, "Carla O'Tender", "CHK-7701", "2026/04/01", 55, 1, 0, "", 1))
        Dim check As String = Db("SELECT id FROM Tenders_Checks WHERE number = 'CHK-7701'")

        Dim f As frmDonate = OpenWithDonor("Carla O'Tender")
        f.rb2.Checked = True
        ' With rb2 chosen, the list holds two other entries and then the donor's check, third.
        Assert.Equal(3, f.cmbPaymentDetails.Items.Count)
        Assert.Equal("CHK-7701", f.cmbPaymentDetails.Items(2))
        f.cmbPaymentDetails.SelectedIndex = 2
        f.txtValue.Text = "55"
        f.Button2.PerformClick()
        ' The payment gets PaymentType 1 with the check's id in PaymentDetails, and the check is
        ' then marked used.
        Assert.Equal("1|" & check, Db("SELECT PaymentType, PaymentDetails FROM Payments WHERE DonorID = " & donor))
        Assert.Equal("1", Db("SELECT Used FROM Tenders_Checks WHERE id = " & check))

        ' "New" opens frmTendersCC for this donor; the card made there is chosen.
        Pick(f.cmbDonor, "Carla O'Tender")
        f.rb1.Checked = True
        ' Choosing entry 1 blocks until frmTendersCC closes. As in the backup tests, this timer
        ' fills the form from inside its message loop, and it stops first so it acts only once.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each frm As Form In Application.OpenForms
                                   Dim cc As frmTendersCC = TryCast(frm, frmTendersCC)
                                   If cc IsNot Nothing AndAlso cc.Visible Then
                                       t.Stop()
                                       Assert.Equal("Carla O'Tender", cc.txtHoldersName.Text)
                                       cc.txtCCNo.Text = "4111-7702"
                                       cc.txtCvv.Text = "123"
                                       ' Button2 saves the card before Button1 is pressed; the
                                       ' holder's name was already filled from the donor.
                                       cc.Button2.PerformClick()
                                       cc.Button1.PerformClick()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        f.cmbPaymentDetails.SelectedIndex = 1
        ' The selection has returned, so the card form is closed and the timer can go.
        t.Dispose()
        Assert.Equal("4111-7702", f.cmbPaymentDetails.Text)
        f.txtValue.Text = "20"
        f.Button2.PerformClick()
        Assert.Equal("Carla O'Tender", Db("SELECT name FROM Tenders_CC WHERE no = '4111-7702'"))
        ' The payment gets PaymentType 0 with the card's id, which is looked up by card number and
        ' donor.
        Assert.Equal("0|" & Db("SELECT id FROM Tenders_CC WHERE no = '4111-7702' AND idDonor = " & donor), Db("SELECT PaymentType, PaymentDetails FROM Payments WHERE DonorID = " & donor & " AND Value = 20"))
        f.Close()
    End Sub

    <Fact>
    Public Sub ThankYouLetterIsQueuedAndDroppedWithTheTick()
        Dim donor As Short = NewDonor("Tessa", "Thanks")
        ' Letter type 0 is used for thank-you letters, matching idLetterType 0 in Mail.
        Assert.True(InsertLetter("Thanks Test", 0, "", "<p>Thank you %DonorFirstName</p>"))
        Dim f As frmDonate = OpenWithDonor("Tessa Thanks")
        f.txtValue.Text = "15"
        f.chkThankYouLetter.Checked = True
        Pick(f.cmbThankYouLetter, "Thanks Test")
        f.Button2.PerformClick()
        Dim paid As String = Db("SELECT ID FROM Payments WHERE DonorID = " & donor)
        ' The queued mail is unsent, and its idLetter holds the payment id.
        Assert.Equal("1", Db("SELECT COUNT(*) FROM Mail WHERE idLetterType = 0 AND Sent = 0 AND idLetter = " & paid))

        f.txtFilterDonor.Text = "Tessa"
        f.lvDonation.Items(0).Selected = True
        Assert.Equal("Thanks Test", f.cmbThankYouLetter.Text)
        ' Saving with the box cleared removes the queued letter instead of leaving it unsent.
        f.chkThankYouLetter.Checked = False
        f.Button3.PerformClick()
        Assert.Equal("0", Db("SELECT COUNT(*) FROM Mail WHERE idLetterType = 0 AND idLetter = " & paid))
        f.Close()
    End Sub
End Class

''' <summary>Rows the donation, pledge and daily-check tests start from, and a look at db1.db.</summary>
Friend Module DonationData
    ''' <summary>
    ''' Signs in as user 1, named admin, with all sixteen rights (0 to 15) and special donors shown.
    ''' </summary>
    Friend Sub SignInAsAdmin()
        usrID = 1 : optUserID = 1 : optUserName = "admin" : SeeSpecialDonors = True
        For i As Integer = 0 To 15 : usrRights(i) = True : Next
    End Sub

    Friend Function NewDonor(ByVal first As String, ByVal last As String, Optional ByVal birth As String = "1970/01/01") As Short
        ' The screens open with the first donor chosen, and load a donor's pledges when another
        ' is picked; so the donors of these tests never come first.
        If GetDonorId("Decoy", "First") = 0 Then InsertDonor("Decoy", "", "First", 0, 0, 1, "1970/01/01", 0, "", "", "", "", "", "", "", "", "", 0, "", "", "", "", "2026/01/01", 1, "2026/01/01", 1, "", 1, "", 0, 0, 0, 0, 0, "", "", "", "", "", "")
        ' The insert must succeed. The id is then read back by name, so names must be unique
        ' within one database.
        Assert.True(InsertDonor(first, "", last, 0, 0, 1, birth, 0, "", "", "", "", "", "", "", "", "", 0, "", "", "", "", "2026/01/01", 1, "2026/01/01", 1, "", 1, "", 0, 0, 0, 0, 0, "", "", "", "", "", ""))
        Return GetDonorId(first, last)
    End Function

    ''' <summary>The rows of a query on db1.db as sqlite3 prints them.</summary>
    Friend Function Db(ByVal sql As String) As String
        ' sqlite3 must be on the PATH. The SQL is passed in double quotes, so it may hold
        ' single-quoted strings and several statements separated by semicolons, but no double
        ' quotes.
        Dim info As New ProcessStartInfo("sqlite3", "db1.db """ & sql & """")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.WorkingDirectory = StartupPath
        Dim p As Process = Process.Start(info)
        ' All output is read before waiting, so a large result cannot fill the pipe and stall both
        ' processes.
        Dim rows As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        ' sqlite3 prints columns joined by '|' and one row per line. Trimming the last newline
        ' lets a single value compare as a plain string; a query with no rows gives an empty
        ' string.
        Return rows.TrimEnd()
    End Function
End Module
