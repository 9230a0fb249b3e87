Namespace fundraising
Partial Public Module modDatabase
#Region "Family Relations"
    ' table Donors_Family_Relations
    ' field idRelation (autonumber)
    ' field idType
    ' field Member1
    ' field Member2
    ' field dd

    Public Function InsertFamilyRelation(ByVal ParamArray ParameterValues() As Object) As Boolean
        ' ParameterValues are read in order as idType, Member1, Member2 and DD, and are
        ' concatenated without quotes, so each must render as a number. GetListOfFamilyRelations
        ' treats DD = 1 as meaning the other member is a row in Donors; any other DD means it is a
        ' row in Donors_Family_Members. Passing fewer than four values raises an error, which
        ' jumps to Failed.
        On Error GoTo Failed

        ExecuteCommand("INSERT INTO [Donors_Family_Relations] " & _
                       "([idType], " & _
                       "Member1, " & _
                       "Member2, " & _
                       "DD) " & _
                       "VALUES (" & ParameterValues(0) & "," & ParameterValues(1) & "," & ParameterValues(2) & "," & ParameterValues(3) & ")")
        ' Success is the negation of the module-level cmdFailed flag, read right after
        ' ExecuteCommand returns. An error raised during the call skips this line and returns
        ' False instead.
        Return Not cmdFailed
Failed:
        Return False
    End Function
    ''' <summary>
    ''' Takes the same four values in the same order as InsertFamilyRelation, and id selects the row
    ''' by idRelation. An id that matches no row still runs the statement, and the result then
    ''' depends only on cmdFailed.
    ''' </summary>
    Public Function UpdateFamilyRelation(ByVal id As Short, ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo Failed
        ExecuteCommand("UPDATE [Donors_Family_Relations] " & _
                       "SET " & _
                       "[idType] = " & ParameterValues(0) & ", " & _
                       "Member1 = " & ParameterValues(1) & ", " & _
                       "Member2 = " & ParameterValues(2) & ", " & _
                       "DD = " & ParameterValues(3) & "" & _
                       " WHERE (idRelation = " & id & ")")
        Return Not cmdFailed
Failed:
        Return False
    End Function
    ''' <summary>
    ''' Removes the single relation row whose idRelation equals ID. The result comes from cmdFailed
    ''' in the same way as the insert and update.
    ''' </summary>
    Public Function DeleteFamilyRelation(ByVal ID As Short) As Boolean
        On Error GoTo Failed
        ExecuteCommand("DELETE FROM [Donors_Family_Relations] WHERE (idRelation = " & ID & ")")
        Return Not cmdFailed
Failed:
        Return False
    End Function
    ''' <summary>
    ''' Returns True when a row already links the two members with the same DD. A reversed pair
    ''' (Member1 and Member2 swapped) counts as a match only when DD is 1, because the outer DD
    ''' filter must also hold.
    ''' </summary>
    Public Function CheckRelationExists(ByVal Member1 As Short, ByVal Member2 As Short, ByVal DD As Short) As Boolean
        On Error GoTo Problem
        ' this function query the db and verify if a relation member1, member2, rel already exist.
        ' M1 and M2 can be inverted and it would still be invalid
        Dim ds As New DataSet
        Dim Query As String
        ' Worked case: with Member1 5, Member2 7 and DD 1, rows (5,7,1) and (7,5,1) both match.
        ' With DD 0, only (5,7,0) matches, since the swapped branch requires DD = 1 while the
        ' outer filter requires DD = 0.
        Query = "SELECT * FROM [Donors_Family_Relations] WHERE ((Member1 = " & Member1 & " AND Member2 = " & Member2 & ") OR (Member1 = " & Member2 & " AND Member2 = " & Member1 & " AND DD = 1)) AND DD = " & DD
        ds = QuerryDatabase(Query, "DFR")
        If ds.Tables("DFR").Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
' Any error during the query also returns True, so a failed lookup is reported the same way as a
' relation that already exists.
Problem:
        Return True
    End Function
    Public Function GetFamilyRelationInfo(ByRef ds As DataSet, ByVal ID As Short) As Boolean
        On Error GoTo Problem
        ' The relation is joined to its type row through idType = idRelationType, so a relation
        ' whose type row is missing yields no rows. The method still returns True when the table
        ' is empty; callers must check the row count themselves.
        Dim Query As String = "SELECT * FROM [Donors_Family_Relations], [Donors_Family_Relations_Types] WHERE idRelationType = idType AND idRelation = " & ID
        ds = QuerryDatabase(Query, "DFR")
        Return True
Problem:
        Return False
    End Function
    Public Function GetFamilyRelationId(ByVal Member1 As Short, ByVal Member2 As Short, ByVal DD As Short) As Short
        On Error GoTo Problem
        ' this function query the db and verify if a relation member1, member2, rel already exist.
        ' M1 and M2 can be inverted and it would still be invalid
        Dim ds As New DataSet
        Dim Query As String
        ' Uses the same filter as CheckRelationExists, so the same swapped-pair rule applies when
        ' DD is 1.
        Query = "SELECT * FROM [Donors_Family_Relations] WHERE ((Member1 = " & Member1 & " AND Member2 = " & Member2 & ") OR (Member1 = " & Member2 & " AND Member2 = " & Member1 & " AND DD = 1)) AND DD = " & DD
        ds = QuerryDatabase(Query, "DFR")
        If ds.Tables("DFR").Rows.Count > 0 Then
            ' When several rows match, the idRelation of the last row in the result is returned.
            ' The return value is 0 both when no row matches and when an error occurs.
            Return ds.Tables("DFR").Rows(ds.Tables("DFR").Rows.Count - 1).Item("idRelation")
        Else
            Return 0
        End If
Problem:
        Return 0
    End Function
#End Region
#Region "Family Members"
    ' table Donors_Family_Members
    ' field MemberID (autonumber)
    ' field firstname
    ' field Mi
    ' field lastname
    ' field dTitle
    ' field sex
    ' Field BirthDate
    ' Field IDDonor

    Public Function GetMemberInfo(ByRef ds As DataSet, ByVal MemberID As Short) As Boolean
        ' Returns True once the query runs, even if no member has this MemberID, so callers should
        ' check the row count of the "Member" table.
        On Error GoTo Problem
        ds = QuerryDatabase("SELECT * FROM [Donors_Family_Members] WHERE MemberID = " & MemberID, "Member")
        Return True
Problem:
        Return False
    End Function

    Public Function InsertFamilyMember(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo Failed

        ' Expects 30 values in column order. Indices 3, 4, 5, 7, 17 and 24 (dTitle, Sex, dType,
        ' dMaritalStatus, BadAddress, idDonor) are inserted unquoted, so they must render as
        ' numbers. The other 24 values pass through SqlText and are wrapped in single quotes.
        ExecuteCommand("INSERT INTO [Donors_Family_Members] " & _
                       "(FirstName, " & _
                       "MiddleInitial, " & _
                       "LastName, " & _
                       "dTitle, " & _
                       "Sex, " & _
                       "dType, " & _
                       "[BirthDate], " & _
                       "dMaritalStatus, " & _
                       "JobTitle, " & _
                       "Company, " & _
                       "SSN, " & _
                       "PhoneHome, " & _
                       "PhoneWork, " & _
                       "PhoneMobile, " & _
                       "Email, " & _
                       "Address1, " & _
                       "Address2, " & _
                       "BadAddress, " & _
                       "City, " & _
                       "State, " & _
                       "Zip, " & _
                       "Country, " & _
                       "Misc, " & _
                       "Nickname, " & _
                       "idDonor, " & _
                       "HFirstName, " & _
                       "HMI, " & _
                       "HLastName, " & _
                       "HNickname, " & _
                       "HBirthdate) " & _
                       "VALUES ('" & _
                       SqlText(ParameterValues(0)) & "','" & _
                       SqlText(ParameterValues(1)) & "','" & _
                       SqlText(ParameterValues(2)) & "'," & _
                       ParameterValues(3) & "," & _
                       ParameterValues(4) & "," & _
                       ParameterValues(5) & ",'" & _
                       SqlText(ParameterValues(6)) & "'," & _
                       ParameterValues(7) & ",'" & _
                       SqlText(ParameterValues(8)) & "','" & _
                       SqlText(ParameterValues(9)) & "','" & _
                       SqlText(ParameterValues(10)) & "','" & _
                       SqlText(ParameterValues(11)) & "','" & _
                       SqlText(ParameterValues(12)) & "','" & _
                       SqlText(ParameterValues(13)) & "','" & _
                       SqlText(ParameterValues(14)) & "','" & _
                       SqlText(ParameterValues(15)) & "','" & _
                       SqlText(ParameterValues(16)) & "'," & _
                       ParameterValues(17) & ",'" & _
                       SqlText(ParameterValues(18)) & "','" & _
                       SqlText(ParameterValues(19)) & "','" & _
                       SqlText(ParameterValues(20)) & "','" & _
                       SqlText(ParameterValues(21)) & "','" & _
                       SqlText(ParameterValues(22)) & "','" & _
                       SqlText(ParameterValues(23)) & "'," & _
                       ParameterValues(24) & ",'" & _
                       SqlText(ParameterValues(25)) & "','" & _
                       SqlText(ParameterValues(26)) & "','" & _
                       SqlText(ParameterValues(27)) & "','" & _
                       SqlText(ParameterValues(28)) & "','" & _
                       SqlText(ParameterValues(29)) & "')")

        ' Insert the Birthdate and Name of the member in the occasions
        InsertOccasions(ParameterValues(24), ParameterValues(6), 1, ParameterValues(0) & " " & ParameterValues(2), optUserID, Format(Date.Now, DateFormat), optUserID, Format(Date.Now, DateFormat))

        ' After the member row is written, InsertOccasions receives idDonor, the birth date, the
        ' value 1, the first and last names joined by a space, and the current user and date
        ' twice. This method returns True without reading cmdFailed; only a raised error returns
        ' False.
        Return True
Failed:
        Return False
    End Function
    ''' <summary>
    ''' Returns True when a member with matching names already belongs to DonorID. Any error returns
    ''' False, so an error looks the same as "not found".
    ''' </summary>
    Public Function FamilyMemberExists(ByVal FirstName As String, ByVal LastName As String, ByVal DonorID As Short) As Boolean
        On Error GoTo Problem
        ' this function query the db and verify if a member first, last name and donorid is already in the db
        Dim ds As New DataSet
        Dim Query As String
        'replace question marks with underlines and asteriks with %
        FirstName = Replace(FirstName, "?", "_")
        LastName = Replace(LastName, "?", "_")
        FirstName = Replace(FirstName, "*", "%")
        LastName = Replace(LastName, "*", "%")
        FirstName = Replace(FirstName, "'", "''")
        LastName = Replace(LastName, "'", "''")
        Query = "SELECT * FROM [Donors_Family_Members] WHERE FirstName LIKE '" & FirstName & "' AND LastName LIKE '" & LastName & "' AND idDonor = " & DonorID
        ds = QuerryDatabase(Query, "Members")
        If ds.Tables("Members").Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
Problem:
        Return False
    End Function
    ''' <summary>
    ''' The index order differs from InsertFamilyMember: there is no idDonor value here, so indices
    ''' 24 to 28 are the H fields, whereas in the insert those fields sit at 25 to 29. Indices 3, 4,
    ''' 5, 7 and 17 are the unquoted numeric columns.
    ''' </summary>
    Public Function UpdateFamilyMember(ByVal MemberID As Short, ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo Failed
        ExecuteCommand("UPDATE [Donors_Family_Members] " & _
                       "SET " & _
                       "FirstName = '" & SqlText(ParameterValues(0)) & "', " & _
                       "MiddleInitial= '" & SqlText(ParameterValues(1)) & "', " & _
                       "LastName = '" & SqlText(ParameterValues(2)) & "', " & _
                       "dTitle = " & ParameterValues(3) & ", " & _
                       "Sex = " & ParameterValues(4) & ", " & _
                       "dType = " & ParameterValues(5) & ", " & _
                       "BirthDate = '" & SqlText(ParameterValues(6)) & "', " & _
                       "dMaritalStatus = " & ParameterValues(7) & ", " & _
                       "JobTitle = '" & SqlText(ParameterValues(8)) & "', " & _
                       "Company = '" & SqlText(ParameterValues(9)) & "', " & _
                       "SSN = '" & SqlText(ParameterValues(10)) & "', " & _
                       "PhoneHome = '" & SqlText(ParameterValues(11)) & "', " & _
                       "PhoneWork = '" & SqlText(ParameterValues(12)) & "', " & _
                       "PhoneMobile = '" & SqlText(ParameterValues(13)) & "', " & _
                       "Email = '" & SqlText(ParameterValues(14)) & "', " & _
                       "Address1 = '" & SqlText(ParameterValues(15)) & "', " & _
                       "Address2 = '" & SqlText(ParameterValues(16)) & "', " & _
                       "BadAddress = " & ParameterValues(17) & ", " & _
                       "City = '" & SqlText(ParameterValues(18)) & "', " & _
                       "State = '" & SqlText(ParameterValues(19)) & "', " & _
                       "Zip = '" & SqlText(ParameterValues(20)) & "', " & _
                       "Country = '" & SqlText(ParameterValues(21)) & "', " & _
                       "Misc = '" & SqlText(ParameterValues(22)) & "', " & _
                       "Nickname = '" & SqlText(ParameterValues(23)) & "', " & _
                       "HFirstname = '" & SqlText(ParameterValues(24)) & "', " & _
                       "HMI = '" & SqlText(ParameterValues(25)) & "', " & _
                       "HLastName = '" & SqlText(ParameterValues(26)) & "', " & _
                       "HNickName = '" & SqlText(ParameterValues(27)) & "', " & _
                       "HBirthDate = '" & SqlText(ParameterValues(28)) & "'" & _
                       " WHERE (MemberID = " & MemberID & ")")
        Return Not cmdFailed
Failed:
        Return False
    End Function
    ''' <summary>
    ''' Removes the member row by MemberID. Relation rows in Donors_Family_Relations that point to
    ''' this member are not touched here.
    ''' </summary>
    Public Function DeleteFamilyMember(ByVal ID As Short) As Boolean
        On Error GoTo Failed
        ExecuteCommand("DELETE FROM [Donors_Family_Members] WHERE (MemberID = " & ID & ")")
        Return Not cmdFailed
Failed:
        Return False
    End Function
    Public Function GetFamilyMemberId(ByVal FirstName As String, ByVal LastName As String, ByVal DonorID As Short) As Short
        On Error GoTo Problem
        ' this function query the db and verify if a member first, last name and donorid is already in the db
        Dim ds As New DataSet
        Dim Query As String
        'replace question marks with underlines and asteriks with %
        FirstName = Replace(FirstName, "?", "_")
        LastName = Replace(LastName, "?", "_")
        FirstName = Replace(FirstName, "*", "%")
        LastName = Replace(LastName, "*", "%")
        FirstName = Replace(FirstName, "'", "''")
        LastName = Replace(LastName, "'", "''")
        ' Applies the same wildcard mapping and filter as FamilyMemberExists.
        Query = "SELECT * FROM [Donors_Family_Members] WHERE FirstName LIKE '" & FirstName & "' AND LastName LIKE '" & LastName & "' AND idDonor = " & DonorID
        ds = QuerryDatabase(Query, "Members")
        If ds.Tables("Members").Rows.Count > 0 Then
            ' Only the first matching row's MemberID is returned, so a wildcard pattern that
            ' matches several members yields whichever row comes first. The return value is 0 when
            ' nothing matches and also on error.
            Return (ds.Tables("Members").Rows(0).Item("MemberID"))
        Else
            Return 0
        End If
Problem:
        Return 0
    End Function


#End Region
#Region "Family Relations Types"
    ' table Donors_Family_Relations_Types
    ' field idRelationType
    ' field name
    ' field Active (delete flag)


    Public Sub GetListOfFamilyRelationTypes(ByRef lv As ListView, ByVal ShowDeleted As Short, Optional ByVal SelectID As Short = -1)
        lv.BeginUpdate()
        Try
            Dim ds As New DataSet
            Dim lvItem As ListViewItem
            Dim sql As String
            ' Only rows whose Active value equals ShowDeleted are listed. Passing 1 lists rows
            ' with Active 1, and passing 0 lists rows with Active 0; the two sets are never shown
            ' together.
            sql = "SELECT * FROM [Donors_Family_Relations_Types] WHERE Active = " & ShowDeleted
            ds = QuerryDatabase(sql, "DFRT")
            'empty the listview
            lv.Items.Clear()
            For i As Short = 0 To ds.Tables("DFRT").Rows.Count - 1
                'Showing all Entries
                lvItem = lv.Items.Add(ds.Tables("DFRT").Rows(i).Item("name"))
                lvItem.Tag = ds.Tables("DFRT").Rows(i).Item("idRelationType")
                ' Each item's Tag holds idRelationType, and the item whose Tag equals SelectID is
                ' selected. With the default of -1, a row is selected only if some idRelationType
                ' is -1.
                If SelectID = lvItem.Tag Then lvItem.Selected = True
            Next
            lv.Select()
            ds.Dispose()
            ' EndUpdate is called on both the success path and the error path, so the list is
            ' never left in update mode.
            lv.EndUpdate()
        Catch ex As Exception
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' Fills cb with active relation type names and writes each type id into iRelationTypes at the
    ''' same index as its combo item. The caller maps a combo index back to an id through this
    ''' array, so it must be sized to at least the number of active types; a smaller array throws
    ''' and ends in the handler.
    ''' </summary>
    Public Sub GetListOfFamilyRelationTypesDrop(ByRef cb As ComboBox, ByRef iRelationTypes() As Short, Optional ByVal SelectedID As Short = -1)
        Dim sql As String
        ' select all the active relation types
        sql = "SELECT * FROM [Donors_Family_Relations_Types] WHERE Active = 1"
        cb.BeginUpdate()
        Try
            Dim ds As New DataSet
            ds = QuerryDatabase(sql, "DFRT")
            'empty the combobox
            cb.Items.Clear()
            For i As Short = 0 To ds.Tables("DFRT").Rows.Count - 1
                cb.Items.Add(ds.Tables("DFRT").Rows(i).Item("name"))
                iRelationTypes(i) = ds.Tables("DFRT").Rows(i).Item("idRelationType")
                ' The id match sets the combo text rather than a selected index. If more than one
                ' row matched, the last match would win.
                If SelectedID = iRelationTypes(i) Then cb.Text = ds.Tables("DFRT").Rows(i).Item("name")
            Next
            ' With no requested id, the first item is shown when the list is not empty.
            If SelectedID = -1 And cb.Items.Count > 0 Then cb.Text = cb.Items(0)
            ds.Dispose()
            cb.EndUpdate()
        Catch ex As Exception
            cb.EndUpdate()
            ' Shows the connection string, the query and the exception text to the user before
            ' calling dbError.
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                            "   connection: " & ConnexString() & vbNewLine & vbNewLine & _
                            "            query: " & sql & vbNewLine & vbNewLine & vbNewLine & _
                            ex.ToString)
            dbError()
        End Try
    End Sub

    Public Function InsertFamilyRelationTypes(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo Failed
        ' Single quotes in the name are doubled so that the text fits inside the quoted literal.
        ' The Active value is inserted unquoted.
        ExecuteCommand("INSERT INTO [Donors_Family_Relations_Types] " & _
                       "([name], " & _
                       "Active) " & _
                       "VALUES ('" & Replace(CStr(ParameterValues(0)), "'", "''") & "'," & ParameterValues(1) & ")")
        Return Not cmdFailed
Failed:
        Return False
    End Function
    Public Function UpdateFamilyRelationTypes(ByVal id As Short, ByVal Name As String, ByVal Active As Short) As Boolean
        On Error GoTo Failed
        ' Rewrites both the name and the Active flag of one type. The Active value decides whether
        ' GetListOfFamilyRelationTypesDrop offers this type in the combo.
        ExecuteCommand("UPDATE [Donors_Family_Relations_Types] " & _
                       "SET " & _
                       "[name] = '" & Replace(Name, "'", "''") & "', " & _
                       "Active = " & Active & "" & _
                       " WHERE (idRelationType = " & id & ")")
        Return Not cmdFailed
Failed:
        Return False
    End Function
    Public Function GetFamilyRelationTypesInfo(ByRef ds As DataSet, ByVal ID As Short) As Boolean
        On Error GoTo Problem
        ' Returns True once the query runs, even if no type has this id.
        Dim Query As String = "SELECT * FROM [Donors_Family_Relations_Types] WHERE idRelationType = " & ID
        ds = QuerryDatabase(Query, "DFRT")
        Return True
Problem:
        Return False
    End Function
    ''' <summary>
    ''' Despite the name, this returns the DD column of the relation whose idRelation is id, not its
    ''' type. It returns 0 when there is no row and -1 on error, so a caller can tell a missing
    ''' relation from a failed query.
    ''' </summary>
    Public Function GetFamilyRelationType(ByVal id As Short) As Short
        On Error GoTo problem
        Dim ds As New DataSet
        Dim Query As String = "SELECT * FROM [Donors_Family_Relations] WHERE idRelation = " & id
        ds = QuerryDatabase(Query, "DFR")
        If ds.Tables("DFR").Rows.Count > 0 Then
            ' Of the matching rows, the DD value of the last one is returned.
            Return ds.Tables("DFR").Rows(ds.Tables("DFR").Rows.Count - 1).Item("DD")
        Else
            Return 0
        End If
problem:
        Return -1
    End Function
    ''' <summary>
    ''' Maps a relation type id to its name. GetListOfFamilyRelations uses this for the first column
    ''' of each row, so a missing type shows the text "error" instead of failing.
    ''' </summary>
    Public Function GetFamilyRelationTypeString(ByVal id As Short) As String
        On Error GoTo problem
        Dim ds As New DataSet
        Dim Query As String = "SELECT * FROM [Donors_Family_Relations_Types] WHERE idRelationType = " & id
        ds = QuerryDatabase(Query, "DFR")
        If ds.Tables("DFR").Rows.Count > 0 Then
            Return ds.Tables("DFR").Rows(0).Item("name")
        Else
            ' The same "error" text is returned for a missing row and for a query failure, so the
            ' two cases cannot be told apart.
            Return "error"
        End If
problem:
        Return "error"
    End Function
#End Region
End Module
End Namespace
