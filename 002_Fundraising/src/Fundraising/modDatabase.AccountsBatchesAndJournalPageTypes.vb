Namespace fundraising
Partial Public Module modDatabase

#Region "Account"

    ''' <summary>
    ''' ParameterValues order is 0 AccountName, 1 Description, 2 AccType, 3 AccountNumber, 4
    ''' RoutingNumber, 5 BankName, 6 BankAddress1, 7 BankAddress2, 8 BankCSZ, 9 Note, 10 Active.
    ''' Indexes 2 and 10 are placed in the SQL without quotes, so they must be numeric. Returns
    ''' False if the command raises an error or cmdFailed is set.
    ''' </summary>
    Public Function InsertAccount(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo db_handler
        ExecuteCommand("INSERT INTO [Accounts] (AccountName, [Description], AccType, AccountNumber, RoutingNumber, BankName, BankAddress1, BankAddress2, BankCSZ, [Note], Active) VALUES ('" & SqlText(ParameterValues(0)) & "','" & SqlText(ParameterValues(1)) & "'," & ParameterValues(2) & ",'" & SqlText(ParameterValues(3)) & "','" & SqlText(ParameterValues(4)) & "','" & SqlText(ParameterValues(5)) & "','" & SqlText(ParameterValues(6)) & "','" & SqlText(ParameterValues(7)) & "','" & SqlText(ParameterValues(8)) & "','" & SqlText(ParameterValues(9)) & "'," & ParameterValues(10) & ")")
        Return Not cmdFailed
db_handler:
        Return False
    End Function

    ''' <summary>
    ''' Takes the same ParameterValues order as InsertAccount; id picks the row through AccID.
    ''' </summary>
    Public Function UpdateAccount(ByVal id As Int16, ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo db_handler
        ExecuteCommand("UPDATE [Accounts] SET AccountName = '" & SqlText(ParameterValues(0)) & "', [Description] = '" & SqlText(ParameterValues(1)) & "', AccType = " & ParameterValues(2) & ", AccountNumber = '" & SqlText(ParameterValues(3)) & "', RoutingNumber = '" & SqlText(ParameterValues(4)) & "', BankName= '" & SqlText(ParameterValues(5)) & "', BankAddress1 = '" & SqlText(ParameterValues(6)) & "', BankAddress2 = '" & SqlText(ParameterValues(7)) & "', BankCSZ = '" & SqlText(ParameterValues(8)) & "', [Note] = '" & SqlText(ParameterValues(9)) & "', Active = " & ParameterValues(10) & " WHERE (AccID = " & id & ")")
        Return Not cmdFailed
db_handler:
        Return False
    End Function

    ''' <summary>
    ''' Returns True whenever the query runs, even if no account has this AccID, so callers must
    ''' check the row count themselves.
    ''' </summary>
    Public Function GetAccountInfo(ByRef ds As System.Data.DataSet, ByVal ID As Int16) As Boolean
        On Error GoTo db_handler
        Dim strSQL As String = "SELECT * FROM [Accounts] WHERE AccID = " & ID
        ds = QuerryDatabase(strSQL, "dt")
        Return True
db_handler:
        Return False
    End Function

#End Region

#Region "Batch"

    ''' <summary>
    ''' Lists batches whose Active value equals ShowDeleted, and stores each BatchID in the item's
    ''' Tag for later lookups.
    ''' </summary>
    Public Sub GetListOfBatches(ByRef lv As System.Windows.Forms.ListView, ByVal ShowDeleted As Int16, Optional ByVal SelectID As Int16 = -1)
        lv.BeginUpdate()
        Try
            Dim dsBatches As New System.Data.DataSet
            Dim item As System.Windows.Forms.ListViewItem
            Dim strSQL As String = "SELECT BatchID, BatchOpen, BatchName FROM Batches WHERE" & " Active = " & ShowDeleted
            Dim act As String = ""
            dsBatches = QuerryDatabase(strSQL, "dt")
            lv.Items.Clear()
            Dim c As Int16
            For c = 0 To dsBatches.Tables("dt").Rows.Count - 1
                ' The open batch gets a leading "*" in its list text, for example "*March
                ' mailing".
                If dsBatches.Tables("dt").Rows(c).Item("BatchOpen") = 1 Then
                    act = "*"
                Else
                    act = ""
                End If
                item = lv.Items.Add(act & dsBatches.Tables("dt").Rows(c).Item("BatchName"))
                item.Tag = dsBatches.Tables("dt").Rows(c).Item("BatchID")
            Next
            lv.Select()
            dsBatches.Dispose()
            ' EndUpdate is called on both the success and the error path, so the ListView is never
            ' left frozen.
            lv.EndUpdate()
        Catch ex As Exception
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' ParameterValues order is 0 BatchName, 1 dCampaign, 2 dCurrency, 3 dPaymentType, 4 dAccount,
    ''' 5 dOrganization, 6 dLetterSend, 7 dLetterID, 8 Active, 9 BatchOpen. Only index 0 is quoted,
    ''' so indexes 1 to 9 must be numeric.
    ''' </summary>
    Public Function InsertBatch(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo db_handler
        ExecuteCommand("INSERT INTO [Batches] (BatchName, dCampaign, dCurrency, dPaymentType, dAccount, dOrganization, dLetterSend, dLetterID, Active, BatchOpen) VALUES ('" & SqlText(ParameterValues(0)) & "'," & ParameterValues(1) & "," & ParameterValues(2) & "," & ParameterValues(3) & "," & ParameterValues(4) & "," & ParameterValues(5) & "," & ParameterValues(6) & "," & ParameterValues(7) & "," & ParameterValues(8) & "," & ParameterValues(9) & ")")
        Return Not cmdFailed
db_handler:
        Return False
    End Function

    ''' <summary>
    ''' Uses indexes 0 to 8 in the InsertBatch order. BatchOpen is not changed here; OpenBatch sets
    ''' it.
    ''' </summary>
    Public Function UpdateBatch(ByVal id As Int16, ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo db_handler
        ExecuteCommand("UPDATE [Batches] SET BatchName = '" & SqlText(ParameterValues(0)) & "', dCampaign = " & ParameterValues(1) & ", dCurrency = " & ParameterValues(2) & ", dPaymentType = " & ParameterValues(3) & ", dAccount = " & ParameterValues(4) & ", dOrganization = " & ParameterValues(5) & ", dLetterSend = " & ParameterValues(6) & ", dLetterID = " & ParameterValues(7) & ", Active = " & ParameterValues(8) & " WHERE (BatchID = " & id & ")")
        Return Not cmdFailed
db_handler:
        Return False
    End Function

    Public Function GetBatchInfo(ByRef ds As System.Data.DataSet, ByVal ID As Int16) As Boolean
        On Error GoTo db_handler
        Dim strSQL As String = "SELECT * FROM [Batches] WHERE BatchID = " & ID
        ds = QuerryDatabase(strSQL, "dt")
        ' Only an exact match of one row returns True. With zero rows, or with more than one,
        ' control falls through to the handler label and the function returns False.
        If ds.Tables("dt").Rows.Count = 1 Then Return True
db_handler:
        Return False
    End Function

    ''' <summary>
    ''' Runs two commands in order: it first clears every open flag, then marks ID as open. After
    ''' the call only that batch is open. If ID matches no row, no batch is left open.
    ''' </summary>
    Public Sub OpenBatch(ByVal ID As Int16)
        On Error GoTo db_handler
        ExecuteCommand("UPDATE Batches SET BatchOpen = 0 WHERE BatchOpen = 1")
        ExecuteCommand("UPDATE Batches SET BatchOpen = 1 WHERE BatchID = " & ID)
        Exit Sub
db_handler:
        dbError()
    End Sub

    ''' <summary>
    ''' Shows the open batch's name and puts its BatchID in Tag. When there is none, or the query
    ''' fails, the label shows "N/A" with Tag 0.
    ''' </summary>
    Public Sub GetOpenBatch(ByRef lbl As System.Windows.Forms.Label)
        On Error GoTo db_handler
        Dim ds As New System.Data.DataSet
        Dim strSQL As String = "SELECT BatchID, BatchName FROM [Batches] WHERE BatchOpen = 1"
        ds = QuerryDatabase(strSQL, "dt")
        If ds.Tables(0).Rows.Count = 0 Then
            lbl.Text = "N/A"
            lbl.Tag = 0
        Else
            ' If several rows are flagged open, the first one returned is shown.
            lbl.Tag = ds.Tables(0).Rows(0).Item("BatchID")
            lbl.Text = ds.Tables(0).Rows(0).Item("BatchName")
        End If
        Exit Sub
db_handler:
        lbl.Text = "N/A"
        lbl.Tag = 0
        dbError()
    End Sub

    ''' <summary>
    ''' An ID of 0 gives "N/A", matching the Tag 0 that GetOpenBatch sets when no batch is open. An
    ''' ID with no row makes Rows(0) raise an error, so the function returns "".
    ''' </summary>
    Public Function GetBatchName(ByVal ID As Int16) As String
        On Error GoTo db_handler
        If ID = 0 Then Return "N/A"
        Dim ds As New System.Data.DataSet
        Dim strSQL As String = "SELECT BatchName FROM [Batches] WHERE BatchID = " & ID
        ds = QuerryDatabase(strSQL, "dt")
        Return ds.Tables(0).Rows(0).Item("BatchName")
db_handler:
        Return ""
    End Function

#End Region

#Region "Journal"

    ''' <summary>
    ''' Lists page types whose PageTypeActive equals ShowDeleted. The name is the main text,
    ''' cPageTypeID is the one sub-item, and PageTypeID goes in Tag.
    ''' </summary>
    Public Sub GetListOfJournalPageTypes(ByRef lv As System.Windows.Forms.ListView, ByVal ShowDeleted As Int16, Optional ByVal SelectID As Int16 = -1)
        lv.BeginUpdate()
        Try
            Dim dsJournalPageTypes As New System.Data.DataSet
            Dim item As System.Windows.Forms.ListViewItem
            Dim strSQL As String = "SELECT * FROM [Journal_PageTypes] WHERE" & " PageTypeActive = " & ShowDeleted
            dsJournalPageTypes = QuerryDatabase(strSQL, "dt")
            lv.Items.Clear()
            Dim x As Int16
            For x = 0 To dsJournalPageTypes.Tables("dt").Rows.Count - 1
                item = lv.Items.Add(dsJournalPageTypes.Tables("dt").Rows(x).Item("PageTypeName"))
                If Not IsDBNull(dsJournalPageTypes.Tables("dt").Rows(x).Item("cPageTypeID")) Then

                    item.SubItems.Add(dsJournalPageTypes.Tables("dt").Rows(x).Item("cPageTypeID"))
                Else
                    ' A null cPageTypeID becomes "", so every item keeps the same number of
                    ' sub-items.
                    item.SubItems.Add("")
                End If

                item.Tag = dsJournalPageTypes.Tables("dt").Rows(x).Item("PageTypeID")
                ' With the default SelectID of -1, no item is selected unless a PageTypeID is -1.
                If SelectID = item.Tag Then item.Selected = True
            Next
            lv.Select()
            dsJournalPageTypes.Dispose()
            lv.EndUpdate()
        Catch ex As Exception
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' Fills cb with the active page types. It writes each PageTypeID into iJournalPageTypes at the
    ''' same index as the combo item, so a selected index maps back to its id. The array must
    ''' already hold at least as many elements as there are rows.
    ''' </summary>
    Public Sub GetListOfJournalPageTypesDrop(ByRef cb As System.Windows.Forms.ComboBox, ByRef iJournalPageTypes() As Int16, Optional ByVal SelectedID As Int16 = -1)
        Dim strSQL As String = "SELECT * FROM [Journal_PageTypes] WHERE" & " PageTypeActive = 1"
        cb.BeginUpdate()
        Try
            Dim dsJournalPageTypes As New System.Data.DataSet
            dsJournalPageTypes = QuerryDatabase(strSQL, "dt")
            cb.Items.Clear()
            Dim x As Int16
            For x = 0 To dsJournalPageTypes.Tables("dt").Rows.Count - 1
                cb.Items.Add(dsJournalPageTypes.Tables("dt").Rows(x).Item("PageTypeName"))
                iJournalPageTypes(x) = dsJournalPageTypes.Tables("dt").Rows(x).Item("PageTypeID")
                If SelectedID = iJournalPageTypes(x) Then cb.Text = dsJournalPageTypes.Tables("dt").Rows(x).Item("PageTypeName")
            Next
            ' With the default SelectedID, the first item is shown. If SelectedID matches no row,
            ' the text set after Clear is left as it is.
            If SelectedID = -1 And cb.Items.Count > 0 Then cb.Text = CStr(cb.Items(0))
            dsJournalPageTypes.Dispose()
            cb.EndUpdate()
        Catch ex As Exception
            cb.EndUpdate()
            ' Before calling dbError, the message shows the connection string, the query text and
            ' the full exception.
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
             "   connection: " & ConnexString() & ControlChars.NewLine & ControlChars.NewLine & _
             "            query: " & strSQL & ControlChars.NewLine & ControlChars.NewLine & _
             ControlChars.NewLine & ex.ToString)
            dbError()

        End Try
    End Sub

    ''' <summary>
    ''' ParameterValues order is 0 PageTypeName, 1 DefaultPrice, 2 cPageTypeID, 3 PageTypeActive.
    ''' </summary>
    Public Function InsertJournalPageType(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo db_handler
        ' CDec reads the price in the current culture, and InvariantCulture writes it back with a
        ' "." separator. For example, "12,50" under a comma-decimal culture is written as 12.5. A
        ' value CDec cannot convert raises an error, and the function returns False.
        ExecuteCommand("INSERT INTO [Journal_PageTypes] (PageTypeName, DefaultPrice, cPageTypeID, PageTypeActive) VALUES ('" & SqlText(ParameterValues(0)) & "'," & CDec(ParameterValues(1)).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & SqlText(ParameterValues(2)) & "'," & ParameterValues(3) & ")")
        Return Not cmdFailed
db_handler:
        Return False
    End Function

    Public Function UpdateJournalPageType(ByVal id As Int16, ByVal Name As String, ByVal DefaultPrice As String, ByVal cID As String, ByVal Active As Int16) As Boolean
        On Error GoTo db_handler
        ' DefaultPrice goes through the same CDec and invariant formatting as in
        ' InsertJournalPageType.
        ExecuteCommand("UPDATE [Journal_PageTypes] SET [PageTypeName] = '" & SqlText(Name) & "', DefaultPrice = " & CDec(DefaultPrice).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", cPageTypeID = '" & SqlText(cID) & "', PageTypeActive = " & Active & " WHERE (PageTypeID = " & id & ")")
        Return Not cmdFailed
db_handler:
        Return False
    End Function

    Public Function GetJournalPageTypeInfo(ByRef ds As System.Data.DataSet, ByVal ID As Int16) As Boolean
        On Error GoTo db_handler
        Dim strSQL As String = "SELECT * FROM [Journal_PageTypes] WHERE" & " PageTypeID = " & ID
        ds = QuerryDatabase(strSQL, "dt")
        ' Returns True even when no row matches the ID.
        Return True
db_handler:
        Return False
    End Function

    Public Function GetJournalPageTypeName(ByVal type As Int16) As String
        Try
            Dim ds As New System.Data.DataSet
            Dim strSQL As String = "SELECT * FROM [Journal_PageTypes] WHERE PageTypeID = " & type
            ds = QuerryDatabase(strSQL, "dt")
            ' "-" stands for both a missing row and a failed query, so callers cannot tell the two
            ' apart.
            If ds.Tables(0).Rows.Count = 1 Then
                Return ds.Tables(0).Rows(0).Item("PageTypeName")
            Else
                Return "-"
            End If
        Catch ex As Exception
            dbError()
            Return "-"
        End Try
    End Function

    ''' <summary>
    ''' The caller supplies the whole query. It must return CmpName, PageTypeName, PageValue,
    ''' CurrencyName, JournalDate and JournalID, because each row is read by those column names. The
    ''' list columns follow the order in which the sub-items are added.
    ''' </summary>
    Public Sub GetListOfJournals(ByRef lv As System.Windows.Forms.ListView, ByVal strSQL As String)
        lv.BeginUpdate()
        Try
            Dim dsJournals As New System.Data.DataSet
            Dim item As System.Windows.Forms.ListViewItem
            dsJournals = QuerryDatabase(strSQL, "Journal")
            lv.Items.Clear()
            Dim c As Int16
            For c = 0 To dsJournals.Tables("Journal").Rows.Count - 1
                item = lv.Items.Add(dsJournals.Tables("Journal").Rows(c).Item("CmpName"))
                item.SubItems.Add(dsJournals.Tables("Journal").Rows(c).Item("PageTypeName"))
                item.SubItems.Add(dsJournals.Tables("Journal").Rows(c).Item("PageValue"))
                item.SubItems.Add(dsJournals.Tables("Journal").Rows(c).Item("CurrencyName"))
                item.SubItems.Add(dsJournals.Tables("Journal").Rows(c).Item("JournalDate"))
                item.Tag = dsJournals.Tables("Journal").Rows(c).Item("JournalID")
            Next
            lv.Select()
            dsJournals.Dispose()
            lv.EndUpdate()
        Catch ex As Exception
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' ParameterValues order is 0 idCampaign, 1 JournalTypeID, 2 idCurrency, 3 PageValue, 4
    ''' JournalDate, 5 PageText, 6 Active, 7 JournalDetails. Only indexes 4 and 7 are quoted, so the
    ''' others, including 5, must be numeric.
    ''' </summary>
    Public Function InsertJournal(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo db_handler
        ExecuteCommand("INSERT INTO [Journal] (idCampaign, JournalTypeID, idCurrency, PageValue, JournalDate, PageText, Active, JournalDetails)" & _
         " VALUES (" & ParameterValues(0) & "," & ParameterValues(1) & "," & ParameterValues(2) & "," & ParameterValues(3) & ",'" & SqlText(ParameterValues(4)) & "'," & ParameterValues(5) & "," & ParameterValues(6) & ",'" & SqlText(ParameterValues(7)) & "')")
        Return Not cmdFailed
db_handler:
        Return False
    End Function

#End Region

End Module
End Namespace
