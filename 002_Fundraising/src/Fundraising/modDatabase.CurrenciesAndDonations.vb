' Reads and writes currencies and donation payments for WinForms screens, building each SQL
' statement as a string and running it through QuerryDatabase for reads and ExecuteCommand for
' writes. The list fillers load a ComboBox or ListView and also fill a caller-owned ID array or
' item Tags, so a selection can be mapped back to a database ID. The donation writers keep three
' things in step: the payment row, the pledge whose idPayment points at it, and a thank-you mail
' record. Fillers report errors in a message box and then call dbError, while the data functions
' use On Error GoTo to return False or 0.
Option Explicit On 

Imports System.Data
Imports System.Data.ODBC
Imports fundraising.modFunctions
Imports fundraising.modDefaultValues
Imports Microsoft.VisualBasic

Namespace fundraising
Partial Public Module modDatabase


#Region "Currency"

    ''' <summary>
    ''' Fills the combo with active currency names and stores each CurrencyID in iCurrency at the
    ''' row's index, so the caller must size the array to at least the row count. With AddAll the
    ''' combo gets an extra "All" entry at index 0, so combo index i+1 then matches iCurrency(i).
    ''' </summary>
    Public Sub GetListOfCurrencyDrop( _
        ByRef cb As ComboBox, ByRef iCurrency() As Short, _
        Optional ByVal AddAll As Boolean = False)

        Dim strSQL As String = _
            "SELECT CurrencyID, CurrencyName " & _
            "FROM [Currency] " & _
            "WHERE Active = 1"

        ' BeginUpdate stops repainting while items are added; the Finally block makes sure
        ' EndUpdate runs even when the query fails.
        cb.BeginUpdate()
        Try
            Dim ds As New DataSet
            ds = QuerryDatabase(strSQL, "Cur")

            cb.Items.Clear()
            If AddAll = True Then
                cb.Items.Add("All")
            End If
            Dim i As Short
            For i = 0 To ds.Tables("Cur").Rows.Count - 1
                cb.Items.Add(ds.Tables("Cur").Rows(i)("CurrencyName"))
                iCurrency(i) = ds.Tables("Cur").Rows(i)("CurrencyID")
            Next
            ' Without "All", the first row's name is shown; when no currency is active, reading
            ' Rows(0) throws and control moves to the Catch block.
            If AddAll = False Then
                cb.Text = ds.Tables("Cur").Rows(0)("CurrencyName")
            Else
                cb.Text = "All"
            End If

            ds.Dispose()
        Catch myError As Exception
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
            "   connection: " & ConnexString() & _
            vbCrLf & vbCrLf & "            query: " & strSQL & _
            vbCrLf & vbCrLf & vbCrLf & myError.ToString)
            'Error trapping in modDatabase.bas"
            dbError()
        Finally
            cb.EndUpdate()
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the first filler, the text is chosen by ID: the row whose CurrencyID equals
    ''' SelectedID is shown, and iCurrency(i) lines up with combo index i.
    ''' </summary>
    Public Sub GetListOfCurrencyDrop2( _
        ByRef cb As ComboBox, ByRef iCurrency() As Short, _
        Optional ByVal SelectedID As Short = -1)

        Dim strSQL As String = _
            "SELECT CurrencyID, CurrencyName " & _
            "FROM [Currency] " & _
            "WHERE Active = 1"

        cb.BeginUpdate()
        Try
            Dim ds As New DataSet
            ds = QuerryDatabase(strSQL, "Cur")

            cb.Items.Clear()
            Dim i As Short
            For i = 0 To ds.Tables("Cur").Rows.Count - 1
                cb.Items.Add(ds.Tables("Cur").Rows(i)("CurrencyName"))
                iCurrency(i) = ds.Tables("Cur").Rows(i)("CurrencyID")
                If (SelectedID = ds.Tables("Cur").Rows(i)("CurrencyID")) Then
                    cb.Text = ds.Tables("Cur").Rows(i)("CurrencyName")
                End If
            Next
            ' With the default -1 the first item is shown. Any other ID that matches no active row
            ' leaves the text unset by this method.
            If (SelectedID = -1 And cb.Items.Count > 0) Then
                cb.Text = cb.Items.Item(0)
            End If
            ds.Dispose()
            ' EndUpdate is called on both the success path and the error path, because this method
            ' has no Finally block.
            cb.EndUpdate()
        Catch myError As Exception
            cb.EndUpdate()
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
            "   connection: " & ConnexString() & _
            vbCrLf & vbCrLf & "            query: " & strSQL & _
            vbCrLf & vbCrLf & vbCrLf & myError.ToString)
            'Error trapping in modDatabase.bas"
            dbError()
        End Try

    End Sub

    ''' <summary>
    ''' A "-" placeholder takes combo index 0 with iCurrency(0) = 0, so every real currency sits at
    ''' index i+1 in both the combo and the array. The array therefore needs the row count plus one
    ''' slots.
    ''' </summary>
    Public Sub GetListOfCurrencyDropBatch( _
       ByRef cb As ComboBox, ByRef iCurrency() As Short, _
       Optional ByVal SelectedID As Short = -1)

        Dim strSQL As String = _
            "SELECT CurrencyID, CurrencyName " & _
            "FROM [Currency] " & _
            "WHERE Active = 1"

        cb.BeginUpdate()
        Try
            Dim ds As New DataSet
            ds = QuerryDatabase(strSQL, "Cur")


            cb.Items.Clear()
            cb.Items.Add("-")
            iCurrency(0) = 0
            Dim i As Short
            For i = 0 To ds.Tables("Cur").Rows.Count - 1
                cb.Items.Add(ds.Tables("Cur").Rows(i)("CurrencyName"))
                iCurrency(i + 1) = ds.Tables("Cur").Rows(i)("CurrencyID")
                If (SelectedID = ds.Tables("Cur").Rows(i)("CurrencyID")) Then
                    cb.Text = ds.Tables("Cur").Rows(i)("CurrencyName")
                End If
            Next
            ' Any SelectedID below 1, including the default -1 and 0, shows the "-" placeholder.
            ' For example, SelectedID 0 selects "-" even if no row has ID 0.
            If (SelectedID < 1) Then
                cb.Text = cb.Items(0)
            End If
            ds.Dispose()
            cb.EndUpdate()
        Catch myError As Exception
            cb.EndUpdate()
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
            "   connection: " & ConnexString() & _
            vbCrLf & vbCrLf & "            query: " & strSQL & _
            vbCrLf & vbCrLf & vbCrLf & myError.ToString)
            'Error trapping in modDatabase.bas"
            dbError()
        End Try

    End Sub
    ''' <summary>
    ''' Only ParameterValues(0), the name, is used, and a new currency is always stored as Active =
    ''' 1.
    ''' </summary>
    Public Function InsertCurrency(ByVal ParamArray ParameterValues() As Object) As Boolean

        On Error GoTo bye
        ExecuteCommand("INSERT INTO [Currency] " & _
        "(CurrencyName, Active) " & _
        "VALUES ('" & Replace(CStr(ParameterValues(0)), "'", "''") & "',1)" _
        )
        ' The result is the negation of the shared cmdFailed flag as read after ExecuteCommand
        ' returns; a raised error jumps to bye and returns False.
        Return Not cmdFailed
bye:
        Return False
    End Function

    ''' <summary>
    ''' Active is written as a plain number, and the name has its single quotes doubled so it stays
    ''' inside the SQL literal.
    ''' </summary>
    Public Function UpdateCurrency(ByVal CurrencyID As Short, ByVal Name As String, ByVal Active As Short) As Boolean
        On Error GoTo bye
        ExecuteCommand("UPDATE [Currency] SET " & _
        "CurrencyName = '" & Replace(Name, "'", "''") & "', " & _
        "Active = " & Active & _
        " WHERE (CurrencyID = " & CurrencyID & ")")
        Return Not cmdFailed
bye:
        Return False
    End Function

    ''' <summary>
    ''' Copies one currency into the given text box and check box. If no row matches, Rows(0)
    ''' raises, the controls stay unchanged and the function returns False.
    ''' </summary>
    Public Function GetCurrencyInfo(ByVal CurrencyID As Short, ByRef txtName As TextBox, ByRef chkActive As CheckBox) As Boolean
        On Error GoTo bye
        Dim ds As New DataSet
        Dim strSQL As String = "SELECT CurrencyName, Active " & _
            "FROM [Currency] " & _
            "WHERE CurrencyID = " & CurrencyID

        ds = QuerryDatabase(strSQL, "Cur")
        txtName.Text = ds.Tables("Cur").Rows(0)("CurrencyName")
        ' The Active column value is converted to Boolean by late binding, so 0 unchecks the box
        ' and any nonzero value checks it.
        chkActive.Checked = ds.Tables("Cur").Rows(0)("Active")
        ds.Dispose()
        Return True
bye:
        Return False
    End Function

#End Region


#Region "Payments"


    ''' <summary>
    ''' The caller supplies the whole query, which must return FirstName, LastName, CmpName, Value,
    ''' CurrencyName, aDate, Status and ID. Each item's Tag keeps the payment ID for later lookups.
    ''' </summary>
    Public Sub GetListOfDonations(ByRef lv As ListView, ByVal strSQL As String, Optional ByVal SelectID As Short = -1)

        lv.BeginUpdate()
        Try
            Dim ds As New DataSet
            ds = QuerryDatabase(strSQL, "Payment")

            lv.Items.Clear()
            Dim i As Short, item As ListViewItem
            For i = 0 To ds.Tables("Payment").Rows.Count - 1
                item = lv.Items.Add(ds.Tables("Payment").Rows(i)("FirstName") & " " & ds.Tables("Payment").Rows(i)("LastName"))
                item.SubItems.Add(ds.Tables("Payment").Rows(i)("CmpName"))
                item.SubItems.Add(ds.Tables("Payment").Rows(i)("Value"))
                item.SubItems.Add(ds.Tables("Payment").Rows(i)("CurrencyName"))
                ' aDate is converted with CDate and formatted with the shared DateFormat; a value
                ' that does not parse as a date ends the fill in the Catch block.
                item.SubItems.Add(Format(CDate(ds.Tables("Payment").Rows(i)("aDate")), DateFormat))
                item.SubItems.Add(GetPaymentStatus(ds.Tables("Payment").Rows(i)("Status")))
                item.Tag = ds.Tables("Payment").Rows(i)("ID")
                ' Only an item whose Tag equals SelectID is selected, so the default -1 selects
                ' nothing unless a payment has ID -1.
                If (SelectID = item.Tag) Then
                    item.Selected = True
                End If
            Next
            ' Focus goes to the list so that a selected row shows as highlighted.
            lv.[Select]()
            ds.Dispose()
            lv.EndUpdate()
        Catch myError As Exception
            lv.EndUpdate()
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
            "   connection: " & ConnexString() & _
            vbCrLf & vbCrLf & "            query: " & strSQL & _
            vbCrLf & vbCrLf & vbCrLf & myError.ToString)
            'Error trapping in modDatabase.bas"
            dbError()
        End Try

    End Sub

    ''' <summary>
    ''' Maps a status code to display text. Any value that is not Successful, Pending or Canceled,
    ''' including unknown codes, is shown as "Deleted".
    ''' </summary>
    Public Function GetPaymentStatus(ByVal status As Short) As String
        Select Case status
            Case PaymentStatus.Successful
                Return "Successful"
            Case PaymentStatus.Pending
                Return "Pending"
            Case PaymentStatus.Canceled
                Return "Canceled"
            Case Else
                Return "Deleted"
        End Select
    End Function

    ''' <summary>
    ''' Checks that the value parses as a Double under the invariant culture and then returns the
    ''' original text unchanged. For example, "12.5" passes as "12.5", but "12,5" fails because
    ''' NumberStyles.Float allows no group separator. The ArgumentException it raises is caught by
    ''' the callers' On Error handlers, so they return False.
    ''' </summary>
    Private Function PaymentSqlNumber(ByVal value As Object) As String
        Dim s As String = CStr(value)
        Dim d As Double
        If Not Double.TryParse(s, System.Globalization.NumberStyles.Float, _
            System.Globalization.CultureInfo.InvariantCulture, d) Then
            Throw New ArgumentException("Numeric value expected: " & s)
        End If
        Return s
    End Function

    ''' <summary>
    ''' Doubles each single quote so the text fits inside a quoted SQL literal; for example, O'Brien
    ''' becomes O''Brien.
    ''' </summary>
    Private Function PaymentSqlText(ByVal value As Object) As String
        Return Replace(CStr(value), "'", "''")
    End Function

    ''' <summary>
    ''' Parameter order is fixed: 0 DonorID, 1 CmpID, 2 aDate, 3 Value, 4 CurrencyID, 5 PledgeID, 6
    ''' TYSend, 7 TYID, 8 Status, 9 AddDate, 10 AddUser, 11 ModifyDate, 12 ModifyUser, 13
    ''' PaymentType, 14 PaymentDetails, 15 AccountID, 16 OrganizationID, 17 BatchID, 18 idJournal.
    ''' Indexes 2, 9 and 11 are written as quoted text and all others as validated numbers.
    ''' </summary>
    Public Function InsertDonation(ByVal ParamArray ParameterValues() As Object) As Boolean

        On Error GoTo bye
        ExecuteCommand("INSERT INTO [Payments] " & _
        "(DonorID, CmpID, [aDate], [Value], [CurrencyID], PledgeID, TYSend, TYID, [Status], AddDate, AddUser, ModifyDate, ModifyUser, PaymentType, PaymentDetails, AccountID, OrganizationID, BatchID, idJournal) " & _
        "VALUES (" & PaymentSqlNumber(ParameterValues(0)) & _
        "," & PaymentSqlNumber(ParameterValues(1)) & _
        ",'" & PaymentSqlText(ParameterValues(2)) & "'" & _
        "," & PaymentSqlNumber(ParameterValues(3)) & _
        "," & PaymentSqlNumber(ParameterValues(4)) & _
        "," & PaymentSqlNumber(ParameterValues(5)) & _
        "," & PaymentSqlNumber(ParameterValues(6)) & _
        "," & PaymentSqlNumber(ParameterValues(7)) & _
        "," & PaymentSqlNumber(ParameterValues(8)) & _
        ",'" & PaymentSqlText(ParameterValues(9)) & "'" & _
        "," & PaymentSqlNumber(ParameterValues(10)) & _
        ",'" & PaymentSqlText(ParameterValues(11)) & "'" & _
        "," & PaymentSqlNumber(ParameterValues(12)) & _
        "," & PaymentSqlNumber(ParameterValues(13)) & _
        "," & PaymentSqlNumber(ParameterValues(14)) & _
        "," & PaymentSqlNumber(ParameterValues(15)) & _
        "," & PaymentSqlNumber(ParameterValues(16)) & _
        "," & PaymentSqlNumber(ParameterValues(17)) & _
        "," & PaymentSqlNumber(ParameterValues(18)) & _
        ")")

        ' PaymentType 1 passes PaymentDetails to UseTendersCheck, in both the insert and the
        ' update paths.
        If ParameterValues(13) = 1 Then
            UseTendersCheck(ParameterValues(14))
        End If

        ' The new row's ID is found again by matching the inserted donor, campaign, value,
        ' currency, users and pledge. ORDER BY ID with the last row taken picks the highest
        ' matching ID; for example, if IDs 40 and 57 both match, 57 is used.
        Dim strSQL As String = "SELECT * FROM Payments " & _
                "WHERE DonorID = " & PaymentSqlNumber(ParameterValues(0)) & _
                " AND CmpID = " & PaymentSqlNumber(ParameterValues(1)) & _
                " AND [Value] = " & PaymentSqlNumber(ParameterValues(3)) & _
                " AND CurrencyID = " & PaymentSqlNumber(ParameterValues(4)) & _
                " AND AddUser = " & PaymentSqlNumber(ParameterValues(10)) & _
                " AND ModifyUser = " & PaymentSqlNumber(ParameterValues(12)) & _
                " AND PledgeID = " & PaymentSqlNumber(ParameterValues(5)) & _
                " ORDER BY ID"

        Dim ds As New DataSet
        ds = QuerryDatabase(strSQL, "Payment")
        If ds.Tables("Payment").Rows.Count > 0 Then
            Dim idPayment As Short = ds.Tables("Payment").Rows(ds.Tables("Payment").Rows.Count - 1)("ID")
            ' TYSend 1 records a thank-you mail for the new payment, dated with the payment date.
            If (ParameterValues(6) = 1) Then
                InsertMail(idPayment, 0, ParameterValues(2), "", "", "")
            End If
            ' A nonzero pledge is renewed, any pledge already pointing at this payment ID is
            ' unlinked, and then the given pledge is linked and set to Status 3.
            If (ParameterValues(5) <> 0) Then
                UpdatePledgeRenew(ParameterValues(5))
                ExecuteCommand("UPDATE [Pledges] SET idPayment = 0 WHERE idPayment = " & idPayment)
                ExecuteCommand("UPDATE [Pledges] SET idPayment = " & idPayment & ", Status = 3 WHERE PledgeID = " & PaymentSqlNumber(ParameterValues(5)))
            End If
            Return True
        End If
        ' When the lookup finds no row, Exit Function returns the Boolean default False, even
        ' though the insert already ran.
        Exit Function
bye:
        Return False
    End Function

    ''' <summary>
    ''' Takes the same nineteen parameters in the same order as InsertDonation, with the payment ID
    ''' passed separately. Nothing in this method rolls back statements that already ran, so an
    ''' error partway returns False with the earlier updates applied.
    ''' </summary>
    Public Function UpdateDonation(ByVal PaymentID As Short, ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo bye

        ' The pledge link is moved to the new PledgeID before the payment row is rewritten; the
        ' branch after the update sets the final link and status.
        ExecuteCommand("UPDATE [Pledges] SET idPayment = 0 WHERE idPayment = " & PaymentID)
        ExecuteCommand("UPDATE [Pledges] SET idPayment = " & PaymentID & " WHERE PledgeID = " & PaymentSqlNumber(ParameterValues(5)))

        ExecuteCommand("UPDATE [Payments] SET " & _
        "DonorID = " & PaymentSqlNumber(ParameterValues(0)) & _
        ", CmpID= " & PaymentSqlNumber(ParameterValues(1)) & _
        ", [aDate] = '" & PaymentSqlText(ParameterValues(2)) & "'" & _
        ", [Value] = " & PaymentSqlNumber(ParameterValues(3)) & _
        ", CurrencyID = " & PaymentSqlNumber(ParameterValues(4)) & _
        ", [PledgeID] = " & PaymentSqlNumber(ParameterValues(5)) & _
        ", TYSend = " & PaymentSqlNumber(ParameterValues(6)) & _
        ", TYID = " & PaymentSqlNumber(ParameterValues(7)) & _
        ", [Status] = " & PaymentSqlNumber(ParameterValues(8)) & _
        ", AddDate = '" & PaymentSqlText(ParameterValues(9)) & "'" & _
        ", AddUser = " & PaymentSqlNumber(ParameterValues(10)) & _
        ", ModifyDate = '" & PaymentSqlText(ParameterValues(11)) & "'" & _
        ", ModifyUser = " & PaymentSqlNumber(ParameterValues(12)) & _
        ", PaymentType = " & PaymentSqlNumber(ParameterValues(13)) & _
        ", PaymentDetails = " & PaymentSqlNumber(ParameterValues(14)) & _
        ", AccountID = " & PaymentSqlNumber(ParameterValues(15)) & _
        ", OrganizationID = " & PaymentSqlNumber(ParameterValues(16)) & _
        ", BatchID = " & PaymentSqlNumber(ParameterValues(17)) & _
        ", idJournal = " & PaymentSqlNumber(ParameterValues(18)) & _
        " WHERE (ID = " & PaymentID & ")")

        If ParameterValues(13) = 1 Then
            UseTendersCheck(ParameterValues(14))
        End If

        If (ParameterValues(5) <> 0) Then
            UpdatePledgeRenew(ParameterValues(5))
            ExecuteCommand("UPDATE [Pledges] SET idPayment = 0 WHERE idPayment = " & PaymentID)
            ExecuteCommand("UPDATE [Pledges] SET idPayment = " & PaymentID & ", Status = 3 WHERE PledgeID = " & PaymentSqlNumber(ParameterValues(5)))
        Else
            ExecuteCommand("UPDATE [Pledges] SET idPayment = 0 WHERE idPayment = " & PaymentID)
        End If

        ' The mail record is always deleted and then recreated only when TYSend is 1, so switching
        ' thank-you off removes it.
        DeleteMail(PaymentID, 0)
        If ParameterValues(6) = 1 Then
            InsertMail(PaymentID, 0, ParameterValues(2), "", "", "")
        End If

        Return True
bye:
        Return False
    End Function

    ''' <summary>
    ''' Replaces the caller's DataSet with one row that joins the payment to its campaign, currency
    ''' and donor. Users is joined twice so that both the adding user's and the modifying user's
    ''' names come back. The function returns True even when no row matches.
    ''' </summary>
    Public Function GetDonationInfo(ByRef ds As DataSet, ByVal PaymentID As Short) As Boolean
        On Error GoTo bye

        Dim strSQl As String = "SELECT Users.Username, Users_1.Username, Payments.*, Cmp.CmpName, Currency.CurrencyName, Donors.* " & _
            "FROM Users, Users as Users_1, Payments, Cmp, Currency, Donors " & _
            "WHERE Payments.CmpID = Cmp.CmpID " & _
            "AND Payments.CurrencyID = Currency.CurrencyID " & _
            "AND Payments.DonorID = Donors.DonorID " & _
            "AND Payments.AddUser = Users.UserID " & _
            "AND Payments.ModifyUser = Users_1.UserID " & _
            "AND ID = " & PaymentID

        ds = QuerryDatabase(strSQl, "Payment")
        Return True
bye:
        Return False
    End Function

    ''' <summary>
    ''' The sum is kept in a Decimal, so cents and large totals stay as they are. On a database
    ''' error the function returns 0, the same result as a donor with no gifts in that currency.
    ''' </summary>
    Public Function TotalDonationsByCurrency(ByVal idDonor As Short, ByVal idCurrency As Short) As Decimal
        ' Any database or conversion error jumps to bye.
        On Error GoTo bye
        Dim ds As New DataSet
        Dim strSQL As String = "SELECT * FROM [Payments] " & _
            "WHERE DonorID = " & idDonor & _
            " AND CurrencyID = " & idCurrency
        ds = QuerryDatabase(strSQL, "Payment")
        Dim total As Decimal = 0

        For i As Short = 0 To ds.Tables("Payment").Rows.Count - 1
            ' Each value is added through a late-bound conversion to Decimal; a NULL value raises
            ' an error and the function returns 0 through bye.
            total += ds.Tables("Payment").Rows(i)("value")
        Next

        Return total

bye:
        Return 0
    End Function

#End Region

End Module
End Namespace
