Option Strict Off
Option Explicit On

Namespace fundraising
Partial Public Module modDatabase

    ''' <summary>
    ''' Rows whose Active equals ShowDeleted are listed. The Tag of each row carries OrgID, and the
    ''' second column shows cOrgID.
    ''' </summary>
    Public Sub GetListOfOrganizations(ByRef lv As ListView, ByVal ShowDeleted As Short, Optional ByVal SelectID As Short = -1)
        'Purpose:   Retrives a list of Organizations and populate a listview
        'Accepts:   lv - Listview
        '           ShowDeleted - Active value to list (1 = active, 0 = deleted)
        '           SelectID - Selects item when screen loads (Optional)
        'Returns:   n/a
        'Modified:  05/24/2005 - Changed to List of Organizations
        '           07/03/2005 - Aded Selection option
        'Notes:     n/a

        Dim ds As DataSet
        Dim i As Short
        Dim lvRow As ListViewItem
        Dim strQuerry As String

        lv.BeginUpdate()
        Try

            ds = New DataSet

            ' ShowDeleted is placed as a bare number: 1 lists active rows and 0 lists deleted
            ' ones.
            strQuerry = "SELECT * FROM [Organizations] WHERE Active = " & ShowDeleted

            ds = QuerryDatabase(strQuerry, "Org")

            With lv
                .Items.Clear()
            End With

            For i = 0 To ds.Tables("Org").Rows.Count - 1
                lvRow = lv.Items.Add(ds.Tables("Org").Rows(i)("OrgName"))
                ' A null cOrgID still adds an empty subitem, so every row has the same number of
                ' columns.
                If IsDBNull(ds.Tables("Org").Rows(i)("cOrgID")) = False Then
                    lvRow.SubItems.Add(ds.Tables("Org").Rows(i)("cOrgID"))
                Else
                    lvRow.SubItems.Add("")
                End If
                lvRow.Tag = ds.Tables("Org").Rows(i)("OrgID")
                ' Tag holds the ID as an Object. This comparison with a Short relies on Option
                ' Strict Off converting it at run time.
                If SelectID = lvRow.Tag Then lvRow.Selected = True
            Next i

            ' Focusing the list lets the preselected row show highlighted. A ListView hides its
            ' selection when it is not focused unless HideSelection is off.
            lv.Select()
            ds.Dispose()
            lv.EndUpdate()

        Catch ex As Exception
            lv.EndUpdate()
            dbError()
        End Try

    End Sub

    ''' <summary>
    ''' Only active organizations are listed. iOrg is filled in step with the combo items, so it
    ''' must be sized by the caller.
    ''' </summary>
    Public Sub GetListOfOrganizationsDrop(ByRef cb As ComboBox, ByRef iOrg() As Short, Optional ByVal SelectedID As Short = -1)
        'Purpose:   Retrives list of Active Organizations
        'Accepts:   cb - Combobox controll
        '           iOrg() - Array of id for organizations
        '           Optional SelectedID value for pre selecteing someone in ComboBox 
        'Returns:   values in combo box and array 
        'Modified:  04/05/2005 - added Client ID
        'Notes:     n/a

        Dim ds As New DataSet
        Dim i As Short
        Dim strQuerry As String

        strQuerry = "SELECT * FROM [Organizations] WHERE Active = 1"

        cb.BeginUpdate()
        Try

            With cb
                .Items.Clear()
            End With

            ds = QuerryDatabase(strQuerry, "Org")

            For i = 0 To ds.Tables("Org").Rows.Count - 1
                cb.Items.Add(ds.Tables("Org").Rows(i)("OrgName"))
                ' iOrg(i) is the id of combo item i. The array must have at least Rows.Count
                ' elements, and an ID above the Short range raises an overflow that goes to the
                ' general handler.
                iOrg(i) = ds.Tables("Org").Rows(i)("OrgID")
                If SelectedID = iOrg(i) Then cb.Text = ds.Tables("Org").Rows(i)("OrgName")
            Next

            ' With the default -1 the first item is shown. Any other ID that matches no row leaves
            ' no item picked.
            If SelectedID = -1 And cb.Items.Count > 0 Then cb.Text = cb.Items.Item(0)

            ds.Dispose()
            cb.EndUpdate()

        Catch ex As IndexOutOfRangeException
            ' The items added before the array ran out stay in the list, and EndUpdate still runs
            ' so the combo box redraws.
            ds.Dispose()
            cb.EndUpdate()
            'do nothing cos the above error occures if Array doesn't have enough elemsnts
        Catch ex As Exception
            cb.EndUpdate()
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                            "   connection: " & ConnexString & vbCrLf & vbCrLf & _
                            "            query: " & strQuerry & vbCrLf & vbCrLf & vbCrLf & ex.ToString)
            dbError()
        End Try

    End Sub

    ''' <summary>
    ''' This is the same as GetListOfOrganizationsDrop, with a leading "-" entry (id 0) used for no
    ''' organization.
    ''' </summary>
    Public Sub GetListOfOrganizationsDropBatch(ByRef cb As ComboBox, ByRef iOrg() As Short, Optional ByVal SelectedID As Short = -1)
        'Purpose:   Retrives list of Active Organizations
        'Accepts:   cb - Combobox controll
        '           iOrg() - Array of id for organizations
        '           Optional SelectedID value for pre selecteing someone in ComboBox 
        'Returns:   values in combo box and array 
        'Modified:  09/18/2005 - added Batch mode (no stup by default) setting accounts alws visible in default setting
        'Notes:     n/a

        Dim ds As New DataSet
        Dim i As Short
        Dim strQuerry As String

        strQuerry = "SELECT * FROM [Organizations] WHERE Active = 1"

        cb.BeginUpdate()
        Try

            With cb
                .Items.Clear()
                .Items.Add("-")
            End With
            ' Slot 0 holds id 0 for the "-" entry, so a caller reading the id at SelectedIndex
            ' gets 0 when nothing is chosen.
            iOrg(0) = 0

            ds = QuerryDatabase(strQuerry, "Org")

            For i = 0 To ds.Tables("Org").Rows.Count - 1
                cb.Items.Add(ds.Tables("Org").Rows(i)("OrgName"))
                ' Slot 0 belongs to the "-" entry, so row i goes to slot i + 1 and the array index
                ' always equals the combo item index. The array needs at least Rows.Count + 1
                ' elements.
                iOrg(i + 1) = ds.Tables("Org").Rows(i)("OrgID")
                If SelectedID = iOrg(i + 1) Then cb.Text = ds.Tables("Org").Rows(i)("OrgName")
            Next

            ' Less than 1 covers both the default -1 and an explicit 0, and either one shows "-".
            If SelectedID < 1 Then cb.Text = cb.Items.Item(0) 'set deault value

            ds.Dispose()
            cb.EndUpdate()

        Catch ex As IndexOutOfRangeException
            ds.Dispose()
            cb.EndUpdate()
            'do nothing cos the above error cccures if Array doesnst have enough elemsnts
        Catch ex As Exception
            cb.EndUpdate()
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                            "   connection: " & ConnexString & vbCrLf & vbCrLf & _
                            "            query: " & strQuerry & vbCrLf & vbCrLf & vbCrLf & ex.ToString)
            dbError()
        End Try

    End Sub

    Public Function InsertOrganization(ByVal ParamArray ParameterValues() As Object) As Boolean
        'Purpose:   Insert New Organizations
        'Accepts:   ParameterValues() 
        'Returns:   true or false 
        'Modified:  01/29/2005
        'Notes:     n/a

        On Error GoTo ErrHandler

        ' ParameterValues must come in column order, 0 to 12. Values 0 to 11 are quoted as text.
        ' Value 12 (Active) is placed unquoted, so it must be numeric. An empty or non-numeric
        ' value breaks the statement and the function returns False.
        ExecuteCommand("INSERT INTO [Organizations] (OrgName, OrgDetails, OrgAddress1, OrgAddress2, " & _
                                                    "OrgCity, OrgState, OrgZip, OrgCountry, OrgPhone, " & _
                                                    "OrgFax, OrgEmail, cOrgID, Active) " & _
                       "VALUES ('" & EscapeSqlText(ParameterValues(0)) & _
                       "','" & EscapeSqlText(ParameterValues(1)) & _
                       "','" & EscapeSqlText(ParameterValues(2)) & _
                       "','" & EscapeSqlText(ParameterValues(3)) & _
                       "','" & EscapeSqlText(ParameterValues(4)) & _
                       "','" & EscapeSqlText(ParameterValues(5)) & _
                       "','" & EscapeSqlText(ParameterValues(6)) & _
                       "','" & EscapeSqlText(ParameterValues(7)) & _
                       "','" & EscapeSqlText(ParameterValues(8)) & _
                       "','" & EscapeSqlText(ParameterValues(9)) & _
                       "','" & EscapeSqlText(ParameterValues(10)) & _
                       "','" & EscapeSqlText(ParameterValues(11)) & _
                       "'," & ParameterValues(12) & _
                       ")")

        ' The return comes before the label, so a successful insert never reaches the handler. Any
        ' error raised on the way, including one from ExecuteCommand, ends in False.
        Return True

ErrHandler:
        Return False

    End Function

    Public Function UpdateOrganization(ByVal OrgID As Short, ByVal ParamArray ParameterValues() As Object) As Boolean
        'Purpose:   Update Exsting Organization
        'Accepts:   ParameterValues() 
        'Returns:   true or false 
        'Modified:  01/05/2005
        'Notes:     n/a

        On Error GoTo ErrHandler

        ' This takes the same thirteen positions in the same order as InsertOrganization. The row
        ' to change is chosen only by OrgID, never by the values in the array.
        ExecuteCommand("UPDATE [Organizations] " & _
            "SET OrgName = '" & EscapeSqlText(ParameterValues(0)) & _
            "', OrgDetails = '" & EscapeSqlText(ParameterValues(1)) & _
            "', OrgAddress1 = '" & EscapeSqlText(ParameterValues(2)) & _
            "', OrgAddress2 = '" & EscapeSqlText(ParameterValues(3)) & _
            "', OrgCity = '" & EscapeSqlText(ParameterValues(4)) & _
            "', OrgState = '" & EscapeSqlText(ParameterValues(5)) & _
            "', OrgZip = '" & EscapeSqlText(ParameterValues(6)) & _
            "', OrgCountry = '" & EscapeSqlText(ParameterValues(7)) & _
            "', OrgPhone = '" & EscapeSqlText(ParameterValues(8)) & _
            "', OrgFax = '" & EscapeSqlText(ParameterValues(9)) & _
            "', OrgEmail = '" & EscapeSqlText(ParameterValues(10)) & _
            "', cOrgID = '" & EscapeSqlText(ParameterValues(11)) & _
            "', Active = " & ParameterValues(12) & _
            " WHERE (OrgID = " & OrgID & ")")
        Return Not cmdFailed

ErrHandler:
        Return False

    End Function

    Public Function GetOrganizationInfo(ByRef ds As DataSet, ByVal ID As Short) As Boolean
        'Purpose:   Retrive Specific Organization Information
        'Accepts:   ds as ByReference DS dataset
        '           ID as Short OrgID
        'Returns:   true or false
        'Modified:  04/09/2005 - ByRef to ByVal for ID. Return as TRUE or FALSE
        'Notes:     n/a

        On Error GoTo ErrHandler

        Dim strQuerry As String

        strQuerry = "SELECT * FROM [Organizations] WHERE OrgID = " & ID
        ' This returns True even when no row has this ID. Callers must check the row count of
        ' Tables("dg").
        ds = QuerryDatabase(strQuerry, "dg")

        Return True

ErrHandler:
        Return False

    End Function

    ''' <summary>
    ''' The Tag of each row carries AccTypeID, and the rows are filtered on AccTypeActive.
    ''' </summary>
    Public Sub GetListOfAccountTypes(ByRef lv As ListView, ByVal ShowDeleted As Short, Optional ByVal SelectID As Short = -1)
        'Purpose:   Retrives a list of account types and populate a listview
        'Accepts:   lv - Listview
        '           ShowDeleted - Active value to list (1 = active, 0 = deleted)
        '           SelectID - Selects item when screen loads (Optional)
        'Returns:   n/a
        'Modified:  05/05/2005 - Desig Change
        '           07/03/2005 - Aded Selection option
        'Notes:     n/a

        Dim ds As DataSet
        Dim i As Short
        Dim lvRow As ListViewItem
        Dim strQuerry As String

        lv.BeginUpdate()
        Try

            ds = New DataSet

            strQuerry = "SELECT * FROM [AccountTypes] WHERE AccTypeActive = " & ShowDeleted

            ds = QuerryDatabase(strQuerry, "dt")

            With lv
                .Items.Clear()
            End With

            For i = 0 To ds.Tables("dt").Rows.Count - 1
                lvRow = lv.Items.Add(ds.Tables("dt").Rows(i)("AccTypeName"))
                lvRow.Tag = ds.Tables("dt").Rows(i)("AccTypeID")
                If SelectID = lvRow.Tag Then lvRow.Selected = True
            Next i

            lv.Select()
            ds.Dispose()
            lv.EndUpdate()

        Catch ex As Exception
            lv.EndUpdate()
            dbError()
        End Try

    End Sub

    Public Sub GetListOfAccountTypesDrop(ByRef cb As ComboBox, ByRef iAccTypes() As Short, Optional ByVal SelectedID As Short = -1)
        'Purpose:   Retrives list of Active Account Types
        'Accepts:   cb - Combobox controll
        '           iAccTypes() - Array of id for Account Types
        '           Optional SelectedID value for pre selecteing someone in ComboBox 
        'Returns:   values in combo box and array 
        'Modified:  04/05/2005 - added vACCid
        'Notes:     n/a
        Dim strQuerry As String

        strQuerry = "SELECT * FROM [AccountTypes] WHERE AccTypeActive = 1"

        cb.BeginUpdate()
        Try
            Dim ds As New DataSet
            Dim i As Short

            ds = QuerryDatabase(strQuerry, "dt")

            cb.Items.Clear()

            For i = 0 To ds.Tables("dt").Rows.Count - 1
                cb.Items.Add(ds.Tables("dt").Rows(i)("AccTypeName"))
                iAccTypes(i) = ds.Tables("dt").Rows(i)("AccTypeID")
                If SelectedID = iAccTypes(i) Then cb.Text = ds.Tables("dt").Rows(i)("AccTypeName")
            Next

            If SelectedID = -1 And cb.Items.Count > 0 Then cb.Text = cb.Items.Item(0)

            ds.Dispose()
            cb.EndUpdate()

        Catch ex As Exception
            cb.EndUpdate()
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                            "   connection: " & ConnexString & vbCrLf & vbCrLf & _
                            "            query: " & strQuerry & vbCrLf & vbCrLf & vbCrLf & ex.ToString)
            dbError()
        End Try

    End Sub

    Public Function InsertAccountType(ByVal ParamArray ParameterValues() As Object) As Boolean
        'Purpose:   Insert New Account Type
        'Accepts:   ParameterValues() - Name (0), Active (1)
        'Returns:   true or false 
        'Modified:  05/05/2005 - Design Change
        'Notes:     n/a

        On Error GoTo ErrHandler

        ' Position 0 is the name, quoted and escaped. Position 1 is Active, unquoted, so it must
        ' be numeric.
        ExecuteCommand("INSERT INTO [AccountTypes] (AccTypeName, AccTypeActive) " & _
                            "VALUES ('" & _
                            EscapeSqlText(ParameterValues(0)) & _
                            "'," & ParameterValues(1) & _
                            ")")
        Return Not cmdFailed

ErrHandler:
        Return False

    End Function

    Public Function UpdateAccountType(ByVal id As Short, ByVal Name As String, ByVal Active As Short) As Boolean
        'Purpose:   Update Exsting Account Type
        'Accepts:   id as short
        '           Name as String
        '           Active as short
        'Returns:   true or false 
        'Modified:  05/05/2005 - Design Change
        'Notes:     n/a

        On Error GoTo ErrHandler

        ' The new name is escaped. Active and id are Shorts, so they can only add digits to the
        ' statement.
        ExecuteCommand("UPDATE [AccountTypes] " & _
            "SET [AccTypeName] = '" & EscapeSqlText(Name) & _
            "', AccTypeActive = " & Active & _
            " WHERE (AccTypeID = " & id & ")")
        Return Not cmdFailed

ErrHandler:
        Return False

    End Function

    Public Function GetAccountTypeInfo(ByRef ds As DataSet, ByVal ID As Short) As Boolean
        'Purpose:   Retrive Specific Account Type Information
        'Accepts:   ds as ByReference DS dataset
        '           ID as Short AccTypeID
        'Returns:   true or false
        'Modified:  04/09/2005 - ByRef to ByVal for ID. Return as TRUE or FALSE
        'Notes:     n/a

        On Error GoTo ErrHandler

        Dim strQuerry As String

        strQuerry = "SELECT * FROM [AccountTypes] WHERE AccTypeID = " & ID
        ' As with organizations, True does not mean a row was found. The result is in
        ' Tables("dt").
        ds = QuerryDatabase(strQuerry, "dt")

        Return True

ErrHandler:
        Return False

    End Function

    ''' <summary>
    ''' The Tag of each row carries AccID, and the second column shows the account type name.
    ''' </summary>
    Public Sub GetListOfAccounts(ByRef lv As ListView, ByVal ShowDeleted As Short, Optional ByVal SelectID As Short = -1)
        'Purpose:   Retrives a list of Accounts and populate a listview
        'Accepts:   lv - Listview
        '           ShowDeleted - Active value to list (1 = active, 0 = deleted)
        '           SelectID - Selects item when screen loads (Optional)
        'Returns:   n/a
        'Modified:  05/24/2005 - Changed to List of Accounts
        '           07/03/2005 - Aded Selection option
        'Notes:     n/a

        Dim ds As DataSet
        Dim i As Short
        Dim lvRow As ListViewItem
        Dim strQuerry As String

        lv.BeginUpdate()
        Try

            ds = New DataSet

            ' Active here is the Accounts column, because AccountTypes uses AccTypeActive, so only
            ' the account's own state filters the list. The inner JOIN leaves out accounts whose
            ' AccType has no matching AccTypeID.
            strQuerry = "SELECT * FROM Accounts JOIN AccountTypes ON AccType = AccTypeID " & _
                "WHERE Active = " & ShowDeleted

            ds = QuerryDatabase(strQuerry, "dt")

            With lv
                .Items.Clear()
            End With

            For i = 0 To ds.Tables("dt").Rows.Count - 1
                lvRow = lv.Items.Add(ds.Tables("dt").Rows(i)("AccountName"))
                lvRow.SubItems.Add(ds.Tables("dt").Rows(i)("AccTypeName"))
                lvRow.Tag = ds.Tables("dt").Rows(i)("AccID")
                If SelectID = lvRow.Tag Then lvRow.Selected = True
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
    ''' iAccTypes receives account IDs (AccID), not account type IDs, in step with the combo items.
    ''' </summary>
    Public Sub GetListOfAccountsDrop(ByRef cb As ComboBox, ByRef iAccTypes() As Short, Optional ByVal SelectedID As Short = -1)
        'Purpose:   Retrives list of Active Accounts
        'Accepts:   cb - Combobox controll
        '           iAccTypes() - Array of id for Accounts
        '           Optional SelectedID value for pre selecteing someone in ComboBox 
        'Returns:   values in combo box and array 
        'Modified:  04/05/2005 - added vACCid
        'Notes:     n/a

        Dim strQuerry As String

        strQuerry = "SELECT * FROM Accounts JOIN AccountTypes ON AccType = AccTypeID WHERE Active = 1"

        cb.BeginUpdate()
        Try
            Dim ds As New DataSet
            Dim i As Short

            ds = QuerryDatabase(strQuerry, "dt")

            cb.Items.Clear()

            For i = 0 To ds.Tables("dt").Rows.Count - 1
                cb.Items.Add(ds.Tables("dt").Rows(i)("AccTypeName") & " " & ds.Tables("dt").Rows(i)("AccountName"))
                iAccTypes(i) = ds.Tables("dt").Rows(i)("AccID")
                If SelectedID = iAccTypes(i) Then cb.Text = ds.Tables("dt").Rows(i)("AccTypeName") & " " & ds.Tables("dt").Rows(i)("AccountName")
            Next

            If SelectedID = -1 And cb.Items.Count > 0 Then cb.Text = cb.Items.Item(0)

            ds.Dispose()
            cb.EndUpdate()

        Catch ex As Exception
            cb.EndUpdate()
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                            "   connection: " & ConnexString & vbCrLf & vbCrLf & _
                            "            query: " & strQuerry & vbCrLf & vbCrLf & vbCrLf & ex.ToString)
            dbError()
        End Try

    End Sub

    ''' <summary>
    ''' This is the same as GetListOfAccountsDrop, with a leading "-" entry (id 0) used for no
    ''' account.
    ''' </summary>
    Public Sub GetListOfAccountsDropBatch(ByRef cb As ComboBox, ByRef iAccTypes() As Short, Optional ByVal SelectedID As Short = -1)
        'Purpose:   Retrives list of Active Accounts
        'Accepts:   cb - Combobox controll
        '           iAccTypes() - Array of id for Accounts
        '           Optional SelectedID value for pre selecteing someone in ComboBox 
        'Returns:   values in combo box and array 
        'Modified:  09/18/2005 - added Batch mode (no stup by default) setting accounts alws visible in default setting
        'Notes:     Adding Optional SelectedID value for pre selecteing someone in ComboBox 

        Dim strQuerry As String

        strQuerry = "SELECT * FROM Accounts JOIN AccountTypes ON AccType = AccTypeID WHERE Active = 1"

        cb.BeginUpdate()
        Try
            Dim ds As New DataSet
            Dim i As Short

            ds = QuerryDatabase(strQuerry, "dt")

            cb.Items.Clear()
            cb.Items.Add("-")
            ' Slot 0 is id 0 for the "-" entry, so the real accounts start at slot 1.
            iAccTypes(0) = 0


            For i = 0 To ds.Tables("dt").Rows.Count - 1
                cb.Items.Add(ds.Tables("dt").Rows(i)("AccTypeName") & " " & ds.Tables("dt").Rows(i)("AccountName"))
                iAccTypes(i + 1) = ds.Tables("dt").Rows(i)("AccID")
                If SelectedID = iAccTypes(i + 1) Then cb.Text = ds.Tables("dt").Rows(i)("AccTypeName") & " " & ds.Tables("dt").Rows(i)("AccountName")
            Next

            ' Both the default -1 and 0 show the "-" entry.
            If SelectedID < 1 Then cb.Text = cb.Items.Item(0)

            ds.Dispose()
            cb.EndUpdate()

        Catch ex As Exception
            cb.EndUpdate()
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                            "   connection: " & ConnexString & vbCrLf & vbCrLf & _
                            "            query: " & strQuerry & vbCrLf & vbCrLf & vbCrLf & ex.ToString)
            dbError()
        End Try

    End Sub

    ''' <summary>
    ''' Nothing &amp; "" gives an empty string, so a missing value is stored as '' rather than
    ''' failing in Replace. Each single quote is doubled, so it's becomes it''s and stays inside the
    ''' literal. Only the quoted text values go through this; the unquoted Active values do not.
    ''' </summary>
    Private Function EscapeSqlText(ByVal Value As Object) As String
        'Purpose:   Doubles single quotes so a value can stand inside a SQL string literal
        'Accepts:   Value - value to be quoted
        'Returns:   escaped text
        'Notes:     n/a

        Return Replace(Value & "", "'", "''")

    End Function

End Module
End Namespace
