Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Namespace fundraising
Partial Public Module modDatabase

#Region "Donors"
    ''' <summary>
    ''' Writes all 40 positional values over the donor with DonorID, using the same index order as
    ''' InsertDonor. Text columns go through EscapeSqlText inside quotes. The numeric ones (3, 4, 5,
    ''' 7, 17, 23, 25, 27, 29 to 33) are joined in bare. AddDate and AddUser are overwritten too, so
    ''' callers must pass the stored values to keep them. Any error, including fewer than 40 values,
    ''' returns False.
    ''' </summary>
    Function UpdateDonor(ByVal DonorID As Int16, ByVal ParamArray ParameterValues() As Object) As Boolean

        On Error GoTo Problem

        ExecuteCommand("UPDATE [Donors] SET FirstName = '" & EscapeSqlText(ParameterValues(0)) & "'" _
            & ", MiddleInitial= '" & EscapeSqlText(ParameterValues(1)) & "'" _
            & ", LastName = '" & EscapeSqlText(ParameterValues(2)) & "'" _
            & ", dTitle = " & ParameterValues(3) _
            & ", Sex = " & ParameterValues(4) _
            & ", dType = " & ParameterValues(5) _
            & ", BirthDate = '" & EscapeSqlText(ParameterValues(6)) & "'" _
            & ", dMaritalStatus = " & ParameterValues(7) _
            & ", JobTitle = '" & EscapeSqlText(ParameterValues(8)) & "'" _
            & ", Company = '" & EscapeSqlText(ParameterValues(9)) & "'" _
            & ", SSN = '" & EscapeSqlText(ParameterValues(10)) & "'" _
            & ", PhoneHome = '" & EscapeSqlText(ParameterValues(11)) & "'" _
            & ", PhoneWork = '" & EscapeSqlText(ParameterValues(12)) & "'" _
            & ", PhoneMobile = '" & EscapeSqlText(ParameterValues(13)) & "'" _
            & ", Email = '" & EscapeSqlText(ParameterValues(14)) & "'" _
            & ", Address1 = '" & EscapeSqlText(ParameterValues(15)) & "'" _
            & ", Address2 = '" & EscapeSqlText(ParameterValues(16)) & "'" _
            & ", BadAddress = " & ParameterValues(17) _
            & ", City = '" & EscapeSqlText(ParameterValues(18)) & "'" _
            & ", State = '" & EscapeSqlText(ParameterValues(19)) & "'" _
            & ", Zip = '" & EscapeSqlText(ParameterValues(20)) & "'" _
            & ", Country = '" & EscapeSqlText(ParameterValues(21)) & "'" _
            & ", AddDate = '" & EscapeSqlText(ParameterValues(22)) & "'" _
            & ", AddUser = " & ParameterValues(23) _
            & ", ModifyDate = '" & EscapeSqlText(ParameterValues(24)) & "'" _
            & ", ModifyUser = " & ParameterValues(25) _
            & ", Misc = '" & EscapeSqlText(ParameterValues(26)) & "'" _
            & ", [Active] = " & ParameterValues(27) _
            & ", Nickname = '" & EscapeSqlText(ParameterValues(28)) & "'" _
            & ", SpecialDonor = " & ParameterValues(29) _
            & ", nocall = " & ParameterValues(30) _
            & ", nomail = " & ParameterValues(31) _
            & ", noexchange = " & ParameterValues(32) _
            & ", deceased = " & ParameterValues(33) _
            & ", cDonorID = '" & EscapeSqlText(ParameterValues(34)) & "'" _
            & ", HFirstname = '" & EscapeSqlText(ParameterValues(35)) & "'" _
            & ", HMI = '" & EscapeSqlText(ParameterValues(36)) & "'" _
            & ", HLastName = '" & EscapeSqlText(ParameterValues(37)) & "'" _
            & ", HNickName = '" & EscapeSqlText(ParameterValues(38)) & "'" _
            & ", HBirthDate = '" & EscapeSqlText(ParameterValues(39)) & "'" _
            & " WHERE (DonorID = " & DonorID & ")")

        Return True

Problem:
        Return False
    End Function

    ''' <summary>
    ''' Does not remove the row; it sets Active to value. So 0 hides the donor from Active = 1 lists
    ''' such as GetListOfDonorsDrop, and 1 brings it back. Returns False only when ExecuteCommand
    ''' raises an error.
    ''' </summary>
    Function DeleteDonor(ByVal DonorID As Int16, ByVal value As Int16) As Boolean

        On Error GoTo Problem
        ExecuteCommand("UPDATE [Donors] SET [Active] = " & value & " WHERE (DonorID = " & DonorID & ")")

        Return True
Problem:
        Return False
    End Function
    ''' <summary>
    ''' Loads one donor into ds as table "Donor", with the usernames of AddUser and ModifyUser as
    ''' the first two columns, through two joins on Users. The table comes back empty, but the
    ''' function still returns True, in two cases: the donor's AddUser or ModifyUser has no Users
    ''' row, or the donor is special while SeeSpecialDonors is off. Only a query error gives False.
    ''' </summary>
    Function GetDonorInfo(ByRef ds As DataSet, ByVal DonorID As Int16) As Boolean

        Dim sSql As String
        On Error GoTo Problem
        If SeeSpecialDonors Then
            sSql = "SELECT Users.Username, Users_1.Username, Donors.* FROM Donors, Users, Users as Users_1 WHERE Donors.AddUser = Users.UserID AND Donors.ModifyUser = Users_1.UserID AND DonorID = " & DonorID
        Else
            sSql = "SELECT Users.Username, Users_1.Username, Donors.* FROM Donors, Users, Users as Users_1 WHERE Donors.AddUser = Users.UserID AND Donors.ModifyUser = Users_1.UserID AND SpecialDonor = 0 AND DonorID = " & DonorID
        End If

        ds = QuerryDatabase(sSql, "Donor")

        Return True

Problem:
        Return False
    End Function

    ''' <summary>
    ''' Answers whether any donor's names match FirstName and LastName as LIKE patterns. Unlike the
    ''' Boolean functions above, it does not return False on error. The handler shows details in
    ''' DEBUG builds, calls dbError and rethrows.
    ''' </summary>
    Public Function DonorExists(ByVal FirstName As String, ByVal LastName As String) As Boolean
        On Error GoTo Problem
        Dim ans As New DataSet
        Dim sSql As String

        ' The ? and * wildcards are turned into LIKE's _ and % before escaping, e.g. "Jo*" becomes
        ' "Jo%" and matches John. A literal % or _ in a name also acts as a wildcard.
        FirstName = Replace(FirstName, "?", "_")
        LastName = Replace(LastName, "?", "_")
        FirstName = Replace(FirstName, "*", "%")
        LastName = Replace(LastName, "*", "%")
        sSql = "SELECT * FROM [Donors] WHERE FirstName LIKE '" & EscapeSqlText(FirstName) & "' AND LastName LIKE '" & EscapeSqlText(LastName) & "'"
        ans = QuerryDatabase(sSql, "Donors")
        If ans.Tables("Donors").Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If

Problem:
        ' The exception is taken from Err before the message and dbError, so the original error is
        ' the one rethrown.
        Dim existsError As Exception = Err.GetException()
        'Error message in debug mode
#If DEBUG Then
        MessageBox.Show("Problem with DB access-" & vbCrLf & vbCrLf & "   connection: " & ConnexString & vbCrLf & vbCrLf & "            query: " & sSql & vbCrLf & vbCrLf & vbCrLf & Err.Description)
#End If
        dbError()
        Throw existsError
    End Function
    ''' <summary>
    ''' Uses the same wildcard conversion as DonorExists and returns the DonorID of the first
    ''' matching row, or 0 when none match. InsertDonor relies on it to find the row it just wrote.
    ''' Errors are rethrown after dbError.
    ''' </summary>
    Public Function GetDonorId(ByVal FirstName As String, ByVal LastName As String) As Int16
        On Error GoTo Problem
        Dim ans As New DataSet
        Dim sSql As String

        FirstName = Replace(FirstName, "?", "_")
        LastName = Replace(LastName, "?", "_")
        FirstName = Replace(FirstName, "*", "%")
        LastName = Replace(LastName, "*", "%")
        sSql = "SELECT * FROM [Donors] WHERE FirstName LIKE '" & EscapeSqlText(FirstName) & "' AND LastName LIKE '" & EscapeSqlText(LastName) & "'"
        ans = QuerryDatabase(sSql, "Donors")
        If ans.Tables("Donors").Rows.Count > 0 Then
            Return ans.Tables("Donors").Rows(0).Item("DonorID")
        Else
            Return 0
        End If

Problem:
        Dim lookupError As Exception = Err.GetException()
        'Error message in debug mode
#If DEBUG Then
        MessageBox.Show("Problem with DB access-" & vbCrLf & vbCrLf & "   connection: " & ConnexString & vbCrLf & vbCrLf & "            query: " & sSql & vbCrLf & vbCrLf & vbCrLf & Err.Description)
#End If
        dbError()
        Throw lookupError
    End Function
    ''' <summary>
    ''' Runs the caller's full SQL and hands back the result as table "Donors" in ds; it returns
    ''' False only on a query error.
    ''' </summary>
    Function ExportDonorsInfo(ByRef ds As DataSet, ByVal sql As String) As Boolean

        On Error GoTo Problem

        ds = QuerryDatabase(sql, "Donors")

        Return True

Problem:
        Return False

    End Function
#End Region

#Region "Cmp"
    ''' <summary>
    ''' Lists campaigns whose Active equals ShowDeleted, so 1 shows live campaigns and 0 the
    ''' deactivated ones. Each item shows CmpName, one subitem with cCmpID or an empty string, and
    ''' CmpID in Tag. The item whose Tag equals SelectID is selected.
    ''' </summary>
    Sub GetListOfCmp(ByRef lv As System.Windows.Forms.ListView, ByVal ShowDeleted As Int16, Optional ByVal SelectID As Int16 = -1)

        lv.BeginUpdate()
        Try
            Dim ds As New DataSet
            Dim i As ListViewItem
            Dim sSql As String
            Dim j As Short

            sSql = "SELECT * FROM [Cmp] WHERE Active = " & ShowDeleted
            ds = QuerryDatabase(sSql, "Cmp")
            lv.Items.Clear()
            For j = 0 To ds.Tables("Cmp").Rows.Count - 1
                i = lv.Items.Add(ds.Tables("Cmp").Rows(j)("CmpName"))
                If Not IsDBNull(ds.Tables("Cmp").Rows(j)("cCmpID")) Then
                    'The id
                    i.SubItems.Add(ds.Tables("Cmp").Rows(j)("cCmpID"))
                Else
                    i.SubItems.Add("")
                End If
                i.Tag = ds.Tables("Cmp").Rows(j)("CmpID")

                If SelectID = i.Tag Then i.Selected = True
            Next
            lv.Select()
            ds.Dispose()
            lv.EndUpdate()
        Catch ex As Exception
            ' EndUpdate runs before dbError so the list is redrawn; rows added before the failure
            ' remain.
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' Fills cb with active campaign names and iCmp with their CmpIDs. With AddAll, "All" sits at
    ''' combo index 0 and campaign k appears at index k+1 while still stored at iCmp(k), so callers
    ''' must shift by one. Without AddAll, the indexes line up.
    ''' </summary>
    Sub GetListOfCmpDrop(ByRef cb As System.Windows.Forms.ComboBox, ByRef iCmp() As Int16, Optional ByVal AddAll As Boolean = False)
        Dim ds As New DataSet
        Dim i As Short
        Dim sql As String = "SELECT CmpID, CmpName FROM [Cmp] WHERE Active = 1"
        cb.BeginUpdate()
        Try
            cb.Items.Clear()
            ds = QuerryDatabase(sql, "Cmp")
            If AddAll = True Then
                cb.Items.Add("All")
            End If
            For i = 0 To ds.Tables("Cmp").Rows.Count - 1
                cb.Items.Add(ds.Tables("Cmp").Rows(i).Item("CmpName"))
                iCmp(i) = ds.Tables("Cmp").Rows(i).Item("CmpID")
            Next i

            If AddAll = False Then
                ' Needs at least one active campaign. On an empty table, setting index 0 fails and
                ' the general handler shows the message.
                cb.SelectedIndex = 0
                cb.Select()
            Else
                cb.Text = "All"
            End If

            ds.Dispose()
            cb.EndUpdate()
        Catch ex As IndexOutOfRangeException
            ds.Dispose()
            cb.EndUpdate()
        Catch ex As Exception
            cb.EndUpdate()
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & "   connection: " & ConnexString & vbCrLf & vbCrLf & "            query: " & sql & vbCrLf & vbCrLf & vbCrLf & ex.ToString)
            dbError()
        End Try

    End Sub
    ''' <summary>
    ''' Same fill as GetListOfCmpDrop without "All"; the shown campaign is chosen by CmpID instead
    ''' of by index.
    ''' </summary>
    Sub GetListOfCmpDrop2(ByRef cb As System.Windows.Forms.ComboBox, ByRef iCmp() As Int16, Optional ByVal SelectedID As Int16 = -1)
        Dim ds As New DataSet
        Dim i As Int16
        Dim sql As String = "SELECT CmpID, CmpName FROM [Cmp] WHERE Active = 1"
        cb.BeginUpdate()
        Try
            cb.Items.Clear()
            ds = QuerryDatabase(sql, "Cmp")
            For i = 0 To ds.Tables("Cmp").Rows.Count - 1
                cb.Items.Add(ds.Tables("Cmp").Rows(i).Item("CmpName"))
                iCmp(i) = ds.Tables("Cmp").Rows(i).Item("CmpID")
                If SelectedID = iCmp(i) Then
                    cb.Text = ds.Tables("Cmp").Rows(i).Item("CmpName")
                End If
            Next i
            ' With no SelectedID, the first campaign's name is shown, e.g. items A, B, C show A.
            If SelectedID = -1 And cb.Items.Count > 0 Then cb.Text = cb.Items(0)
            ds.Dispose()
            cb.EndUpdate()
        Catch ex As IndexOutOfRangeException
            ds.Dispose()
            cb.EndUpdate()
        Catch ex As Exception
            cb.EndUpdate()
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & "   connection: " & ConnexString & vbCrLf & vbCrLf & "            query: " & sql & vbCrLf & vbCrLf & vbCrLf & ex.ToString)
            dbError()
        End Try

    End Sub
    ''' <summary>
    ''' Puts a "-" entry at combo index 0 with iCmp(0) = 0, then each campaign at index i+1 in both.
    ''' The combo index and the iCmp index therefore agree, and iCmp needs one slot more than the
    ''' row count.
    ''' </summary>
    Sub GetListOfCmpDropBatch(ByRef cb As System.Windows.Forms.ComboBox, ByRef iCmp() As Int16, Optional ByVal SelectedID As Int16 = -1)
        Dim ds As New DataSet
        Dim i As Int16
        Dim sql As String = "SELECT CmpID, CmpName FROM [Cmp] WHERE Active = 1"
        cb.BeginUpdate()
        Try
            cb.Items.Clear()
            ds = QuerryDatabase(sql, "Cmp")
            cb.Items.Add("-")
            iCmp(0) = 0
            For i = 0 To ds.Tables("Cmp").Rows.Count - 1
                cb.Items.Add(ds.Tables("Cmp").Rows(i).Item("CmpName"))
                iCmp(i + 1) = ds.Tables("Cmp").Rows(i).Item("CmpID")
                If SelectedID = iCmp(i + 1) Then
                    cb.Text = ds.Tables("Cmp").Rows(i).Item("CmpName")
                End If
            Next i
            ' Any SelectedID of 0 or below shows "-", the entry whose iCmp value is 0.
            If SelectedID <= 0 Then cb.Text = cb.Items(0)
            ds.Dispose()
            cb.EndUpdate()
        Catch ex As IndexOutOfRangeException
            ds.Dispose()
            cb.EndUpdate()
        Catch ex As Exception
            cb.EndUpdate()
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & "   connection: " & ConnexString & vbCrLf & vbCrLf & "            query: " & sql & vbCrLf & vbCrLf & vbCrLf & ex.ToString)
            dbError()
        End Try

    End Sub

    ''' <summary>
    ''' Adds a campaign. The four text values go through EscapeSqlText, and Active is joined in as a
    ''' number; any error returns False.
    ''' </summary>
    Function InsertCmp(ByVal Name As String, ByVal Text1 As String, ByVal Text2 As String, ByVal cid As String, ByVal Active As Int16) As Boolean

        On Error GoTo Problem

        ExecuteCommand("INSERT INTO [Cmp] (CmpName, Text1, Text2, cCmpID, Active) VALUES ('" & EscapeSqlText(Name) & "','" & EscapeSqlText(Text1) & "','" & EscapeSqlText(Text2) & "','" & EscapeSqlText(cid) & "'," & Active & ")")

        Return True

Problem:
        Return False
    End Function
    ''' <summary>
    ''' Overwrites every field of the campaign with CmpID; any error returns False.
    ''' </summary>
    Public Function UpdateCmp(ByVal CmpID As Int16, ByVal Name As String, ByVal Text1 As String, ByVal Text2 As String, ByVal cid As String, ByVal active As Int16) As Boolean

        On Error GoTo Problem

        ExecuteCommand("UPDATE [Cmp] SET CmpName = '" & EscapeSqlText(Name) & "', Text1 = '" & EscapeSqlText(Text1) & "', Text2 = '" & EscapeSqlText(Text2) & "', cCmpID = '" & EscapeSqlText(cid) & "', Active = " & active & " WHERE (CmpID = " & CmpID & ")")

        Return True

Problem:
        Return False
    End Function
    ''' <summary>
    ''' Reads one campaign and writes its fields into the given controls; a null Text1, Text2 or
    ''' cCmpID becomes empty text. An unknown CmpID makes Rows(0) fail before any control is
    ''' changed, and the function returns False. A failure on a later line leaves the earlier
    ''' controls already filled.
    ''' </summary>
    Public Function GetCmpInfo(ByVal CmpID As Int16, ByRef txtName As System.Windows.Forms.TextBox, ByRef txtText1 As System.Windows.Forms.TextBox, ByRef txtText2 As System.Windows.Forms.TextBox, ByRef txtCID As System.Windows.Forms.TextBox, ByRef chkActive As System.Windows.Forms.CheckBox) As Boolean

        On Error GoTo Problem

        Dim ds As New DataSet
        Dim sSql As String

        sSql = "SELECT CmpName, Text1, Text2, cCmpID, Active FROM [Cmp] WHERE CmpID = " & CmpID
        ds = QuerryDatabase(sSql, "Cmp")

        txtName.Text = ds.Tables("Cmp").Rows(0).Item("CmpName")
        If Not IsDBNull(ds.Tables("Cmp").Rows(0).Item("Text1")) Then
            txtText1.Text = ds.Tables("Cmp").Rows(0).Item("Text1")
        Else
            txtText1.Text = ""
        End If
        If Not IsDBNull(ds.Tables("Cmp").Rows(0).Item("Text2")) Then
            txtText2.Text = ds.Tables("Cmp").Rows(0).Item("Text2")
        Else
            txtText2.Text = ""
        End If
        If Not IsDBNull(ds.Tables("Cmp").Rows(0).Item("cCmpID")) Then
            txtCID.Text = ds.Tables("Cmp").Rows(0).Item("cCmpID")
        Else
            txtCID.Text = ""
        End If
        ' Active is converted to Boolean, so 0 clears the box and any non-zero value checks it.
        chkActive.Checked = ds.Tables("Cmp").Rows(0).Item("Active")

        ds.Dispose()

        Return True

Problem:
        Return False
    End Function
#End Region

#Region "Curency"
    ''' <summary>
    ''' Same listing as GetListOfCmp for the Currency table. CurrencyName is the item text,
    ''' CurrencyID goes in Tag, Active is matched against ShowDeleted, and the item whose Tag equals
    ''' SelectID is selected.
    ''' </summary>
    Sub GetListOfCurrency(ByRef lv As System.Windows.Forms.ListView, ByVal ShowDeleted As Int16, Optional ByVal SelectID As Int16 = -1)

        lv.BeginUpdate()
        Try
            Dim ds As New DataSet
            Dim i As ListViewItem
            Dim sSql As String
            Dim j As Short

            sSql = "SELECT CurrencyID, CurrencyName FROM [Currency] WHERE Active = " & ShowDeleted
            ds = QuerryDatabase(sSql, "Cur")
            lv.Items.Clear()
            For j = 0 To ds.Tables("Cur").Rows.Count - 1
                i = lv.Items.Add(ds.Tables("Cur").Rows(j)("CurrencyName"))
                i.Tag = ds.Tables("Cur").Rows(j)("CurrencyID")
                If SelectID = i.Tag Then i.Selected = True
            Next
            lv.Select()
            ds.Dispose()
            lv.EndUpdate()
        Catch ex As Exception
            lv.EndUpdate()
            dbError()
        End Try
    End Sub
#End Region

End Module
End Namespace
