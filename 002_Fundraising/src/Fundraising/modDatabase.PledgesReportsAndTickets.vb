Namespace fundraising
Partial Public Module modDatabase

    ''' <summary>
    ''' Builds one INSERT from 19 positional values in the column order listed: 0 idCmp, 1 idDonor,
    ''' 2 aDate, 3 Value, 4 idCurrency, 5 Payments, 6 idPayment, 7 Status, 8 Frequency, 9
    ''' FrequencyCustom, 10 to 15 reminder and overdue settings, 16 Renew, 17 OverdueReminder, 18
    ''' idJournal. Only the date is wrapped in quotes. Every other value is written as its plain
    ''' string form, so callers must pass values that already read as SQL literals. The result is
    ''' read from the shared cmdFailed flag after ExecuteCommand runs, and any runtime error returns
    ''' False.
    ''' </summary>
    Public Function InsertPledges(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo hell
        Dim sql As String
        sql = "INSERT INTO [Pledges] (idCmp, idDonor, [aDate], [Value], [idCurrency], [Payments], idPayment, " & _
            "[Status], [Frequency], FrequencyCustom, " & _
            "ReminderSend, ReminderID, ReminderDays, OverdueSend, OverdueID, OverdueDays, " & _
            "Renew, OverdueReminder, idJournal) " & _
            "VALUES (" & ParameterValues(0) & "," & ParameterValues(1) & ",'" & ParameterValues(2) & "'," & ParameterValues(3) & "," & ParameterValues(4) & "," & _
                ParameterValues(5) & "," & ParameterValues(6) & "," & ParameterValues(7) & "," & ParameterValues(8) & "," & ParameterValues(9) & "," & ParameterValues(10) & "," & _
                ParameterValues(11) & "," & ParameterValues(12) & "," & ParameterValues(13) & "," & ParameterValues(14) & "," & ParameterValues(15) & "," & ParameterValues(16) & "," & _
                ParameterValues(17) & "," & ParameterValues(18) & ")"
        ExecuteCommand(sql)
        Return Not cmdFailed
        Exit Function
hell:
        Return False
    End Function

    ''' <summary>
    ''' Uses the same 19-slot layout as InsertPledges, so an array built for an insert fits here
    ''' too. It overwrites every column of the row whose PledgeID matches, and an unknown ID matches
    ''' no row.
    ''' </summary>
    Public Function UpdatePledges(ByVal PledgesID As Short, ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo hell
        Dim sql As String
        sql = "UPDATE [Pledges] " & _
            "SET idCmp = " & ParameterValues(0) & ", idDonor = " & ParameterValues(1) & _
                ", [aDate] = '" & ParameterValues(2) & "', [Value] = " & ParameterValues(3) & _
                ", idCurrency = " & ParameterValues(4) & ", [Payments] = " & ParameterValues(5) & _
                ", idPayment = " & ParameterValues(6) & _
                ", [Status] = " & ParameterValues(7) & ", [Frequency] = " & ParameterValues(8) & _
                ", FrequencyCustom = " & ParameterValues(9) & _
                ", ReminderSend = " & ParameterValues(10) & ", ReminderID = " & ParameterValues(11) & _
                ", ReminderDays = " & ParameterValues(12) & ", OverdueSend = " & ParameterValues(13) & _
                ", OverdueID = " & ParameterValues(14) & ", OverdueDays = " & ParameterValues(15) & _
                ", Renew = " & ParameterValues(16) & ", OverdueReminder = " & ParameterValues(17) & _
                ", idJournal = " & ParameterValues(18) & _
            " WHERE (PledgeID = " & PledgesID & ")"
        ExecuteCommand(sql)
        Return Not cmdFailed
        Exit Function
hell:
        Return False
    End Function


    Public Function GetPledgeInfo(ByRef ds As DataSet, ByVal PledgeID As Short) As Boolean
        On Error GoTo hell
        Dim sql As String
        ' The comma-joined tables act as inner joins, so a pledge whose campaign, donor or
        ' currency row is missing comes back as an empty table. True only means the query ran, not
        ' that the pledge was found.
        sql = "SELECT * FROM Pledges, Cmp, Donors, Currency WHERE Pledges.idCmp = Cmp.CmpID AND Pledges.idDonor = Donors.DonorID AND Pledges.idCurrency = Currency.CurrencyID AND PledgeID = " & PledgeID
        ds = QuerryDatabase(sql, "Pledge")
        Return True
        Exit Function
hell:
        Return False
    End Function

    ''' <summary>
    ''' Returns the next instalment date as text in dateFormat. Frequency 2 adds 7 days and 3 adds
    ''' one calendar month. Every other value, including 0 and 1, adds FrequencyCustom days. For
    ''' example, a start on the 10th with Frequency 4 and FrequencyCustom 14 gives the 24th. A start
    ''' on the 31st with Frequency 3 lands on the last day of a shorter next month, because
    ''' AddMonths clamps to the month's end.
    ''' </summary>
    Private Function generate_date(ByVal Freq As Short, ByVal FreqCustom As Short, ByVal startDate As Date) As String
        Select Case Freq
            Case 2 'week
                Return Format(startDate.AddDays(7), dateFormat)
            Case 3 'month
                Return Format(startDate.AddMonths(1), dateFormat)
            Case Else 'custom
                Return Format(startDate.AddDays(FreqCustom), dateFormat)
        End Select
    End Function

    ''' <summary>
    ''' Creates the next instalment of a recurring pledge by copying the given row forward one
    ''' period. Nothing happens unless Frequency is above 1 and Renew is 1. Every error is
    ''' swallowed, so the caller gets no signal whether a row was added.
    ''' </summary>
    Public Sub UpdatePledgeRenew(ByVal ID As Short)
        On Error GoTo hell
        Dim ds As New DataSet
        Dim sql As String
        sql = "SELECT * FROM Pledges WHERE PledgeID = " & ID
        ds = QuerryDatabase(sql, "Pledges")
        If ds.Tables("Pledges").Rows.Count > 0 Then
            If ds.Tables("Pledges").Rows(0)("Frequency") > 1 And ds.Tables("Pledges").Rows(0)("Renew") = 1 Then
                ' Payments counts the remaining instalments. A stored 3 produces a copy with 2,
                ' and a stored 1 gives 0 and stops renewal. A stored 0 becomes -1 here and is
                ' reset to 0 below, so such a pledge keeps renewing with no end.
                Dim payments As Short = ds.Tables("Pledges").Rows(0)("Payments") - 1
                ' Checking for an existing pledge on the next date stops a repeated call for the
                ' same row from inserting a duplicate. Because the condition uses And rather than
                ' AndAlso, PledgeExists is queried even when payments is 0. The text from
                ' generate_date is converted back to a Date for PledgeExists's parameter.
                If Not payments = 0 And Not PledgeExists(ds.Tables("Pledges").Rows(0)("idCmp"), ds.Tables("Pledges").Rows(0)("idDonor"), generate_date(ds.Tables("Pledges").Rows(0)("Frequency"), ds.Tables("Pledges").Rows(0)("FrequencyCustom"), ds.Tables("Pledges").Rows(0)("aDate"))) Then
                    If payments = -1 Then
                        payments = 0
                    End If
                    ' The array has bounds 0 to 18 and is handed straight to InsertPledges as its
                    ' ParamArray, so its slot order must match that method's column list.
                    Dim params(18) As Object
                    params(0) = ds.Tables("Pledges").Rows(0)("idCmp")
                    params(1) = ds.Tables("Pledges").Rows(0)("idDonor")
                    params(2) = generate_date(ds.Tables("Pledges").Rows(0)("Frequency"), ds.Tables("Pledges").Rows(0)("FrequencyCustom"), ds.Tables("Pledges").Rows(0)("aDate"))
                    params(3) = ds.Tables("Pledges").Rows(0)("Value")
                    params(4) = ds.Tables("Pledges").Rows(0)("idCurrency")
                    params(5) = payments
                    params(6) = 0 'normaly id payment is 0
                    params(7) = 0 'the next instalment starts Active
                    params(8) = ds.Tables("Pledges").Rows(0)("Frequency")
                    params(9) = ds.Tables("Pledges").Rows(0)("FrequencyCustom")
                    params(10) = ds.Tables("Pledges").Rows(0)("ReminderSend")
                    params(11) = ds.Tables("Pledges").Rows(0)("ReminderID")
                    params(12) = ds.Tables("Pledges").Rows(0)("ReminderDays")
                    params(13) = ds.Tables("Pledges").Rows(0)("OverdueSend")
                    params(14) = ds.Tables("Pledges").Rows(0)("OverdueID")
                    params(15) = ds.Tables("Pledges").Rows(0)("OverdueDays")
                    params(16) = 1 'renewing from journal
                    params(17) = ds.Tables("Pledges").Rows(0)("OverdueReminder")
                    params(18) = ds.Tables("Pledges").Rows(0)("idJournal")
                    ' The insert's result is not acted on; a failed insert leaves no trace.
                    If InsertPledges(params) Then
                    End If
                End If
            End If
        End If
        Exit Sub
hell:
    End Sub

    ''' <summary>
    ''' Matches donor, campaign and the date rendered with dateFormat. An error jumps to hell, where
    ''' there is no Return, so the function yields Boolean's default, False.
    ''' </summary>
    Private Function PledgeExists(ByVal cmp As Short, ByVal dnr As Short, ByVal aDate As Date) As Boolean
        On Error GoTo hell
        Dim ds As New DataSet
        Dim sql As String
        sql = "SELECT * FROM [Pledges] WHERE idDonor = " & dnr & " AND idCmp = " & cmp & " AND aDate = '" & Format(aDate, dateFormat) & "'"
        ds = QuerryDatabase(sql, "pledges")
        If ds.Tables("pledges").Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
        Exit Function
hell:
    End Function

    ''' <summary>
    ''' Sums Value over every pledge for the donor in that currency regardless of Status, so
    ''' completed and renewed instalments all count. For example, three rows of 50 give 150. Any
    ''' error returns 0 rather than a partial total.
    ''' </summary>
    Public Function TotalPledgeByCurrency(ByVal idDonor As Short, ByVal idCurrency As Short) As Decimal
        On Error GoTo hell
        Dim ds As New DataSet
        Dim sql As String
        sql = "SELECT * FROM [Pledges] WHERE idDonor = " & idDonor & " AND idCurrency = " & idCurrency
        ds = QuerryDatabase(sql, "pledges")
        Dim total As Decimal = 0
        For i As Short = 0 To ds.Tables("pledges").Rows.Count - 1
            total += ds.Tables("pledges").Rows(i)("value")
        Next
        Return total
        Exit Function
hell:
        Return 0
    End Function

    ''' <summary>
    ''' Returns idJournal only when exactly one row matches. No match or an error yields 0, which
    ''' cannot be told apart from a stored idJournal of 0.
    ''' </summary>
    Public Function GetPledgeIDJournal(ByVal idPledge As Short) As Short
        On Error GoTo hell
        Dim ds As New DataSet
        Dim sql As String
        sql = "SELECT * FROM [Pledges] WHERE PledgeID = " & idPledge
        ds = QuerryDatabase(sql, "pledges")
        If ds.Tables(0).Rows.Count = 1 Then
            Return ds.Tables(0).Rows(0)("idJournal")
        Else
            Return 0
        End If
        Exit Function
hell:
        Return 0
    End Function

    ''' <summary>
    ''' Reads all IDs in ascending order and takes the last row, which is the largest PledgeID. An
    ''' empty table or an error gives 0.
    ''' </summary>
    Public Function GetPledgeLastID() As Short
        On Error GoTo hell
        Dim ds As New DataSet
        Dim sql As String
        sql = "SELECT PledgeID FROM [Pledges] ORDER BY PledgeID"
        ds = QuerryDatabase(sql, "pledges")
        If ds.Tables("pledges").Rows.Count > 0 Then
            Return ds.Tables("pledges").Rows(ds.Tables("pledges").Rows.Count - 1)("PledgeID")
        Else
            Return 0
        End If
        Exit Function
hell:
        Return 0
    End Function

    ''' <summary>
    ''' Runs the caller's SQL unchanged into a table of the given name. True only means no error was
    ''' raised.
    ''' </summary>
    Public Function GetReport(ByRef ds As DataSet, ByVal strSQL As String, ByVal TableName As String) As Boolean
        On Error GoTo hell
        ds = QuerryDatabase(strSQL, TableName)
        Return True
        Exit Function
hell:
        Return False
    End Function

    ''' <summary>
    ''' Fills the caller's DataSet with four whole tables, one QuerryDatabase2 call each, so the
    ''' same DataSet ends up holding Cmp, Currency, Donors and Payments. If one call fails, the
    ''' later tables are skipped, earlier ones stay loaded, and the error is swallowed.
    ''' </summary>
    Public Sub GetReport2(ByRef ds As DataSet)
        On Error GoTo hell
        QuerryDatabase2(ds, "SELECT * FROM Cmp", "Cmp")
        QuerryDatabase2(ds, "SELECT * FROM Currency", "Currency")
        QuerryDatabase2(ds, "SELECT * FROM Donors", "Donors")
        QuerryDatabase2(ds, "SELECT * FROM Payments", "Payments")
        Exit Sub
hell:
    End Sub

    ''' <summary>
    ''' The caller's query must return Type, Subject, Username, aDate and TicketID columns. Each
    ''' ticket becomes a row showing its type label, subject, user and formatted date, with TicketID
    ''' kept in Tag for lookup by ID.
    ''' </summary>
    Public Sub GetListOfTickets(ByRef lv As ListView, ByVal strSQL As String)
        lv.BeginUpdate()
        Try
            Dim ds As New DataSet
            Dim lvItem As ListViewItem
            ds = QuerryDatabase(strSQL, "Tickets")
            lv.Items.Clear()
            For i As Short = 0 To ds.Tables("Tickets").Rows.Count - 1
                lvItem = lv.Items.Add(GetTicketType(ds.Tables("Tickets").Rows(i)("Type")))
                lvItem.SubItems.Add(ds.Tables("Tickets").Rows(i)("Subject"))
                lvItem.SubItems.Add(ds.Tables("Tickets").Rows(i)("Username"))
                lvItem.SubItems.Add(Format(CDate(ds.Tables("Tickets").Rows(i)("aDate")), dateFormat))
                lvItem.Tag = ds.Tables("Tickets").Rows(i)("TicketID")
            Next
            lv.Select()
            ds.Dispose()
            lv.EndUpdate()
        Catch ex As Exception
            ' EndUpdate is repeated in the error path so BeginUpdate never leaves the list view
            ' frozen.
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' Type 0 shows as internal mail, and any other value, not only 1, shows as a note.
    ''' </summary>
    Public Function GetTicketType(ByVal type As Short) As String
        Select Case type
            Case 0
                Return "Internal Mail"
            Case Else
                Return "Note"
        End Select
    End Function

    ''' <summary>
    ''' Value order is 0 Type, 1 aDate, 2 aTo, 3 aFrom, 4 Subject, 5 Body. The date, subject and
    ''' body go through SqlText so embedded quotes survive. The type and both user IDs are written
    ''' unquoted and must be numeric.
    ''' </summary>
    Public Function InsertTicket(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo hell
        Dim sql As String
        sql = "INSERT INTO [Tickets] ([Type], aDate, [aTo], [aFrom], [Subject], [Body]) VALUES (" & ParameterValues(0) & ",'" & SqlText(ParameterValues(1)) & "'," & ParameterValues(2) & "," & ParameterValues(3) & ",'" & SqlText(ParameterValues(4)) & "','" & SqlText(ParameterValues(5)) & "')"
        ExecuteCommand(sql)
        Return Not cmdFailed
        Exit Function
hell:
        Return False
    End Function

    ''' <summary>
    ''' Uses the same six-slot layout as InsertTicket, with the row chosen by TicketID; every column
    ''' is overwritten.
    ''' </summary>
    Public Function UpdateTicket(ByVal TicketID As Short, ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo hell
        Dim sql As String
        sql = "UPDATE [Tickets] SET [Type]= " & ParameterValues(0) & _
            ", aDate = '" & SqlText(ParameterValues(1)) & "', [aTo] = " & ParameterValues(2) & _
            ", [aFrom] = " & ParameterValues(3) & ", [Subject] ='" & SqlText(ParameterValues(4)) & _
            "', [Body] = '" & SqlText(ParameterValues(5)) & "' WHERE (TicketID = " & TicketID & ")"
        ExecuteCommand(sql)
        Return Not cmdFailed
        Exit Function
hell:
        Return False
    End Function

    ''' <summary>
    ''' Turns a value into text for a quoted SQL literal. Nothing or DBNull becomes an empty string,
    ''' and each single quote is doubled, so it's is written as it''s and stays inside one literal.
    ''' The tender and communication functions in this module use it as well.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Removes the ticket row outright, whereas the tender delete functions only change Active.
    ''' </summary>
    Public Function DeleteTicket(ByVal TicketID As Short) As Boolean
        On Error GoTo hell
        Dim sql As String
        sql = "DELETE FROM Tickets WHERE TicketID = " & TicketID
        ExecuteCommand(sql)
        Return Not cmdFailed
        Exit Function
hell:
        Return False
    End Function

    Public Function GetTicketInfo(ByRef ds As DataSet, ByVal TicketID As Short) As Boolean
        On Error GoTo hell
        Dim sql As String
        ' Users is joined twice: the unaliased Users matches aFrom, the sender, and Users_1
        ' matches aTo, the recipient. Only Tickets.* and Users.* are selected, so the user fields
        ' returned belong to the sender. A ticket whose sender or recipient row is missing returns
        ' no row.
        sql = "SELECT Tickets.*, Users.* FROM Tickets, Users, Users AS Users_1 WHERE Tickets.aTo = Users_1.UserID AND Tickets.aFrom = Users.UserID AND TicketID = " & TicketID
        ds = QuerryDatabase(sql, "Tickets")
        Return True
        Exit Function
hell:
        Return False
    End Function

    ''' <summary>
    ''' Active chooses which set is listed, so the same method shows current or deactivated cards.
    ''' Each row's Tag holds the card id, and a row is preselected when its id equals SelectID. The
    ''' default -1 selects nothing unless an id is -1.
    ''' </summary>
    Public Sub GetListOfTendersCC(ByRef lv As ListView, ByVal DonorID As Short, ByVal Active As Short, Optional ByVal SelectID As Short = -1)
        lv.BeginUpdate()
        Try
            Dim ds As New DataSet
            Dim lvItem As ListViewItem
            Dim sql As String
            sql = "SELECT * FROM [Tenders_CC] WHERE idDonor = " & DonorID & " AND Active = " & Active
            ds = QuerryDatabase(sql, "TCC")
            lv.Items.Clear()
            For i As Short = 0 To ds.Tables("TCC").Rows.Count - 1
                lvItem = lv.Items.Add(ds.Tables("TCC").Rows(i)("name"))
                lvItem.SubItems.Add(ds.Tables("TCC").Rows(i)("no"))
                lvItem.SubItems.Add(Format(CDate(ds.Tables("TCC").Rows(i)("expDate")), dateFormat))
                lvItem.SubItems.Add(ds.Tables("TCC").Rows(i)("cvv"))
                lvItem.SubItems.Add(GetTendersCCType(ds.Tables("TCC").Rows(i)("cType")))
                lvItem.Tag = ds.Tables("TCC").Rows(i)("id")
                If SelectID = lvItem.Tag Then lvItem.Selected = True
            Next
            lv.Select()
            ds.Dispose()
            lv.EndUpdate()
        Catch ex As Exception
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' Codes 0 to 3 map to named card types, and any other number shows as Other.
    ''' </summary>
    Public Function GetTendersCCType(ByVal type As Short) As String
        Select Case type
            Case 0
                Return "Visa"
            Case 1
                Return "Mastercard"
            Case 2
                Return "American Express"
            Case 3
                Return "Discover"
            Case Else
                Return "Other"
        End Select
    End Function

End Module
End Namespace
