' Fills a mail template with donor, campaign, pledge, donation and journal data, and keeps rows of
' the Mail table. BuildMail runs one QuerryDatabase lookup for each nonzero id and rewrites the
' caller's Body string by swapping %-tokens for column values. InsertMail, UpdateMail and
' DeleteMail build SQL text for ExecuteCommand and turn any error into a False result.
' GetListOfMail loads sent or unsent Mail rows into a ListView. Dates in mail and in the list are
' formatted with the shared DateFormat value.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Configuration.ConfigurationSettings
Imports System.Data.SqlClient
Imports Crystal = CrystalDecisions.CrystalReports.Engine
Namespace fundraising
Partial Public Module modDatabase

    ''' <summary>
    ''' Body is ByRef, so the filled-in text reaches the caller through that argument. Each id of
    ''' zero skips its section and leaves that section's tokens in the text. For example, with
    ''' FirstName "Ann", "Dear %DonorFirstName," becomes "Dear Ann,". Each lookup reads Rows(0), so
    ''' a nonzero id with no matching row raises an error from that line.
    ''' </summary>
    Public Sub BuildMail(ByRef Body As String, ByVal idDonor As Short, ByVal idCmp As Short, ByVal idPledge As Short, ByVal idDonation As Short)
        ' s is reused for every query, and only the last result is disposed at the end. If all ids
        ' are zero, that is this empty DataSet.
        Dim s As New DataSet

        If idDonor <> 0 Then
            s = QuerryDatabase("SELECT * FROM Donors WHERE DonorID = " & idDonor, "Donors")

            ' FirstName and LastName are used without a DBNull check. The optional columns below
            ' fall back to an empty string instead.
            Body = Replace(Body, "%DonorFirstName", s.Tables("Donors").Rows(0).Item("FirstName"))
            Body = Replace(Body, "%DonorLastName", s.Tables("Donors").Rows(0).Item("LastName"))
            If Not IsDBNull(s.Tables("Donors").Rows(0).Item("MiddleInitial")) Then
                ' The token is spelled "%DonorMiddleInital" here and in the else branch, so
                ' templates must use that exact spelling.
                Body = Replace(Body, "%DonorMiddleInital", s.Tables("Donors").Rows(0).Item("MiddleInitial"))
            Else
                Body = Replace(Body, "%DonorMiddleInital", "")
            End If
            If Not IsDBNull(s.Tables("Donors").Rows(0).Item("Nickname")) Then
                Body = Replace(Body, "%DonorNickname", s.Tables("Donors").Rows(0).Item("Nickname"))
            Else
                Body = Replace(Body, "%DonorNickname", "")
            End If
            ' dTitle and dType are stored as numeric codes. CShort converts them, and
            ' GetDonorTitle or GetDonorType maps them to display text.
            Body = Replace(Body, "%DonorTitle", GetDonorTitle(CShort(s.Tables("Donors").Rows(0).Item("dTitle"))))

            Body = Replace(Body, "%DonorType", GetDonorType(CShort(s.Tables("Donors").Rows(0).Item("dType"))))

            If Not IsDBNull(s.Tables("Donors").Rows(0).Item("JobTitle")) Then
                Body = Replace(Body, "%DonorJobTitle", s.Tables("Donors").Rows(0).Item("JobTitle"))
            Else
                Body = Replace(Body, "%DonorJobTitle", "")
            End If
            If Not IsDBNull(s.Tables("Donors").Rows(0).Item("Company")) Then
                Body = Replace(Body, "%DonorCompany", s.Tables("Donors").Rows(0).Item("Company"))
            Else
                Body = Replace(Body, "%DonorCompany", "")
            End If

            If Not IsDBNull(s.Tables("Donors").Rows(0).Item("Email")) Then
                Body = Replace(Body, "%DonorEmail", s.Tables("Donors").Rows(0).Item("Email"))
            Else
                Body = Replace(Body, "%DonorEmail", "")
            End If

            If Not IsDBNull(s.Tables("Donors").Rows(0).Item("Misc")) Then
                Body = Replace(Body, "%DonorOtherInfo", s.Tables("Donors").Rows(0).Item("Misc"))
            Else
                Body = Replace(Body, "%DonorOtherInfo", "")
            End If
            If Not IsDBNull(s.Tables("Donors").Rows(0).Item("HFirstName")) Then
                Body = Replace(Body, "%DonorHebrewFirstName", s.Tables("Donors").Rows(0).Item("HFirstName"))
            Else
                Body = Replace(Body, "%DonorHebrewFirstName", "")
            End If
            If Not IsDBNull(s.Tables("Donors").Rows(0).Item("HMI")) Then
                Body = Replace(Body, "%DonorHebrewMiddleInital", s.Tables("Donors").Rows(0).Item("HMI"))
            Else
                Body = Replace(Body, "%DonorHebrewMiddleInital", "")
            End If
            If Not IsDBNull(s.Tables("Donors").Rows(0).Item("HLastName")) Then
                Body = Replace(Body, "%DonorHebrewLastName", s.Tables("Donors").Rows(0).Item("HLastName"))
            Else
                Body = Replace(Body, "%DonorHebrewLastName", "")
            End If
            If Not IsDBNull(s.Tables("Donors").Rows(0).Item("HNickname")) Then
                Body = Replace(Body, "%DonorHebrewNickname", s.Tables("Donors").Rows(0).Item("HNickname"))
            Else
                Body = Replace(Body, "%DonorHebrewNickname", "")
            End If
        End If

        If idCmp <> 0 Then
            s = QuerryDatabase("SELECT * FROM Cmp WHERE CmpID = " & idCmp, "Cmp")

            ' CmpName has no DBNull fallback, unlike Text1 and Text2.
            Body = Replace(Body, "%CampaignName", s.Tables("Cmp").Rows(0).Item("CmpName"))
            If Not IsDBNull(s.Tables("Cmp").Rows(0).Item("Text1")) Then
                Body = Replace(Body, "%CampaignDetails", s.Tables("Cmp").Rows(0).Item("Text1"))
            Else
                Body = Replace(Body, "%CampaignDetails", "")
            End If

            If Not IsDBNull(s.Tables("Cmp").Rows(0).Item("Text2")) Then
                Body = Replace(Body, "%CampaignAditionalText", s.Tables("Cmp").Rows(0).Item("Text2"))
            Else
                Body = Replace(Body, "%CampaignAditionalText", "")
            End If
        End If

        If idPledge <> 0 Then
            ' The inner join with Currency supplies CurrencyName. A pledge whose idCurrency has no
            ' Currency row returns no rows.
            s = QuerryDatabase("SELECT * FROM Pledges INNER JOIN [Currency] ON Pledges.idCurrency = Currency.CurrencyID WHERE PledgeID = " & idPledge, "Pledges")

            Body = Replace(Body, "%PledgeValue", s.Tables("Pledges").Rows(0).Item("Value"))
            Body = Replace(Body, "%PledgeCurrency", s.Tables("Pledges").Rows(0).Item("CurrencyName"))
            ' CDate needs a non-null aDate. The date is written with the shared DateFormat.
            Body = Replace(Body, "%PledgeDate", Format(CDate(s.Tables("Pledges").Rows(0).Item("aDate")), DateFormat))
            Body = Replace(Body, "%PledgeStatus", GetPledgeStatus(CShort(s.Tables("Pledges").Rows(0).Item("Status"))))
            ' An idJournal of zero means no journal, and the %Journal tokens are left in the text.
            If s.Tables("Pledges").Rows(0).Item("idJournal") <> 0 Then
                Dim jnr As New DataSet
                ' The result is read through Tables(0), so the "jnr" table name is not relied on.
                jnr = QuerryDatabase("SELECT * FROM Journal INNER JOIN [Currency] ON Journal.idCurrency = Currency.CurrencyID WHERE JournalID = " & s.Tables("Pledges").Rows(0).Item("idJournal"), "jnr")
                Body = Replace(Body, "%JournalPageType", GetJournalPageTypeName(CShort(jnr.Tables(0).Rows(0).Item("JournalTypeID"))))
                Body = Replace(Body, "%JournalCurrency", jnr.Tables(0).Rows(0).Item("CurrencyName"))
                Body = Replace(Body, "%JournalValue", jnr.Tables(0).Rows(0).Item("PageValue"))
                ' JournalDate is inserted through default string conversion, not through
                ' DateFormat as the pledge and donation dates are.
                Body = Replace(Body, "%JournalDate", jnr.Tables(0).Rows(0).Item("JournalDate"))
                If Not IsDBNull(jnr.Tables(0).Rows(0).Item("JournalDetails")) Then
                    Body = Replace(Body, "%JournalOtherInfo", jnr.Tables(0).Rows(0).Item("JournalDetails"))
                Else
                    Body = Replace(Body, "%JournalOtherInfo", "")
                End If
            End If
        End If

        If idDonation <> 0 Then
            ' An implicit join links Payments to Currency for CurrencyName and to Users through
            ' AddUser for the Username in %DonationAddedBy.
            s = QuerryDatabase("SELECT * FROM Payments, Currency, Users WHERE Payments.CurrencyID = Currency.CurrencyID AND Payments.AddUser = Users.UserID AND ID = " & idDonation, "Donations")

            Body = Replace(Body, "%DonationValue", s.Tables("Donations").Rows(0).Item("Value"))
            Body = Replace(Body, "%DonationCurrency", s.Tables("Donations").Rows(0).Item("CurrencyName"))
            Body = Replace(Body, "%DonationDate", Format(CDate(s.Tables("Donations").Rows(0).Item("aDate")), DateFormat))
            Body = Replace(Body, "%DonationAddedBy", s.Tables("Donations").Rows(0).Item("Username"))
            ' Replace swaps every occurrence at once. If the pledge section already filled the
            ' %Journal tokens, this block finds none left, so the pledge's journal wins when both
            ' ids are given.
            If s.Tables("Donations").Rows(0).Item("idJournal") <> 0 Then

                Dim jnr As New DataSet
                jnr = QuerryDatabase("SELECT * FROM Journal INNER JOIN [Currency] ON Journal.idCurrency = Currency.CurrencyID WHERE JournalID = " & s.Tables("Donations").Rows(0).Item("idJournal"), "jnr")

                Body = Replace(Body, "%JournalPageType", GetJournalPageTypeName(CShort(jnr.Tables(0).Rows(0).Item("JournalTypeID"))))
                Body = Replace(Body, "%JournalCurrency", jnr.Tables(0).Rows(0).Item("CurrencyName"))
                Body = Replace(Body, "%JournalValue", jnr.Tables(0).Rows(0).Item("PageValue"))
                Body = Replace(Body, "%JournalDate", jnr.Tables(0).Rows(0).Item("JournalDate"))
                If Not IsDBNull(jnr.Tables(0).Rows(0).Item("JournalDetails")) Then
                    Body = Replace(Body, "%JournalOtherInfo", jnr.Tables(0).Rows(0).Item("JournalDetails"))
                Else
                    Body = Replace(Body, "%JournalOtherInfo", "")
                End If
            End If
        End If
        s.Dispose()
    End Sub

    ''' <summary>
    ''' Returns True when ExecuteCommand completes. Any raised error jumps to ErrHand and returns
    ''' False.
    ''' </summary>
    Public Function InsertMail(ByVal idLetter As Short, ByVal idLetterType As Short, ByVal aDate As Date, ByVal MailText As String, ByVal Subject As String, ByVal Email As String) As Boolean

        On Error GoTo ErrHand

        ' Sent is fixed at 0, so a new row appears in GetListOfMail's unsent list. Single quotes
        ' in the text fields are doubled to keep the SQL literals intact. aDate goes in through
        ' the default Date-to-string conversion.
        ExecuteCommand("INSERT INTO [Mail] ([idLetter], [idLetterType], aDate, Sent, MailText, [Subject], [Email]) VALUES (" & idLetter & "," & idLetterType & ",'" & aDate & "',0,'" & Replace(MailText, "'", "''") & "','" & Replace(Subject, "'", "''") & "','" & Replace(Email, "'", "''") & "')")

        ' Returning here keeps a successful call from falling through into the error handler's
        ' False.
        Return (True)

' Reached only when an error is raised after On Error.
ErrHand:
        Return (False)
    End Function
    ''' <summary>
    ''' Overwrites every column of the row with this IDMail. Unlike InsertMail, aDate arrives as a
    ''' string and has its quotes doubled like the other text fields.
    ''' </summary>
    Public Function UpdateMail(ByVal idLetter As Short, ByVal idLetterType As Short, ByVal IDMail As Short, ByVal Sent As Short, ByVal MailText As String, ByVal Subject As String, ByVal aDate As String, ByVal Email As String) As Boolean

        On Error GoTo ErrHand

        ExecuteCommand("UPDATE [Mail] SET idLetter = " & idLetter & ", idLetterType = " & idLetterType & ", [Sent] = " & Sent & ", [MailText] = '" & Replace(MailText, "'", "''") & "', [Subject] = '" & Replace(Subject, "'", "''") & "', [aDate] = '" & Replace(aDate, "'", "''") & "', [Email] = '" & Replace(Email, "'", "''") & "' WHERE (IDmail = " & IDMail & ")")

        Return (True)

ErrHand:
        Return (False)
    End Function

    ''' <summary>
    ''' Matches on the letter id and letter type, not on IDMail, so every Mail row for that pair is
    ''' removed.
    ''' </summary>
    Public Function DeleteMail(ByVal idLetter As Short, ByVal idLetterType As Short) As Boolean

        On Error GoTo ErrHand

        ExecuteCommand("DELETE FROM [Mail] WHERE idLetter = " & idLetter & " AND idLetterType = " & idLetterType)

        Return (True)

ErrHand:
        Return (False)
    End Function

    ''' <summary>
    ''' Clears lv and adds one item per Mail row whose Sent flag matches. The columns are: letter
    ''' type name, letter id, email, subject and formatted date. The item text is the row's
    ''' position, and Tag holds IDMail for callers that need the record.
    ''' </summary>
    Public Sub GetListOfMail(ByRef lv As ListView, ByVal sent As Boolean)
        Dim ds As DataSet
        Dim liD As ListViewItem
        Dim i As Short
        Dim strSQL As String

        strSQL = "SELECT * FROM Mail"

        ' BeginUpdate stops repainting while items are added. Both the normal path and the Catch
        ' call EndUpdate so the control is not left frozen.
        lv.BeginUpdate()
        Try
            ds = New DataSet

            ' The flag maps to the Sent column, where 1 means sent and 0 means unsent. InsertMail
            ' always writes 0.
            If sent = True Then
                strSQL = strSQL & " WHERE Sent = 1"
            Else
                strSQL = strSQL & " WHERE Sent = 0"
            End If

            ds = QuerryDatabase(strSQL, "Mail")

            lv.Items.Clear()

            For i = 0 To ds.Tables("Mail").Rows.Count - 1
                ' The first item shows "0", the next "1", and so on. These numbers reflect query
                ' order, not ids.
                liD = lv.Items.Add(CStr(i))
                ' idLetterType is mapped to readable text by GetLetterType.
                liD.SubItems.Add(GetLetterType(CShort(ds.Tables("Mail").Rows(i).Item("idLetterType"))))
                liD.SubItems.Add(ds.Tables("Mail").Rows(i).Item("idLetter"))
                If Not IsDBNull(ds.Tables("Mail").Rows(i).Item("Email")) Then
                    liD.SubItems.Add(ds.Tables("Mail").Rows(i).Item("Email"))
                Else
                    liD.SubItems.Add("")
                End If
                If Not IsDBNull(ds.Tables("Mail").Rows(i).Item("Subject")) Then
                    liD.SubItems.Add(ds.Tables("Mail").Rows(i).Item("Subject"))
                Else
                    liD.SubItems.Add("")
                End If
                ' aDate must be non-null here because CDate has no DBNull fallback.
                liD.SubItems.Add(Format(CDate(ds.Tables("Mail").Rows(i).Item("aDate")), DateFormat))
                ' Tag is the link back to the Mail row, as used by UpdateMail's IDMail.
                liD.Tag = ds.Tables("Mail").Rows(i).Item("IDMail")
            Next i
            ' Gives focus to the list once it is filled.
            lv.Select()
            ds.Dispose()
            lv.EndUpdate()
        Catch ex As Exception
            lv.EndUpdate()
            ' The message shows the connection string, the SQL text and the exception before
            ' dbError is called.
            MessageBox.Show("Problem with DB access-" & ControlChars.Lf & ControlChars.Lf & "   connection: " & ConnexString() & ControlChars.NewLine & ControlChars.NewLine & "            query: " & strSQL & ControlChars.NewLine & ControlChars.NewLine & ControlChars.NewLine & ex.ToString)
            dbError()

        End Try
    End Sub

End Module
End Namespace
