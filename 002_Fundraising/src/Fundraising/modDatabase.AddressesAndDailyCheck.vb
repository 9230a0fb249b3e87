' Reads and writes donor address rows for list views and edit forms, and runs a daily pass over
' pledges and donor occasions. The address routines build SQL text and pass it to QuerryDatabase
' or ExecuteCommand. The writers return the inverse of the module's cmdFailed flag as it stands
' after the command runs. CheckDB takes the day to check and works in a fixed order: it renews
' recurring due pledges, advances pledge statuses, queues reminder and overdue mails, and then
' records occasion entries. Option Strict Off lets row values be assigned and compared without
' explicit casts.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Namespace fundraising
Partial Public Module modDatabase
    ''' <summary>
    ''' Fills lv with one item per address row of the donor. Details is the item text, followed by
    ''' eight subitems in column order: Phone, Email, Address1, Address2, City, State, Zip, Country.
    ''' A null column shows as an empty string, so every item has the same subitem count. The row id
    ''' goes into Tag, and the row whose id equals SelectID is selected. The default of -1 selects
    ''' nothing unless a row has that id.
    ''' </summary>
    Public Sub GetListOfAddresses(ByRef lv As System.Windows.Forms.ListView, ByVal DonorID As Short, Optional ByVal SelectID As Short = -1)

        ' BeginUpdate suspends repainting while the list is rebuilt. Both the normal path and the
        ' Catch path call EndUpdate, so the control is not left frozen.
        lv.BeginUpdate()
        Try
            Dim ds As New DataSet
            Dim lvi As ListViewItem
            Dim i As Short

            Dim SQL As String = "SELECT * FROM Donors_Addresses WHERE " & _
                "idDonor = " & DonorID

            ds = QuerryDatabase(SQL, "DA")
            lv.Items.Clear()

            ' i is a Short, so a donor with more than 32767 address rows would overflow the
            ' counter and end in the Catch block.
            For i = 0 To ds.Tables("DA").Rows.Count - 1

                If Not IsDBNull(ds.Tables("DA").Rows(i)("Details")) Then
                    lvi = lv.Items.Add(ds.Tables("DA").Rows(i)("Details"))
                Else
                    lvi = lv.Items.Add("")
                End If

                If Not IsDBNull(ds.Tables("DA").Rows(i)("Phone")) Then
                    lvi.SubItems.Add(ds.Tables("DA").Rows(i)("Phone"))
                Else
                    lvi.SubItems.Add("")
                End If

                If Not IsDBNull(ds.Tables("DA").Rows(i)("Email")) Then
                    lvi.SubItems.Add(ds.Tables("DA").Rows(i)("Email"))
                Else
                    lvi.SubItems.Add("")
                End If

                If Not IsDBNull(ds.Tables("DA").Rows(i)("Address1")) Then
                    lvi.SubItems.Add(ds.Tables("DA").Rows(i)("Address1"))
                Else
                    lvi.SubItems.Add("")
                End If

                If Not IsDBNull(ds.Tables("DA").Rows(i)("Address2")) Then
                    lvi.SubItems.Add(ds.Tables("DA").Rows(i)("Address2"))
                Else
                    lvi.SubItems.Add("")
                End If


                If Not IsDBNull(ds.Tables("DA").Rows(i)("City")) Then
                    lvi.SubItems.Add(ds.Tables("DA").Rows(i)("City"))
                Else
                    lvi.SubItems.Add("")
                End If

                If Not IsDBNull(ds.Tables("DA").Rows(i)("State")) Then
                    lvi.SubItems.Add(ds.Tables("DA").Rows(i)("State"))
                Else
                    lvi.SubItems.Add("")
                End If

                If Not IsDBNull(ds.Tables("DA").Rows(i)("Zip")) Then
                    lvi.SubItems.Add(ds.Tables("DA").Rows(i)("Zip"))
                Else
                    lvi.SubItems.Add("")
                End If

                If Not IsDBNull(ds.Tables("DA").Rows(i)("Country")) Then
                    lvi.SubItems.Add(ds.Tables("DA").Rows(i)("Country"))
                Else
                    lvi.SubItems.Add("")
                End If

                ' The Tag holds the address id that DeleteDonorAddress and GetDonorAddressInfo
                ' expect. The comparison below converts it late-bound against SelectID.
                lvi.Tag = ds.Tables("DA").Rows(i)("id")

                If SelectID = lvi.Tag Then
                    lvi.Selected = True
                End If

            Next

            ' Select gives the list focus, so a row chosen through SelectID shows as highlighted.
            lv.Select()
            ds.Dispose()

            lv.EndUpdate()

        Catch ex As Exception
            ' The list may already hold the rows added before the failure. dbError is called only
            ' after drawing is resumed.
            lv.EndUpdate()
            Call dbError()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' ParameterValues must hold ten values in this order: donor id, Phone, Email, Address1,
    ''' Address2, City, State, Zip, Country, Details. Each text value has Nothing turned into an
    ''' empty string and every single quote doubled, so "O'Neil" is written as 'O''Neil'. Fewer than
    ''' ten values, or a donor id CLng cannot convert, jumps to ErrorHandler and returns False.
    ''' </summary>
    Public Function InsertDonorAddresses(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo ErrorHandler

        ExecuteCommand("INSERT INTO [Donors_Addresses] " & _
        "(idDonor, [Phone], [Email], Address1, Address2, [City], " & _
        "[State], [Zip], [Country], [Details]) " & _
        "VALUES (" & CLng(ParameterValues(0)) & ",'" & _
        Replace(ParameterValues(1) & "", "'", "''") & "','" & _
        Replace(ParameterValues(2) & "", "'", "''") & "','" & _
        Replace(ParameterValues(3) & "", "'", "''") & "','" & _
        Replace(ParameterValues(4) & "", "'", "''") & "','" & _
        Replace(ParameterValues(5) & "", "'", "''") & "','" & _
        Replace(ParameterValues(6) & "", "'", "''") & "','" & _
        Replace(ParameterValues(7) & "", "'", "''") & "','" & _
        Replace(ParameterValues(8) & "", "'", "''") & "','" & _
        Replace(ParameterValues(9) & "", "'", "''") & "')")
        Return Not cmdFailed

ErrorHandler:
        Return False
    End Function

    ''' <summary>
    ''' Takes the same ten-value layout as InsertDonorAddresses, except that index 0 is the address
    ''' row id used in the WHERE clause, not the donor id. All nine text columns are overwritten, so
    ''' a caller must pass the current values of fields it does not mean to change.
    ''' </summary>
    Public Function UpdateDonorAddresses(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo ErrorHandler

        ExecuteCommand("UPDATE [Donors_Addresses] SET " & _
                       "[Phone] = '" & Replace(ParameterValues(1) & "", "'", "''") & "', " & _
                       "[Email] = '" & Replace(ParameterValues(2) & "", "'", "''") & "', " & _
                       "Address1 = '" & Replace(ParameterValues(3) & "", "'", "''") & "', " & _
                       "Address2 = '" & Replace(ParameterValues(4) & "", "'", "''") & "', " & _
                       "[City] = '" & Replace(ParameterValues(5) & "", "'", "''") & "', " & _
                       "[State] = '" & Replace(ParameterValues(6) & "", "'", "''") & "', " & _
                       "[Zip] = '" & Replace(ParameterValues(7) & "", "'", "''") & "', " & _
                       "[Country] = '" & Replace(ParameterValues(8) & "", "'", "''") & "', " & _
                       "[Details] = '" & Replace(ParameterValues(9) & "", "'", "''") & "' WHERE " & _
                       "(id = " & CLng(ParameterValues(0)) & ")")
        Return Not cmdFailed

ErrorHandler:
        Return False
    End Function

    ''' <summary>
    ''' Removes one address row by its id, the value GetListOfAddresses stores in each item Tag. An
    ''' id that matches no row still reports success when the command itself does not fail.
    ''' </summary>
    Public Function DeleteDonorAddress(ByVal ID As Short) As Boolean
        On Error GoTo ErrorHandler

        ExecuteCommand("DELETE FROM Donors_Addresses WHERE id = " & ID)
        Return Not cmdFailed

ErrorHandler:
        Return False
    End Function

    ''' <summary>
    ''' Replaces the caller's DataSet with a new one whose table "DA" holds the matching row. The
    ''' function returns True even when no row matches, so callers must check the row count.
    ''' </summary>
    Public Function GetDonorAddressInfo(ByRef ds As DataSet, ByVal ID As Short) As Boolean
        On Error GoTo ErrorHandler

        Dim SQL As String = "SELECT * FROM [Donors_Addresses] WHERE id = " & ID
        ds = QuerryDatabase(SQL, "DA")
        Return True

ErrorHandler:
        Return False
    End Function

    ''' <summary>
    ''' Returns the highest id, or 0 when the table is empty or the
    ''' query fails.
    ''' </summary>
    Public Function GetDonorAddressId() As Short
        ' The id column is converted to Short on return. An id above 32767 raises an overflow,
        ' which ErrorHandler turns into 0.
        On Error GoTo ErrorHandler

        Dim LocalDs As New DataSet
        ' Every row is fetched in ascending id order, and the last one gives the highest id.
        Dim SQL As String = "SELECT * FROM [Donors_Addresses] ORDER BY id"
        LocalDs = QuerryDatabase(SQL, "DA")
        If LocalDs.Tables("DA").Rows.Count > 0 Then
            Return LocalDs.Tables("DA").Rows(LocalDs.Tables("DA").Rows.Count - 1)("id")
        Else
            Return 0
        End If

ErrorHandler:
        Return 0
    End Function
    '=========================================='

    Public Sub CheckDB(ByVal checkDay As Date)

        ' Pledges 
        Dim pledgesDS As New DataSet
        ' Short holds the remaining payment count copied into each renewed pledge.
        Dim ValueNewPledges As Short
        Dim i As Short

        ' This one variable carries the reminder, overdue and occasion dates in turn. Each loop
        ' resets it from the row's aDate before use.
        Dim pledgeReminder As Date
        Dim InsertedPledge As Boolean = False

        ' CheckDB has no error handler. An exception from a query or a bad column value reaches
        ' the caller and leaves the later steps undone.
        Dim SQL As String = "SELECT * FROM Pledges WHERE Status = 1"

        pledgesDS = QuerryDatabase(SQL, "Pledges")
        For i = 0 To pledgesDS.Tables("Pledges").Rows.Count - 1
            ' Only due pledges with a Frequency above 1 and Renew set to 1 are copied forward. The
            ' next date comes from generate_date, using Frequency, FrequencyCustom and the current
            ' aDate.
            If pledgesDS.Tables("Pledges").Rows(i)("Frequency") > 1 And pledgesDS.Tables("Pledges").Rows(i)("Renew") = 1 Then

                ' Se reactualizeaza platile lunare, daca e cazul

                ValueNewPledges = pledgesDS.Tables("Pledges").Rows(i)("Payments") - 1
                ' With Payments 1, the result is 0 and the last instalment is not renewed. With
                ' Payments 3, the new pledge gets 2. With Payments 0, the result is -1, which
                ' passes this test and is stored as 0, so the new pledge stays open-ended. An
                ' instalment already made for the next date is not made again.
                If ValueNewPledges <> 0 And Not PledgeExists(pledgesDS.Tables("Pledges").Rows(i)("idCmp"), pledgesDS.Tables("Pledges").Rows(i)("idDonor"), generate_date(pledgesDS.Tables("Pledges").Rows(i)("Frequency"), pledgesDS.Tables("Pledges").Rows(i)("FrequencyCustom"), pledgesDS.Tables("Pledges").Rows(i)("aDate"))) Then
                    If ValueNewPledges = -1 Then ValueNewPledges = 0
                    ' The new row copies campaign, donor, value, currency, frequency, reminder and
                    ' overdue settings, OverdueReminder and journal from the due pledge. Only the
                    ' date and the payment count differ.
                    InsertedPledge = InsertPledges(pledgesDS.Tables("Pledges").Rows(i)("idCmp"), pledgesDS.Tables("Pledges").Rows(i)("idDonor"), _
                                                generate_date(pledgesDS.Tables("Pledges").Rows(i)("Frequency"), _
                                                pledgesDS.Tables("Pledges").Rows(i)("FrequencyCustom"), _
                                                pledgesDS.Tables("Pledges").Rows(i)("aDate")), _
                                                pledgesDS.Tables("Pledges").Rows(i)("Value"), _
                                                pledgesDS.Tables("Pledges").Rows(i)("idCurrency"), _
                                        ValueNewPledges, 0, 0, _
                                        pledgesDS.Tables("Pledges").Rows(i)("Frequency"), pledgesDS.Tables("Pledges").Rows(i)("FrequencyCustom"), _
                                        pledgesDS.Tables("Pledges").Rows(i)("ReminderSend"), pledgesDS.Tables("Pledges").Rows(i)("ReminderID"), _
                                        pledgesDS.Tables("Pledges").Rows(i)("ReminderDays"), pledgesDS.Tables("Pledges").Rows(i)("OverdueSend"), _
                                        pledgesDS.Tables("Pledges").Rows(i)("OverdueID"), pledgesDS.Tables("Pledges").Rows(i)("OverdueDays"), 1, _
                                        pledgesDS.Tables("Pledges").Rows(i)("OverdueReminder"), _
                                        pledgesDS.Tables("Pledges").Rows(i)("idJournal"))
                    If InsertedPledge = True Then

                    End If

                End If
            End If
        Next

        ' This must run after the renewal loop, which reads Status = 1. Every due pledge is
        ' moved to 2 (Overdue), then the active pledges dated checkDay become 1 (Due). A renewed
        ' pledge is inserted Active (0) and becomes due on its own date.
        ExecuteCommand("UPDATE Pledges SET [Status] = 2 WHERE [Status] = 1")
        ' aDate is matched as text in DateFormat, so only active pledges dated exactly checkDay
        ' are promoted.
        ExecuteCommand("UPDATE Pledges SET [Status] = 1 WHERE [Status] = 0 AND aDate = '" & Format(checkDay, DateFormat) & "'")

        ' Paid (3) and deleted (4) pledges get no reminder or overdue letter.
        pledgesDS = QuerryDatabase("SELECT * FROM Pledges WHERE ReminderSend = 1 AND ReminderID <> 0 AND [Status] < 3", "Pledges")
        For i = 0 To pledgesDS.Tables("Pledges").Rows.Count - 1
            pledgeReminder = pledgesDS.Tables("Pledges").Rows(i)("aDate")
            ' The reminder falls ReminderDays before the pledge date. For example, aDate 10 March
            ' with ReminderDays 5 gives 5 March. A mail of type 2 is queued only when that day
            ' equals checkDay. Year, month and day are compared separately, so any time part is
            ' ignored.
            pledgeReminder = pledgeReminder.AddDays(-CInt(pledgesDS.Tables("Pledges").Rows(i)("ReminderDays")))
            If pledgeReminder.Year = checkDay.Year And pledgeReminder.Month = checkDay.Month And pledgeReminder.Day = checkDay.Day Then
                InsertMail(pledgesDS.Tables("Pledges").Rows(i)("PledgeID"), 2, Format(pledgeReminder, DateFormat), "", "", "")
            End If
        Next

        '----------------------------

        ' Se trimite overdue, daca este cazul

        pledgesDS = QuerryDatabase("SELECT * FROM Pledges WHERE OverdueSend = 1 AND OverdueID <> 0 AND [Status] < 3", "Pledges")
        For i = 0 To pledgesDS.Tables("Pledges").Rows.Count - 1
            Dim IsOverdueDay As Boolean = False

            pledgeReminder = pledgesDS.Tables("Pledges").Rows(i)("aDate")
            ' The first overdue day is aDate plus OverdueDays. For example, 1 March plus 3 gives 4
            ' March.
            pledgeReminder = pledgeReminder.AddDays(CInt(pledgesDS.Tables("Pledges").Rows(i)("OverdueDays")))

            If pledgeReminder.Year = checkDay.Year And pledgeReminder.Month = checkDay.Month And pledgeReminder.Day = checkDay.Day Then IsOverdueDay = True

            If Not IsOverdueDay Then
                pledgeReminder = pledgesDS.Tables("Pledges").Rows(i)("aDate")
                ' When the first overdue day is not today, a repeat series is tried from aDate
                ' itself rather than from the first overdue day. With OverdueReminder 1 the
                ' candidates are aDate plus 7, 14 and so on. Any other value besides 1 or 2 gives
                ' only the single overdue day.
                If pledgesDS.Tables("Pledges").Rows(i)("OverdueReminder") = 1 Then
                    ' Saptamanala
                    Do While pledgeReminder < checkDay And Not IsOverdueDay
                        ' Each step is tested after it is added. The loop stops at the first date
                        ' that is today or falls after checkDay.
                        pledgeReminder = pledgeReminder.AddDays(7)
                        If pledgeReminder.Year = checkDay.Year And pledgeReminder.Month = checkDay.Month And pledgeReminder.Day = checkDay.Day Then IsOverdueDay = True
                    Loop
                ElseIf pledgesDS.Tables("Pledges").Rows(i)("OverdueReminder") = 2 Then
                    ' Lunara
                    Do While pledgeReminder < checkDay And Not IsOverdueDay
                        ' The monthly steps build on the previous result, so a clamped day stays
                        ' clamped. From 31 January the series runs 28 February, then 28 March, not
                        ' 31 March.
                        pledgeReminder = pledgeReminder.AddMonths(1)
                        If pledgeReminder.Year = checkDay.Year And pledgeReminder.Month = checkDay.Month And pledgeReminder.Day = checkDay.Day Then IsOverdueDay = True
                    Loop
                End If
            End If

            ' When IsOverdueDay is set, pledgeReminder equals checkDay, so the mail is dated the
            ' day of the check.
            If IsOverdueDay Then InsertMail(pledgesDS.Tables("Pledges").Rows(i)("PledgeID"), 3, Format(pledgeReminder, DateFormat), "", "", "")
        Next

        ' Se trimit mail-uri ocazii

        Dim occasions_types_ds As DataSet
        Dim occasions_ds As DataSet
        Dim j, k As Short

        ' j walks the occasion type frequencies 1, 2 and 3 as handled below. Types with any other
        ' frequency are never read.
        For j = 1 To 3

            occasions_types_ds = QuerryDatabase("SELECT * FROM Donors_Occasions_Types WHERE frequency = " & j, "dot")
            For i = 0 To occasions_types_ds.Tables("dot").Rows.Count - 1
                occasions_ds = New DataSet
                occasions_ds = QuerryDatabase("SELECT * FROM Donors_Occasions WHERE OccasionTypeID = " & occasions_types_ds.Tables("dot").Rows(i)("idOccasionType"), "do")

                For k = 0 To occasions_ds.Tables("do").Rows.Count - 1

                    Dim IsOccasionDay As Boolean = False

                    ' The first candidate date depends on the frequency. Frequency 1 uses aDate
                    ' itself, frequency 2 uses aDate plus one month, and frequency 3 uses aDate
                    ' plus one year.
                    If j = 1 Then
                        pledgeReminder = occasions_ds.Tables("do").Rows(k)("aDate")
                    ElseIf j = 2 Then
                        Dim tmpDate As Date = occasions_ds.Tables("do").Rows(k)("aDate")
                        pledgeReminder = tmpDate.AddMonths(1)
                    ElseIf j = 3 Then
                        Dim tmpDate As Date = occasions_ds.Tables("do").Rows(k)("aDate")
                        pledgeReminder = tmpDate.AddYears(1)
                    End If

                    If pledgeReminder.Year = checkDay.Year And pledgeReminder.Month = checkDay.Month And pledgeReminder.Day = checkDay.Day Then IsOccasionDay = True

                    ' For frequency 1 no later date is tried, so a one-time occasion matches only
                    ' on its own aDate. That case was already decided by the test above.
                    If Not IsOccasionDay Then
                        pledgeReminder = occasions_ds.Tables("do").Rows(k)("aDate")

                        If j = 1 Then
                            If pledgeReminder.Year = checkDay.Year And pledgeReminder.Month = checkDay.Month And pledgeReminder.Day = checkDay.Day Then
                                ' mesajul e trdimis la pornirea aplicatiei 
                            End If
                        ElseIf j = 2 Then
                            ' Lunara
                            Do While pledgeReminder < checkDay And Not IsOccasionDay
                                pledgeReminder = pledgeReminder.AddMonths(1)
                                If pledgeReminder.Year = checkDay.Year And pledgeReminder.Month = checkDay.Month And pledgeReminder.Day = checkDay.Day Then IsOccasionDay = True
                            Loop
                        ElseIf j = 3 Then
                            Do While pledgeReminder < checkDay And Not IsOccasionDay
                                ' Yearly steps from 29 February land on 28 February and then stay
                                ' on the 28th in later years.
                                pledgeReminder = pledgeReminder.AddYears(1)
                                If pledgeReminder.Year = checkDay.Year And pledgeReminder.Month = checkDay.Month And pledgeReminder.Day = checkDay.Day Then IsOccasionDay = True
                            Loop
                        End If
                    End If

                    If IsOccasionDay Then
                        ' OccasionExists is checked first, so running CheckDB twice for the same
                        ' day does not record a second entry for the same donor and occasion type.
                        ' The entry is dated checkDay and carries the occasion details and
                        ' optUserID.
                        If OccasionExists(occasions_ds.Tables("do").Rows(k)("idDonor"), checkDay, occasions_types_ds.Tables("dot").Rows(i)("idOccasionType")) = False Then
                            InsertOccasions(occasions_ds.Tables("do").Rows(k)("idDonor"), Format(checkDay, DateFormat), occasions_types_ds.Tables("dot").Rows(i)("idOccasionType"), occasions_ds.Tables("do").Rows(k)("details"), optUserID, Format(checkDay, DateFormat), optUserID, Format(checkDay, DateFormat))
                        End If
                    End If

                Next
            Next
        Next

    End Sub

End Module
End Namespace
