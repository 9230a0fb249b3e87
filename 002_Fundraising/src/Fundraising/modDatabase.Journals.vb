Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Windows.Forms
Namespace fundraising
Partial Public Module modDatabase
	''' <summary>
	''' Parameter order is campaign, type, currency, page value, date, page text, active, details.
	''' Only the date and details go through EscapeSqlText, so the other values are concatenated
	''' bare. A raised error skips the Return and the function ends with its default False.
	''' </summary>
	Public Function UpdateJournal(ByVal id As Short, ByVal ParamArray ParameterValues() As Object) As Boolean
		On Error GoTo err_
		ExecuteCommand("UPDATE [Journal] SET [idCampaign] = " & ParameterValues(0) & ", " & _
			"JournalTypeID = " & ParameterValues(1) & ", " & _
			"idCurrency = " & ParameterValues(2) & ", " & _
			"PageValue = " & ParameterValues(3) & ", " & _
			"JournalDate = '" & EscapeSqlText(ParameterValues(4)) & "', " & _
			"PageText = " & ParameterValues(5) & ", " & _
			"Active = " & ParameterValues(6) & ", " & _
			"JournalDetails = '" & EscapeSqlText(ParameterValues(7)) & "' " & _
			"WHERE (JournalID = " & id & ")")
		Return Not cmdFailed
err_:
	End Function
	Public Function DeleteJournal(ByVal id As Short, ByVal Active As Short) As Boolean
		On Error GoTo err_
		' The row is kept, and only Active is set to the given value.
		ExecuteCommand("UPDATE [Journal] SET Active = " & Active & " WHERE (JournalID = " & id & ")")
		Return Not cmdFailed
err_:
	End Function
	Public Function GetJournalId() As Short
		On Error GoTo err_
		Dim ds As New DataSet
		Dim sql As String = "SELECT * FROM [Journal] ORDER BY JournalID"

		' Rows are sorted by JournalID in ascending order, so the last row holds the highest id.
		' For example, ids 3, 7 and 12 give 12.
		ds = QuerryDatabase(sql, "DO")
		If ds.Tables("DO").Rows.Count > 0 Then
            Return ds.Tables("DO").Rows(ds.Tables("DO").Rows.Count - 1).Item("JournalID")
		End If
		' Nothing converts to 0 for a Short, so an empty table and an error both return 0.
		Return Nothing
err_:
		Return Nothing
	End Function
	Public Function GetJournalInfo(ByRef ds As DataSet, ByVal ID As Short) As Boolean
		On Error GoTo err_

		' This returns True even when no row matches, so the caller must check the row count.
		Dim sql As String = "SELECT * FROM [Journal] WHERE JournalID = " & ID

		ds = QuerryDatabase(sql, "Journal")

		Return True
err_:
	End Function
	Public Function JournalAddDonor(ByVal ParamArray ParameterValues() As Object) As Boolean
        '0 - donor
        '1 - Journal
        '2 - amount
        '3 - pledge
        Try
            ' Index 4 holds the new page value. If only four values are passed, reading index 4
            ' throws inside this Try, the page value update is skipped, and the insert below still
            ' runs.
            ExecuteCommand("UPDATE Journal SET PageValue = " & ParameterValues(4) & " WHERE JournalID = " & ParameterValues(1))
        Catch ex As Exception
        End Try
		ExecuteCommand("INSERT INTO [Journal_Donors] (idDonor, idJournal, Amount, idPledge) VALUES (" & _
			ParameterValues(0) & "," & _
			ParameterValues(1) & "," & _
			ParameterValues(2) & "," & _
			ParameterValues(3) & ")")
		Return Not cmdFailed
	End Function
	Public Function JournalDeleteDonor(ByVal JDID As Short) As Boolean
		On Error GoTo err_
		' The page's value loses the donor's amount and the pledge made for it gets status 4 (Deleted).
		ExecuteCommand("UPDATE Journal SET PageValue = PageValue - (SELECT Amount FROM Journal_Donors WHERE JDID = " & JDID & ") " & _
			"WHERE JournalID = (SELECT idJournal FROM Journal_Donors WHERE JDID = " & JDID & ")")
		ExecuteCommand("UPDATE Pledges SET Status = 4 WHERE PledgeID = (SELECT idPledge FROM Journal_Donors WHERE JDID = " & JDID & ")")
		ExecuteCommand("DELETE FROM Journal_Donors WHERE JDID = " & JDID)
		Return Not cmdFailed
err_:
	End Function
	Public Function GetJournalDonorId(ByVal JDID As Short) As Short
		On Error GoTo err_
		Dim ds As DataSet = QuerryDatabase("SELECT idDonor FROM Journal_Donors WHERE JDID = " & JDID, "JD")
		' A missing row raises an error and the function returns 0.
		Return ds.Tables("JD").Rows(0).Item("idDonor")
err_:
	End Function
	Public Sub GetListOfJournalDonors(ByRef lv As ListView, ByVal idJournal As Short)
		lv.BeginUpdate()
		Try
			Dim ds As New DataSet
			' Because this is an inner join, a donor row whose pledge or donor is missing is left
			' out of the list.
			Dim sql As String = "SELECT Journal_Donors.*, Donors.FirstName, Donors.LastName, " & _
				"Pledges.idPayment " & _
				"FROM Journal_Donors, Donors, Pledges " & _
				"WHERE Journal_Donors.idDonor = Donors.DonorID " & _
				"AND Journal_Donors.idPledge = Pledges.PledgeID " & _
				"AND Journal_Donors.idJournal = " & idJournal
			ds = QuerryDatabase(sql, "Journal")
			Dim i As Short
			lv.Items.Clear()
			Dim lvi As ListViewItem
			For i = 0 To ds.Tables("Journal").Rows.Count - 1
				lvi = lv.Items.Add(ds.Tables("Journal").Rows(i).Item("FirstName"))
                lvi.SubItems.Add(ds.Tables("Journal").Rows(i).Item("LastName"))
                lvi.SubItems.Add(ds.Tables("Journal").Rows(i).Item("Amount"))
                ' A nonzero idPayment on the pledge shows as "yes" in the fourth column.
                If ds.Tables("Journal").Rows(i).Item("idPayment") <> 0 Then
                    lvi.SubItems.Add("yes")
                Else
                    lvi.SubItems.Add("no")
                End If
                ' Tag holds JDID, which JournalDeleteDonor and GetJournalDonorId take.
                lvi.Tag = ds.Tables("Journal").Rows(i).Item("JDID")
            Next
            lv.Select()
            ds.Dispose()

		Catch err As Exception
			dbError()
		Finally
			' Finally makes EndUpdate run on both the success path and the error path.
			lv.EndUpdate()
		End Try
	End Sub
	Public Sub GetListOfJournalHonorees(ByRef lv As ListView, ByVal idJournal As Short)
		lv.BeginUpdate()
		Try
			Dim ds As New DataSet
			Dim sql As String = "SELECT * FROM [Journal_Honorees] WHERE idJournal = " & idJournal
			ds = QuerryDatabase(sql, "dt")
			Dim i As Short
			lv.Items.Clear()
			Dim lvi As ListViewItem
			For i = 0 To ds.Tables("dt").Rows.Count - 1
				lvi = lv.Items.Add(ds.Tables("dt").Rows(i).Item("FirstName"))
				lvi.SubItems.Add(ds.Tables("dt").Rows(i).Item("LastName"))
				' Tag holds idHonoree, which DeleteJournalHonoree takes.
				lvi.Tag = ds.Tables("dt").Rows(i).Item("idHonoree")
			Next
			ds.Dispose()
			lv.EndUpdate()
		Catch Err As Exception
			lv.EndUpdate()
			dbError()
		End Try
	End Sub
    Public Function InsertJournalHonoree(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo err_
        ' Both names are escaped. idJournal goes in as a bare number.
        ExecuteCommand("INSERT INTO [Journal_Honorees] (FirstName, LastName, idJournal) VALUES ('" _
            & EscapeSqlText(ParameterValues(0)) & "','" _
            & EscapeSqlText(ParameterValues(1)) & "'," _
            & ParameterValues(2) & ")")
        Return Not cmdFailed
err_:
    End Function
	Public Function DeleteJournalHonoree(ByVal idHonoree As Short) As Boolean
		On Error GoTo err_

		ExecuteCommand("DELETE FROM Journal_Honorees WHERE idHonoree = " & idHonoree)
		Return Not cmdFailed
err_:
	End Function
End Module
End Namespace
