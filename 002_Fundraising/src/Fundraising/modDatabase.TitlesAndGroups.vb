' Reads and writes the donor title, donor group and group membership tables, filling WinForms list
' views and combo boxes from query results. Each SQL statement is built as a string, then run
' through QuerryDatabase to get a DataSet or ExecuteCommand for writes. Row ids travel with the
' UI: list views keep them in each item's Tag, and combo boxes fill a caller-supplied array that
' parallels their items. Later updates, deletes and detail lookups take those ids back. Read
' failures go to dbError, and write failures make the function return False.
Option Strict Off
Option Explicit On

Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Data.OleDb
Namespace fundraising
Partial Public Module modDatabase

    '******************************************************************************************
    'MANAGE DONOR TITLES
    '******************************************************************************************

    'Show Donor Titles in a Listview
    Public Sub GetListOfDonorTitles(ByRef lv As System.Windows.Forms.ListView, ByVal ShowDeleted As Short, Optional ByVal SelectID As Short = -1)
        'ShowDeleted: 1 - only show active records
        '             0 - only show deleted records
        lv.BeginUpdate()
        ' BeginUpdate above stops redrawing until EndUpdate, so both the success path and the
        ' Catch path end the update to keep the list from staying frozen.
        Try
            Dim ds As New DataSet
            Dim strSQL As String
            Dim itmx As System.Windows.Forms.ListViewItem
            Dim i As Short
            ' The Short is concatenated as a bare number, so 1 lists active rows and 0 lists
            ' deleted ones.
            strSQL = "SELECT * FROM [Donors_Title] WHERE Active = " & ShowDeleted
            ds = QuerryDatabase(strSQL, "dt")

            ' Clearing after the query means a failed query leaves the previous contents on
            ' screen.
            lv.Items.Clear()
            For i = 0 To ds.Tables("dt").Rows.Count - 1
                itmx = lv.Items.Add(ds.Tables("dt").Rows(i)("TitleName"))
                ' The Tag keeps idTitle, so callers can later pass the selected item's id to
                ' UpdateDonorTitle or GetDonorTitleInfo.
                itmx.Tag = ds.Tables("dt").Rows(i)("idTitle")
                ' With Option Strict Off this compares the Short to the boxed Tag at run time. The
                ' default -1 matches no row, so nothing is preselected.
                If SelectID = itmx.Tag Then itmx.Selected = True
            Next i
            ' Moves focus to the list so the preselected item shows as highlighted.
            lv.Select()
            ds.Dispose()
            lv.EndUpdate()
        Catch ex As Exception
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    'All Donor Titles in a dropdown comboBox
    Public Sub GetListOfDonorTitlesDrop(ByRef cb As System.Windows.Forms.ComboBox, ByRef iDonorTitles As Short(), Optional ByVal SelectedID As Short = -1)
        Dim strSql As String
        strSql = "SELECT * FROM [Donors_Title] WHERE Active = 1"
        cb.BeginUpdate()
        Try
            Dim ds As New DataSet
            Dim i As Short
            ds = QuerryDatabase(strSql, "dt")

            cb.Items.Clear()
            For i = 0 To ds.Tables("dt").Rows.Count - 1
                cb.Items.Add(ds.Tables("dt").Rows(i)("TitleName"))
                ' iDonorTitles(i) lines up with combo item i. The caller must size the array to at
                ' least the number of active titles, because an index past its end raises an error
                ' that lands in the Catch below.
                iDonorTitles(i) = ds.Tables("dt").Rows(i)("idTitle")
                If SelectedID = iDonorTitles(i) Then cb.Text = ds.Tables("dt").Rows(i)("TitleName")
            Next
            ' When no id was requested, the first title is shown. For example, with titles read as
            ' "Mr", "Mrs", the text becomes "Mr".
            If SelectedID = -1 And cb.Items.Count > 0 Then cb.Text = cb.Items(0)
            ds.Dispose()
        Catch ex As Exception
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                            "   connection: " & ConnexString() & vbCrLf & vbCrLf & _
                            "            query: " & strSql & vbCrLf & vbCrLf & vbCrLf & _
                            ex.ToString)
            dbError()
        Finally
            ' Finally closes the BeginUpdate on both the success and the error path.
            cb.EndUpdate()
        End Try
    End Sub

    'Add a Donor Title
    Public Function InsertDonorTitle(ByVal ParamArray ParameterValues() As Object) As Boolean
        'ParameterValues: TitleName, Active
        On Error GoTo Err

        ' Doubling single quotes keeps a name such as O'Brien inside the SQL string literal. CLng
        ' raises an error for a non-numeric Active value, and that error jumps to Err.
        ExecuteCommand("INSERT INTO [Donors_Title] (TitleName, Active) VALUES ('" & Replace(CStr(ParameterValues(0)), "'", "''") & "'," & CLng(ParameterValues(1)) & ")")
        'idTitle will be created automatically in the database

        Return True
' The function reaches True whenever ExecuteCommand returns without raising an error. Any raised
' error falls through to this label and returns False.
Err:    Return False
    End Function

    'Update a Donor Title
    Public Function UpdateDonorTitle(ByVal id As Short, ByVal Name As String, ByVal Active As Short) As Boolean
        On Error GoTo Err
        ExecuteCommand("UPDATE [Donors_Title] SET [TitleName] = '" & Replace(Name, "'", "''") & "', Active = " & Active & " WHERE (idTitle = " & id & ")")
        ' Success is read from the shared cmdFailed flag after the command runs, not only from
        ' whether an error was raised.
        Return Not cmdFailed
Err:    Return False
    End Function

    'Populate a Donor Title dataset
    Public Function GetDonorTitleInfo(ByRef ds As DataSet, ByVal ID As Short) As Boolean
        Dim strSql As String
        'ID of a typy selected in the listbox
        On Error GoTo Err

        ' The ID normally comes from a list item's Tag filled by GetListOfDonorTitles.
        strSql = "SELECT * FROM [Donors_Title] WHERE idTitle = " & ID

        ds = QuerryDatabase(strSql, "dt")
        ' The ByRef ds is replaced by the query's DataSet, so the caller reads ds.Tables("dt").
        ' True is returned even when no row matches.
        Return True
Err:    Return False
    End Function

    '******************************************************************************************
    'MANAGE DONOR GROUPS
    '******************************************************************************************

    'Show Donor Groups in a Listview
    Public Sub GetListOfDonorGroups(ByRef lv As System.Windows.Forms.ListView, ByVal ShowDeleted As Short, Optional ByVal SelectID As Short = -1)
        'ShowDeleted: 1 - only show active records
        '             0 - only show deleted records
        lv.BeginUpdate()
        Try
            Dim ds As New DataSet
            Dim strSQL As String
            Dim itmx As System.Windows.Forms.ListViewItem
            Dim i As Short
            strSQL = "SELECT * FROM [Donors_Groups] WHERE Active = " & ShowDeleted
            ds = QuerryDatabase(strSQL, "dg")

            lv.Items.Clear()
            For i = 0 To ds.Tables("dg").Rows.Count - 1
                itmx = lv.Items.Add(ds.Tables("dg").Rows(i)("GroupName"))
                itmx.Tag = ds.Tables("dg").Rows(i)("idGroup")
                ' This selection logic matches the titles list: -1 selects nothing, and any
                ' matching idGroup becomes selected.
                If SelectID = itmx.Tag Then itmx.Selected = True
            Next i
            lv.Select()
            ds.Dispose()
            lv.EndUpdate()
        Catch ex As Exception
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    'Donors of a Group
    Public Sub GetListOfGroupDonors(ByRef lv As System.Windows.Forms.ListView, ByVal GroupID As Short)
        lv.BeginUpdate()
        Try
            Dim ds As New DataSet
            Dim strSQL As String
            Dim i As Short
            Dim itmx As System.Windows.Forms.ListViewItem

            ' The comma join with the WHERE equality keeps only memberships whose DonorID exists
            ' in Donors. GroupID is unqualified because only the memberships table has that
            ' column.
            strSQL = "SELECT Donors.FirstName, Donors.LastName, Donors_Groups_Memberships.idMembership " & _
                    "FROM [Donors_Groups_Memberships], [Donors] " & _
                    "WHERE Donors.DonorID = Donors_Groups_Memberships.DonorID " & _
                    "AND GroupID = " & GroupID
            ds = QuerryDatabase(strSQL, "dg")

            lv.Items.Clear()
            For i = 0 To ds.Tables("dg").Rows.Count - 1
                ' The first column stays blank, and the first and last names go into the sub-item
                ' columns.
                itmx = lv.Items.Add("")
                itmx.SubItems.Add(ds.Tables("dg").Rows(i)("FirstName"))
                itmx.SubItems.Add(ds.Tables("dg").Rows(i)("LastName"))
                ' The Tag holds the membership row id rather than the donor id, so it can be
                ' passed straight to DeleteDonorGroupMembership.
                itmx.Tag = ds.Tables("dg").Rows(i)("idMembership")
            Next i
            ds.Dispose()
            lv.EndUpdate()
        Catch ex As Exception
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    'All Donor Groups in a dropdown comboBox
    Public Sub GetListOfDonorGroupsDrop(ByRef cb As System.Windows.Forms.ComboBox, ByRef iDonorGroups As Short(), Optional ByVal SelectedID As Short = -1)
        Dim strSql As String
        strSql = "SELECT * FROM [Donors_Groups] WHERE Active = 1"
        cb.BeginUpdate()
        Try
            Dim ds As New DataSet
            Dim i As Short
            ds = QuerryDatabase(strSql, "dg")

            cb.Items.Clear()
            ' The leading "-" shifts every group by one position: combo index k corresponds to
            ' iDonorGroups(k - 1). For example, index 3 maps to iDonorGroups(2), and index 0 means
            ' no group.
            cb.Items.Add("-")
            For i = 0 To ds.Tables("dg").Rows.Count - 1
                cb.Items.Add(ds.Tables("dg").Rows(i)("GroupName"))
                ' iDonorGroups has no slot for "-", so the caller must size it to at least the
                ' number of active groups.
                iDonorGroups(i) = ds.Tables("dg").Rows(i)("idGroup")
                If SelectedID = iDonorGroups(i) Then cb.Text = ds.Tables("dg").Rows(i)("GroupName")
            Next
            ' Because "-" is always item 0, the default SelectedID of -1 shows "-" here rather
            ' than the first group.
            If SelectedID = -1 And cb.Items.Count > 0 Then cb.Text = cb.Items(0)
            ds.Dispose()
            cb.EndUpdate()
        Catch ex As Exception
            ' EndUpdate runs before the message box, so the combo is repainted before the modal
            ' dialog appears.
            cb.EndUpdate()
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                            "   connection: " & ConnexString() & vbCrLf & vbCrLf & _
                            "            query: " & strSql & vbCrLf & vbCrLf & vbCrLf & _
                            ex.ToString)
            dbError()
        End Try
    End Sub

    'Add a Donor Group
    Public Function InsertDonorGroup(ByVal ParamArray ParameterValues() As Object) As Boolean
        'ParameterValues: GroupName, GroupDetails, Active
        On Error GoTo Err

        ' GroupName and GroupDetails both have their single quotes doubled. ParameterValues(2)
        ' must convert with CLng, or the error sends control to Err.
        ExecuteCommand("INSERT INTO [Donors_Groups] (GroupName, GroupDetails, Active) VALUES ('" & _
                        Replace(CStr(ParameterValues(0)), "'", "''") & "','" & Replace(CStr(ParameterValues(1)), "'", "''") & "'," & CLng(ParameterValues(2)) & ")")
        'idGroup will be created automatically in the database

        Return True
Err:    Return False
    End Function

    'Update a Donor Group
    Public Function UpdateDonorGroup(ByVal id As Short, ByVal Name As String, ByVal Details As String, ByVal Active As Short) As Boolean
        On Error GoTo Err
        ' Every column is rewritten on each call, so callers must pass the current Details even
        ' when only the name changes.
        ExecuteCommand("UPDATE [Donors_Groups] SET [GroupName] = '" & Replace(Name, "'", "''") & "', GroupDetails = '" & Replace(Details, "'", "''") & "', Active = " & Active & " WHERE (idGroup = " & id & ")")
        Return Not cmdFailed
Err:    Return False
    End Function

    'Populate a Donor Group dataset
    Public Function GetDonorGroupInfo(ByRef ds As DataSet, ByVal ID As Short) As Boolean
        Dim strSql As String
        'ID of a typy selected in the listbox
        On Error GoTo Err

        strSql = "SELECT * FROM [Donors_Groups] WHERE idGroup = " & ID

        ' The caller reads the result from ds.Tables("dg"), and an empty table still returns True.
        ds = QuerryDatabase(strSql, "dg")
        Return True
Err:    Return False
    End Function

    '******************************************************************************************
    'MANAGE DONOR GROUP MEMBERSHIPS
    '******************************************************************************************

    'The Donor's Groups
    Public Sub GetListOfDonorGroupMemberships(ByRef lv As System.Windows.Forms.ListView, ByVal DonorID As Short, Optional ByVal SelectID As Short = -1)
        lv.BeginUpdate()
        Try
            Dim ds As New DataSet
            Dim strSQL As String
            Dim itmx As System.Windows.Forms.ListViewItem
            Dim i As Short
            ' The unqualified idGroup, GroupID and DonorID each resolve to whichever of the two
            ' tables owns that column, which joins each membership to its group.
            strSQL = "SELECT * FROM Donors_Groups_Memberships, Donors_Groups WHERE idGroup = GroupID AND DonorID = " & DonorID
            ds = QuerryDatabase(strSQL, "dgm")

            lv.Items.Clear()
            For i = 0 To ds.Tables("dgm").Rows.Count - 1
                itmx = lv.Items.Add(ds.Tables("dgm").Rows(i)("GroupName"))
                itmx.SubItems.Add(ds.Tables("dgm").Rows(i)("GroupDetails"))
                ' The Tag keeps idMembership, so SelectID must be a membership id and not a group
                ' id.
                itmx.Tag = ds.Tables("dgm").Rows(i)("idMembership")
                If SelectID = itmx.Tag Then itmx.Selected = True
            Next i
            lv.Select()
            ds.Dispose()
            lv.EndUpdate()
        Catch ex As Exception
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    'Add a Donor Group Membership
    Public Function InsertDonorGroupMembership(ByVal ParamArray ParameterValues() As Object) As Boolean
        'ParameterValues: DonorID, GroupID
        On Error GoTo Err

        ' Both ids go in as numbers without quotes. Nothing here stops the same donor and group
        ' pair from being inserted twice, so callers check DonorGroupMembershipExists first when
        ' duplicates matter.
        ExecuteCommand("INSERT INTO [Donors_Groups_Memberships] (DonorID, GroupID) VALUES (" & CLng(ParameterValues(0)) & "," & CLng(ParameterValues(1)) & ")")
        'idMembership will be created automatically in the database

        Return True
Err:    Return False
    End Function

    Public Function DeleteDonorGroupMembership(ByVal idMembership As Short) As Boolean
        On Error GoTo Err
        ' The statement removes only the one link row, and the donor and group rows stay in place.
        ExecuteCommand("DELETE FROM [Donors_Groups_Memberships] WHERE idMembership = " & idMembership)
        Return Not cmdFailed
Err:    Return False
    End Function

    ''' <summary>
    ''' Any number of matching rows counts as existing. A failed query also returns False, so the
    ''' result cannot tell an error apart from an absent membership.
    ''' </summary>
    Public Function DonorGroupMembershipExists(ByVal idDonor As Short, ByVal idGroup As Short) As Boolean
        On Error GoTo Err
        Dim myDS As New DataSet()
        Dim strSQL As String

        ' Both ids are concatenated as numbers into a single AND filter on the membership table.
        strSQL = "SELECT * FROM [Donors_Groups_Memberships] WHERE DonorID = " & idDonor & " AND GroupID = " & idGroup
        myDS = QuerryDatabase(strSQL, "dgm")

        If myDS.Tables("dgm").Rows.Count > 0 Then Return True 'yes, exists

        Return False 'nope, does not exist
Err:    Return False
    End Function

End Module
End Namespace
