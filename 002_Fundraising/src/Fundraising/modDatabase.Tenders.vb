Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Imports System.IO.Path
Imports Microsoft.Office.Interop

Namespace fundraising
Partial Public Module modDatabase

#Region "Slipts"

    ''' <summary>
    ''' Converts to Decimal and writes it with the invariant culture, so the decimal separator is
    ''' always a period whatever the machine's locale. A Decimal 12.5 is written as 12.5 even where
    ''' the locale would print 12,5. Nothing converts to 0. A value that cannot convert raises an
    ''' error, which the calling functions turn into False.
    ''' </summary>
    Private Function SqlNumber(ByVal value As Object) As String
        Return Convert.ToDecimal(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Lists the donor's active cards in a combo box behind two fixed entries, "-" at index 0 and
    ''' "New" at index 1. Card row i therefore sits at combo index i + 2, while its id is stored in
    ''' iTCC(i). The caller must pass an array at least as long as the number of cards, because it
    ''' is filled here but never resized.
    ''' </summary>
    Public Sub GetListOfTendersCCDrop(ByRef cb As System.Windows.Forms.ComboBox, ByVal DonorID As Short, ByRef iTCC() As Short, Optional ByVal SelectedID As Short = -1)
        Dim SQL As String
        Dim ds As DataSet

        SQL = "SELECT * " & _
            "FROM [Tenders_CC] " & _
            "WHERE idDonor = " & DonorID & " AND Active = 1"

        cb.BeginUpdate()
        Try

            ds = New DataSet()
            ds = QuerryDatabase(SQL, "TCC")
            cb.Items.Clear()
            cb.Items.Add("-")
            cb.Items.Add("New")

            Dim i As Short

            For i = 0 To ds.Tables("TCC").Rows.Count - 1
                cb.Items.Add(ds.Tables("TCC").Rows(i).Item("no"))
                iTCC(i) = ds.Tables("TCC").Rows(i).Item("id")

                ' Selection is made by setting the visible text to the matching card number. With
                ' SelectedID -1, the text is forced to "-" after the loop.
                If SelectedID = iTCC(i) Then
                    cb.Text = ds.Tables("TCC").Rows(i).Item("no")
                End If

            Next

            If SelectedID = -1 Then cb.Text = "-"
            ds.Dispose()
            cb.EndUpdate()
        Catch ex As Exception 'If an error then
            cb.EndUpdate()
            ' Besides calling dbError, a failure here shows a message with the connection string,
            ' the query and the exception, which the list-view loaders do not do.
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                "   connection: " & ConnexString() & vbNewLine & vbNewLine & _
                "            query: " & SQL & vbNewLine & vbNewLine & vbNewLine & _
                ex.ToString)
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' Value order is 0 idDonor, 1 name, 2 no, 3 expDate, 4 cvv, 5 cType, 6 billingAddress, 7
    ''' Active. Numeric slots pass through SqlNumber and text slots through SqlText. A non-numeric
    ''' value in a numeric slot fails the whole insert with False.
    ''' </summary>
    Public Function InsertTendersCC(ByVal ParamArray ParameterValues() As Object) As Boolean
        Dim SQL As String
        On Error GoTo Err_

        SQL = "INSERT INTO [Tenders_CC] (idDonor, [name], [no], expDate, [cvv], cType, " & _
            "billingAddress, Active) " & _
        "VALUES (" & SqlNumber(ParameterValues(0)) & ",'" & _
                SqlText(ParameterValues(1)) & "','" & _
                SqlText(ParameterValues(2)) & "','" & _
                SqlText(ParameterValues(3)) & "','" & _
                SqlText(ParameterValues(4)) & "'," & _
                SqlNumber(ParameterValues(5)) & ",'" & _
                SqlText(ParameterValues(6)) & "'," & _
                SqlNumber(ParameterValues(7)) & ")"
        ExecuteCommand(SQL)
        Return Not cmdFailed

Err_:
        Return False
    End Function

    ''' <summary>
    ''' Slots 1 to 7 match InsertTendersCC, but slot 0 is the card's id used in WHERE instead of the
    ''' donor, so the owning donor is never changed here.
    ''' </summary>
    Public Function UpdateTendersCC(ByVal ParamArray ParameterValues() As Object) As Boolean
        Dim SQL As String
        On Error GoTo Err_

        SQL = "UPDATE [Tenders_CC] SET " & _
                "[name] = '" & SqlText(ParameterValues(1)) & "', " & _
                    "[no] = '" & SqlText(ParameterValues(2)) & "', " & _
                    "expDate = '" & SqlText(ParameterValues(3)) & "', " & _
                    "cvv = '" & SqlText(ParameterValues(4)) & "', " & _
                    "cType = " & SqlNumber(ParameterValues(5)) & ", " & _
                    "billingAddress = '" & SqlText(ParameterValues(6)) & "', " & _
                    "Active = " & SqlNumber(ParameterValues(7)) & " " & _
                "WHERE (id = " & SqlNumber(ParameterValues(0)) & ")"
        ExecuteCommand(SQL)
        Return Not cmdFailed

Err_:
        Return False
    End Function

    ''' <summary>
    ''' Nothing is removed; only the given Active value is written. The row stays, and passing 1
    ''' brings the card back into the active lists.
    ''' </summary>
    Public Function DeleteTendersCC(ByVal ID As Short, ByVal Active As Short) As Boolean
        On Error GoTo Err_
        ExecuteCommand("UPDATE [Tenders_CC] SET " & _
                "Active = " & Active & " " & _
            "WHERE (id = " & ID & ")")
        Return Not cmdFailed

Err_:
        Return False
    End Function

    ''' <summary>
    ''' True only means the query ran; an unknown id yields an empty table.
    ''' </summary>
    Public Function GetTendersCCInfo(ByRef ds As DataSet, ByVal ID As Short) As Boolean
        Dim SQL As String
        On Error GoTo Err_
        SQL = "SELECT * FROM [Tenders_CC] " & _
            "WHERE id = " & ID
        ds = QuerryDatabase(SQL, "TCC")
        Return True

Err_:
        Return False
    End Function

    ''' <summary>
    ''' Looks the number up across every donor and both Active states. Unlike the neighbouring
    ''' functions, an error is rethrown through Err.GetException instead of becoming a return value,
    ''' so callers must handle exceptions.
    ''' </summary>
    Public Function TendersCCExists(ByVal no As String) As Boolean
        Dim SQL As String

        Dim ds As DataSet

        On Error GoTo Err_

        ds = New DataSet()

        SQL = "SELECT * FROM [Tenders_CC] WHERE no = '" & SqlText(no) & "'"
        ds = QuerryDatabase(SQL, "TCC")

        If ds.Tables("TCC").Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If

Err_:
        Throw Err.GetException()
    End Function

    ''' <summary>
    ''' Returns the id of the first row with that number, or 0 when none matches or an error occurs.
    ''' </summary>
    Public Function TendersCCId(ByVal no As String) As Short
        Dim SQL As String

        Dim ds As DataSet

        On Error GoTo Err_

        ds = New DataSet()
        SQL = "SELECT * FROM [Tenders_CC] WHERE no = '" & SqlText(no) & "'"
        ds = QuerryDatabase(SQL, "TCC")

        If ds.Tables("TCC").Rows.Count > 0 Then
            Return ds.Tables("TCC").Rows(0).Item("id")
        Else
            Return 0
        End If

Err_:
        Return 0
    End Function

    ''' <summary>
    ''' Each check is joined with its currency to show the currency name, so a check whose currency
    ''' row is missing is not listed. A used value of 0 shows No and any other value shows Yes. Tag
    ''' and SelectID work as in the card list.
    ''' </summary>
    Public Sub GetListOfTendersChecks(ByRef lv As System.Windows.Forms.ListView, ByVal DonorID As Short, ByVal Active As Short, Optional ByVal SelectID As Short = -1)
        Dim SQL As String
        Dim ds As DataSet
        Dim li As ListViewItem
        Dim i As Short

        lv.BeginUpdate()
        Try
            ds = New DataSet()
            ' Qualifying Active ties the filter to Tenders_Checks rather than to the joined
            ' Currency table.
            SQL = "SELECT * FROM Tenders_Checks, Currency WHERE idCurrency = CurrencyID AND idDonor = " & DonorID & " AND Tenders_Checks.Active = " & Active
            ds = QuerryDatabase(SQL, "TChecks")

            lv.Items.Clear()


            For i = 0 To ds.Tables("TChecks").Rows.Count - 1
                li = lv.Items.Add(ds.Tables("TChecks").Rows(i).Item("name"))
                li.SubItems.Add(ds.Tables("TChecks").Rows(i).Item("number"))
                li.SubItems.Add(ds.Tables("TChecks").Rows(i).Item("value"))
                li.SubItems.Add(ds.Tables("TChecks").Rows(i).Item("CurrencyName"))

                li.SubItems.Add(Format(CDate(ds.Tables("TChecks").Rows(i).Item("aDate")), DateFormat))
                If ds.Tables("TChecks").Rows(i).Item("used") = 0 Then
                    li.SubItems.Add("No")
                Else
                    li.SubItems.Add("Yes")
                End If

                li.Tag = ds.Tables("TChecks").Rows(i).Item("id")
                If SelectID = li.Tag Then li.Selected = True
            Next i

            lv.Select()
            ds.Dispose()
            lv.EndUpdate()
        Catch ex As Exception
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same combo layout as the card version: "-" and "New" come first, check row i sits
    ''' at index i + 2, and its id goes into iTChecks(i). Used checks stay listed but carry a " -
    ''' Used" suffix. The text set for the selection includes that suffix, so it matches the item
    ''' added.
    ''' </summary>
    Public Sub GetListOfTendersChecksDrop(ByRef cb As System.Windows.Forms.ComboBox, ByVal DonorID As Short, ByRef iTChecks() As Short, Optional ByVal SelectedID As Short = -1)
        Dim SQL As String
        Dim ds As DataSet
        Dim Used As String
        Dim i As Short


        SQL = "SELECT * FROM [Tenders_Checks] WHERE idDonor = " & DonorID & " AND Active = 1"

        cb.BeginUpdate()
        Try

            ds = New DataSet()
            ds = QuerryDatabase(SQL, "TChecks")
            cb.Items.Clear()
            cb.Items.Add("-")
            cb.Items.Add("New")

            For i = 0 To ds.Tables("TChecks").Rows.Count - 1

                ' Only a Used value of exactly 1 gets the suffix, whereas the list view treats any
                ' nonzero value as used.
                If ds.Tables("TChecks").Rows(i).Item("used") = 1 Then
                    Used = " - Used"
                Else
                    Used = ""
                End If

                cb.Items.Add(ds.Tables("TChecks").Rows(i).Item("number") & Used)
                iTChecks(i) = ds.Tables("TChecks").Rows(i).Item("id")

                If SelectedID = iTChecks(i) Then
                    cb.Text = ds.Tables("TChecks").Rows(i).Item("number") & Used
                End If

            Next

            If SelectedID = -1 Then cb.Text = "-"

            ds.Dispose()
            cb.EndUpdate()
        Catch ex As Exception
            cb.EndUpdate()
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                "   connection: " & ConnexString() & vbNewLine & vbNewLine & _
                "            query: " & SQL & vbNewLine & vbNewLine & vbNewLine & _
                ex.ToString)
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' Value order is 0 idDonor, 1 name, 2 number, 3 aDate, 4 value, 5 idCurrency, 6 Used, 7
    ''' billingAddress, 8 Active. The amount goes through SqlNumber, so it always reaches SQL with a
    ''' period separator.
    ''' </summary>
    Public Function InsertTendersCheck(ByVal ParamArray ParameterValues() As Object) As Boolean
        Dim SQL As String
        On Error GoTo Err_
        'fieldlist
        SQL = "INSERT INTO [Tenders_Checks] (idDonor, [name], [number], aDate, [value], idCurrency, " & _
        "Used, billingAddress, Active) " & _
        "VALUES (" & SqlNumber(ParameterValues(0)) & ",'" & _
                SqlText(ParameterValues(1)) & "','" & _
                SqlText(ParameterValues(2)) & "','" & _
                SqlText(ParameterValues(3)) & "'," & _
                SqlNumber(ParameterValues(4)) & "," & _
                SqlNumber(ParameterValues(5)) & "," & _
                SqlNumber(ParameterValues(6)) & ",'" & _
                SqlText(ParameterValues(7)) & "'," & _
                SqlNumber(ParameterValues(8)) & ")"
        ExecuteCommand(SQL)
        Return Not cmdFailed

Err_:
        Return False
    End Function

    ''' <summary>
    ''' Slots 1 to 8 match InsertTendersCheck, but slot 0 is the check's id for WHERE, so idDonor is
    ''' left unchanged.
    ''' </summary>
    Public Function UpdateTendersCheck(ByVal ParamArray ParameterValues() As Object) As Boolean
        Dim SQL As String
        On Error GoTo Err_

        SQL = "UPDATE [Tenders_Checks] SET " & _
                      "[name] = '" & SqlText(ParameterValues(1)) & "', " & _
                    "[number] = '" & SqlText(ParameterValues(2)) & "', " & _
                    "aDate = '" & SqlText(ParameterValues(3)) & "', " & _
                    "[value] = " & SqlNumber(ParameterValues(4)) & ", " & _
                    "idCurrency = " & SqlNumber(ParameterValues(5)) & ", " & _
                    "Used = " & SqlNumber(ParameterValues(6)) & ", " & _
                    "billingAddress = '" & SqlText(ParameterValues(7)) & "', " & _
                    "Active = " & SqlNumber(ParameterValues(8)) & " " & _
                "WHERE (id = " & SqlNumber(ParameterValues(0)) & ")"
        ExecuteCommand(SQL)
        Return Not cmdFailed

Err_:
        Return False
    End Function

    ''' <summary>
    ''' Like DeleteTendersCC, this only changes Active and keeps the row.
    ''' </summary>
    Public Function DeleteTendersCheck(ByVal ID As Short, ByVal Active As Short) As Boolean
        On Error GoTo Err_
        ExecuteCommand("UPDATE [Tenders_Checks] SET " & _
                "Active = " & Active & " " & _
            "WHERE (id = " & ID & ")")
        Return Not cmdFailed

Err_:
        Return False
    End Function

    ''' <summary>
    ''' Sets Used to 1 and nothing else; in this module, only UpdateTendersCheck can set it back.
    ''' </summary>
    Public Function UseTendersCheck(ByVal ID As Short) As Boolean
        On Error GoTo Err_
        ExecuteCommand("UPDATE [Tenders_Checks] SET " & _
                "Used = 1 " & _
            "WHERE (id = " & ID & ")")
        Return Not cmdFailed

Err_:
        Return False
    End Function

    Public Function GetTendersCheckInfo(ByRef ds As DataSet, ByVal ID As Short) As Boolean
        Dim SQL As String
        On Error GoTo Err_
        SQL = "SELECT * FROM [Tenders_Checks] " & _
            "WHERE id = " & ID
        ds = QuerryDatabase(SQL, "TChecks")
        Return True

Err_:
        Return False
    End Function

    ''' <summary>
    ''' Follows the same rules as TendersCCExists: it matches across all donors and Active states,
    ''' and errors are rethrown.
    ''' </summary>
    Public Function TendersCheckExists(ByVal number As String) As Boolean
        Dim SQL As String

        Dim ds As DataSet

        On Error GoTo Err_

        ds = New DataSet()
        SQL = "SELECT * FROM [Tenders_Checks] WHERE number = '" & SqlText(number) & "'"
        ds = QuerryDatabase(SQL, "TChecks")

        If ds.Tables("TChecks").Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If

Err_:
        Throw Err.GetException()
    End Function

    ''' <summary>
    ''' Returns the first matching id, or 0 when there is no match or an error occurs.
    ''' </summary>
    Public Function TendersCheckId(ByVal number As String) As Short
        Dim SQL As String

        Dim ds As DataSet

        On Error GoTo Err_

        ds = New DataSet()
        SQL = "SELECT * FROM [Tenders_Checks] WHERE number = '" & SqlText(number) & "'"
        ds = QuerryDatabase(SQL, "TChecks")

        If ds.Tables("TChecks").Rows.Count > 0 Then
            Return ds.Tables("TChecks").Rows(0).Item("id")
        Else
            Return 0
        End If

Err_:
        Return 0
    End Function

    ''' <summary>
    ''' Each communication is joined to the user who added it and to its campaign, so an entry whose
    ''' user or campaign row is missing is dropped. Columns are date, type label, user name,
    ''' campaign name and response, with the record id in Tag.
    ''' </summary>
    Public Sub GetListOfCommunications(ByRef lv As System.Windows.Forms.ListView, ByVal DonorID As Short, Optional ByVal SelectID As Short = -1)
        Dim SQL As String
        Dim ds As DataSet
        Dim li As ListViewItem
        Dim i As Short

        lv.BeginUpdate()
        Try
            ds = New DataSet()
            SQL = "SELECT Donors_Communications.*, Users.Username, Cmp.CmpName FROM Donors_Communications, Users, Cmp WHERE idCampaign = CmpID AND  AddUser = UserID AND idDonor =" & DonorID
            ds = QuerryDatabase(SQL, "Comm")

            lv.Items.Clear()


            For i = 0 To ds.Tables("Comm").Rows.Count - 1
                li = lv.Items.Add(Format(CDate(ds.Tables("Comm").Rows(i).Item("aDate")), DateFormat))
                li.SubItems.Add(GetCommunicationsType(ds.Tables("Comm").Rows(i).Item("aType")))
                li.SubItems.Add(ds.Tables("Comm").Rows(i).Item("Username"))
                li.SubItems.Add(ds.Tables("Comm").Rows(i).Item("CmpName"))
                ' A null Response still adds an empty subitem, so every row has the same number of
                ' columns.
                If Not IsDBNull(ds.Tables("Comm").Rows(i).Item("Response")) Then li.SubItems.Add(ds.Tables("Comm").Rows(i).Item("Response")) Else li.SubItems.Add("")
                li.Tag = ds.Tables("Comm").Rows(i).Item("id")
                If SelectID = li.Tag Then li.Selected = True
            Next i

            lv.Select()
            ds.Dispose()
            lv.EndUpdate()
        Catch ex As Exception
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' Codes 0, 1 and 2 map to mail, e-mail and phone, and any other value shows as Other.
    ''' </summary>
    Public Function GetCommunicationsType(ByVal type As Short) As String
        Select Case type
            Case Is = 0
                Return "Mail"
            Case Is = 1
                Return "E-mail"
            Case Is = 2
                Return "Phone"
            Case Else
                Return "Other"
        End Select
    End Function

    ''' <summary>
    ''' Value order is 0 idDonor, 1 aDate, 2 aType, 3 idCampaign, 4 Response, 5 AddUser, 6 AddDate,
    ''' 7 ModifyUser, 8 ModifyDate. User ids and codes go through SqlNumber, while both dates and
    ''' the response are quoted text.
    ''' </summary>
    Public Function InsertCommunications(ByVal ParamArray ParameterValues() As Object) As Boolean
        Dim SQL As String
        On Error GoTo Err_
        'fieldlist
        SQL = "INSERT INTO [Donors_Communications] (idDonor, [aDate], [aType], idCampaign, " & _
                "Response, AddUser, AddDate, ModifyUser, ModifyDate) " & _
        "VALUES (" & SqlNumber(ParameterValues(0)) & ",'" & _
                SqlText(ParameterValues(1)) & "'," & _
                SqlNumber(ParameterValues(2)) & "," & _
                SqlNumber(ParameterValues(3)) & ",'" & _
                SqlText(ParameterValues(4)) & "'," & _
                SqlNumber(ParameterValues(5)) & ",'" & _
                SqlText(ParameterValues(6)) & "'," & _
                SqlNumber(ParameterValues(7)) & ",'" & _
                SqlText(ParameterValues(8)) & "')"
        ExecuteCommand(SQL)
        Return Not cmdFailed

Err_:
        Return False
    End Function

#End Region 'Slip

End Module 'Functions

End Namespace
