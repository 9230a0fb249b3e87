' The daily check (CheckDB) that the sign-in runs for each day since the last one: renewals,
' due and overdue marks, reminder and overdue letters, occasions carried on.
Public Class DailyCheckTests
    ''' <summary>
    ''' Each test gets a fresh database and the admin's rights before any check runs.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
        SignInAsAdmin()
    End Sub

    ' Campaign, donor, date, value, currency, payments, paid by, status, frequency, custom days,
    ' reminder (send, letter, days), overdue (send, letter, days), renew, overdue repeat, journal.
    Private Function Pledge(ByVal donor As Short, ByVal aDate As String, ByVal value As Integer, ByVal payments As Integer, ByVal status As Integer, ByVal frequency As Integer, _
                            Optional ByVal reminder As String = "0", Optional ByVal overdue As String = "0", Optional ByVal overdueRepeat As Integer = 0) As String
        ' The reminder and overdue flags are set only when a letter id is given, with 3 reminder
        ' days and 2 overdue days. Renew is set only for a frequency above 1. For example,
        ' Pledge(d, "2031/03/10", 100, 3, 1, 3) makes a monthly pledge with status 1 and three
        ' payments, and no letters.
        Assert.True(InsertPledges(1, donor, aDate, value, 1, payments, 0, status, frequency, 0, If(reminder = "0", 0, 1), reminder, 3, If(overdue = "0", 0, 1), overdue, 2, If(frequency > 1, 1, 0), overdueRepeat, 0))
        ' Two pledges may share a donor and a date, so the largest id picks the one just inserted.
        Return Db("SELECT MAX(PledgeID) FROM Pledges WHERE idDonor = " & donor & " AND aDate = '" & aDate & "'")
    End Function

    <Fact>
    Public Sub DuePledgesAreRenewedOnceAndMadeOverdueWhileTodaysBecomeDue()
        Dim donor As Short = NewDonor("Rene", "Renewal")
        Dim monthly As String = Pledge(donor, "2031/03/10", 100, 3, 1, 3)
        Dim lastOne As String = Pledge(donor, "2031/03/10", 90, 1, 1, 3)
        Dim onceDue As String = Pledge(donor, "2031/03/11", 50, 0, 0, 1)
        Dim paid As String = Pledge(donor, "2031/03/11", 40, 0, 3, 1)

        ' On 2031/03/11 both pledges dated 03/10 are past their date. Only the one with 3 payments
        ' is renewed, to 04/10 with 2 payments, status 0 and renew set. The one with 1 payment
        ' gets no renewal; a second 04/10 row would add a line to Db's output and fail the
        ' compare.
        CheckDB(New Date(2031, 3, 11))
        Assert.Equal("2031/04/10|100.0|2|0|1", Db("SELECT aDate, Value, Payments, Status, Renew FROM Pledges WHERE idDonor = " & donor & " AND aDate = '2031/04/10'"))
        ' Ordered by id, monthly and lastOne become 2. onceDue, dated that day, becomes 1, and the
        ' paid pledge stays 3.
        Assert.Equal("2|2|1|3", Db("SELECT GROUP_CONCAT(Status, '|') FROM (SELECT Status FROM Pledges WHERE PledgeID IN (" & monthly & "," & lastOne & "," & onceDue & "," & paid & ") ORDER BY PledgeID)"))

        ' Paying the overdue instalment late makes no second renewal.
        Assert.True(InsertDonation(donor, 1, "2031/03/12", 100, 1, monthly, 0, 0, 0, "2031/03/12", 1, "2031/03/12", 1, 2, 0, 1, 1, 0, 0))
        ' The payment alone marks the pledge paid (3), with no check run.
        Assert.Equal("3", Db("SELECT Status FROM Pledges WHERE PledgeID = " & monthly))
        Assert.Equal("1", Db("SELECT COUNT(*) FROM Pledges WHERE idDonor = " & donor & " AND aDate = '2031/04/10'"))
        ' One day after its date, onceDue turns from 1 to 2, and still only one 04/10 pledge
        ' exists.
        CheckDB(New Date(2031, 3, 12))
        Assert.Equal("2", Db("SELECT Status FROM Pledges WHERE PledgeID = " & onceDue))
        Assert.Equal("1", Db("SELECT COUNT(*) FROM Pledges WHERE idDonor = " & donor & " AND aDate = '2031/04/10'"))
    End Sub

    <Fact>
    Public Sub ReminderAndOverdueLettersAreQueuedOnTheirDays()
        Dim donor As Short = NewDonor("Rita", "Reminded")
        ' Letter type 2 is used for reminders and type 3 for overdue letters, matching
        ' idLetterType in Mail.
        Assert.True(InsertLetter("Remind Test", 2, "", "<p>%PledgeDate</p>"))
        Assert.True(InsertLetter("Overdue Test", 3, "", "<p>%PledgeDate</p>"))
        Dim remind As String = Db("SELECT LetterID FROM Letters WHERE Name = 'Remind Test'")
        Dim late As String = Db("SELECT LetterID FROM Letters WHERE Name = 'Overdue Test'")
        Dim open As String = Pledge(donor, "2031/05/20", 80, 0, 0, 1, remind, late, 1)
        Dim paid As String = Pledge(donor, "2031/05/20", 60, 0, 3, 1, remind, late, 1)
        ' In these Mail rows, idLetter holds the pledge id and not a letter id.
        Dim mails As String = "SELECT COUNT(*) FROM Mail WHERE idLetter = {0} AND idLetterType = {1}"

        ' Three days before, two days after, then weekly from the due date.
        CheckDB(New Date(2031, 5, 17))
        ' 2031/05/17 is three days before the 05/20 date, so one reminder is queued.
        Assert.Equal("1", Db(String.Format(mails, open, 2)))
        CheckDB(New Date(2031, 5, 22))
        ' The overdue letter comes on 05/22, two days after the date. Running 05/23 as well shows
        ' it is not queued twice.
        CheckDB(New Date(2031, 5, 23))
        Assert.Equal("1", Db(String.Format(mails, open, 3)))
        ' 05/27 is seven days after 05/20, so the weekly repeat queues a second overdue letter
        ' while the reminder count stays at 1.
        CheckDB(New Date(2031, 5, 27))
        Assert.Equal("2", Db(String.Format(mails, open, 3)))
        Assert.Equal("1", Db(String.Format(mails, open, 2)))
        ' The paid pledge has the same letters set but gets neither kind.
        Assert.Equal("0", Db("SELECT COUNT(*) FROM Mail WHERE idLetterType IN (2, 3) AND idLetter = " & paid))
    End Sub

    <Fact>
    Public Sub YearlyAndMonthlyOccasionsAreCarriedOn()
        Dim donor As Short = NewDonor("Olga", "Occasion", "1980/07/04")
        Assert.True(InsertOccasionsTypes("Mother's visit", 2, 1))
        ' The apostrophe in the type name is doubled, as SQL string quoting requires.
        Dim monthly As String = Db("SELECT idOccasionType FROM Donors_Occasions_Types WHERE name = 'Mother''s visit'")
        Assert.True(InsertOccasions(donor, "2031/01/31", monthly, "Mom's day", 1, "2031/01/31", 1, "2031/01/31"))
        Dim carried As String = "SELECT COUNT(*) FROM Donors_Occasions WHERE idDonor = " & donor & " AND aDate = '{0}'"

        ' The donor's birthday is 07/04, so the day before adds nothing.
        CheckDB(New Date(2031, 7, 3))
        Assert.Equal("0", Db(String.Format(carried, "2031/07/03")))
        ' Running the same day twice still leaves one row, of type 1 with empty details.
        CheckDB(New Date(2031, 7, 4))
        CheckDB(New Date(2031, 7, 4))
        Assert.Equal("1|", Db("SELECT OccasionTypeID, details FROM Donors_Occasions WHERE idDonor = " & donor & " AND aDate = '2031/07/04'"))
        ' 2031 is not a leap year, so the occasion set on January 31 is carried to February 28
        ' with its details kept.
        CheckDB(New Date(2031, 2, 28))
        Assert.Equal("Mom's day", Db("SELECT details FROM Donors_Occasions WHERE idDonor = " & donor & " AND aDate = '2031/02/28'"))
    End Sub
End Class
