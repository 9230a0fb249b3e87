Namespace fundraising
Partial Public Module modDatabase

    ''' <summary>
    ''' Runs strSQL through QuerryDatabase, reads the table named "Donor" from the result and
    ''' rebuilds lv with one row per donor. When Email is True, donors without a usable email
    ''' address are left out. The item text stays empty and DonorID goes only into Tag, so callers
    ''' must read the ID from Tag. Subitems 1 to 15 hold FirstName, LastName, type, sex, Company,
    ''' Email, three phones, Address1, Address2, City, State, Zip and Country in that order, so the
    ''' list's columns must match that order.
    ''' </summary>
    Public Sub GetListOfDonorsSpam(ByRef lv As System.Windows.Forms.ListView, ByVal strSQL As String, ByVal Email As Boolean)
        'retrieves a list of donors and display it on the listview
        Dim objDS As DataSet
        Dim objDonor As ListViewItem
        Dim i As Short
        ' Declared here so that the Catch clause below can reuse it as its exception variable.
        Dim e As Exception
        Dim flagEmail As Boolean

        ' Painting is suspended until EndUpdate; both the normal path and the Catch call
        ' EndUpdate, so the list is redrawn after success or failure.
        lv.BeginUpdate()
        Try
            objDS = New DataSet
            objDS = QuerryDatabase(strSQL, "Donor")

            'clear the listview if something comes from the function
            lv.Items.Clear()

            flagEmail = False

            ' flagEmail is recomputed for every row and decides whether that row is added.
            For i = 0 To objDS.Tables("Donor").Rows.Count - 1
                ' With Email True, a row passes only if its Email is neither DBNull nor an empty
                ' string; with Email False, every row passes. Example: three rows with a non-empty
                ' email, an empty email and a null email give one list row when Email is True and
                ' three when it is False.
                If Email = True Then
                    If Not IsDBNull(objDS.Tables("Donor").Rows(i).Item("Email")) Then
                        If objDS.Tables("Donor").Rows(i).Item("Email") <> "" Then
                            flagEmail = True
                        Else
                            flagEmail = False
                        End If
                    Else
                        flagEmail = False
                    End If
                Else
                    flagEmail = True
                End If

                If flagEmail = True Then
                    ' Column 0 gets empty text, so the donor's fields start at subitem 1.
                    objDonor = lv.Items.Add("")
                    objDonor.SubItems.Add(objDS.Tables("Donor").Rows(i).Item("FirstName"))
                    objDonor.SubItems.Add(objDS.Tables("Donor").Rows(i).Item("LastName"))
                    ' Stored codes are turned into labels, e.g. dType 2 shows as "Corporation" and
                    ' Sex 0 as "M".
                    objDonor.SubItems.Add(modDatabase.GetDonorType(objDS.Tables("Donor").Rows(i).Item("dType")))
                    objDonor.SubItems.Add(modDatabase.GetDonorSex(objDS.Tables("Donor").Rows(i).Item("Sex")))

                    ' Null optional fields become empty cells, so every later field stays in its
                    ' own column.
                    If Not IsDBNull(objDS.Tables("Donor").Rows(i).Item("Company")) Then
                        objDonor.SubItems.Add(objDS.Tables("Donor").Rows(i).Item("Company"))
                    Else
                        objDonor.SubItems.Add("")
                    End If

                    If Not IsDBNull(objDS.Tables("Donor").Rows(i).Item("Email")) Then
                        objDonor.SubItems.Add(objDS.Tables("Donor").Rows(i).Item("Email"))
                    Else
                        objDonor.SubItems.Add("")
                    End If

                    If Not IsDBNull(objDS.Tables("Donor").Rows(i).Item("PhoneHome")) Then
                        objDonor.SubItems.Add(objDS.Tables("Donor").Rows(i).Item("PhoneHome"))
                    Else
                        objDonor.SubItems.Add("")
                    End If

                    If Not IsDBNull(objDS.Tables("Donor").Rows(i).Item("PhoneWork")) Then
                        objDonor.SubItems.Add(objDS.Tables("Donor").Rows(i).Item("PhoneWork"))
                    Else
                        objDonor.SubItems.Add("")
                    End If

                    If Not IsDBNull(objDS.Tables("Donor").Rows(i).Item("PhoneMobile")) Then
                        objDonor.SubItems.Add(objDS.Tables("Donor").Rows(i).Item("PhoneMobile"))
                    Else
                        objDonor.SubItems.Add("")
                    End If

                    If Not IsDBNull(objDS.Tables("Donor").Rows(i).Item("Address1")) Then
                        objDonor.SubItems.Add(objDS.Tables("Donor").Rows(i).Item("Address1"))
                    Else
                        objDonor.SubItems.Add("")
                    End If

                    If Not IsDBNull(objDS.Tables("Donor").Rows(i).Item("Address2")) Then
                        objDonor.SubItems.Add(objDS.Tables("Donor").Rows(i).Item("Address2"))
                    Else
                        objDonor.SubItems.Add("")
                    End If

                    If Not IsDBNull(objDS.Tables("Donor").Rows(i).Item("City")) Then
                        objDonor.SubItems.Add(objDS.Tables("Donor").Rows(i).Item("City"))
                    Else
                        objDonor.SubItems.Add("")
                    End If

                    If Not IsDBNull(objDS.Tables("Donor").Rows(i).Item("State")) Then
                        objDonor.SubItems.Add(objDS.Tables("Donor").Rows(i).Item("State"))
                    Else
                        objDonor.SubItems.Add("")
                    End If

                    If Not IsDBNull(objDS.Tables("Donor").Rows(i).Item("Zip")) Then
                        objDonor.SubItems.Add(objDS.Tables("Donor").Rows(i).Item("Zip"))
                    Else
                        objDonor.SubItems.Add("")
                    End If

                    If Not IsDBNull(objDS.Tables("Donor").Rows(i).Item("Country")) Then
                        objDonor.SubItems.Add(objDS.Tables("Donor").Rows(i).Item("Country"))
                    Else
                        objDonor.SubItems.Add("")
                    End If

                    ' Donors whose SpecialDonor equals 1 are highlighted in yellow; other values
                    ' keep the default colour.
                    If objDS.Tables("Donor").Rows(i).Item("SpecialDonor") = 1 Then
                        objDonor.BackColor = Color.Yellow
                    End If

                    objDonor.Tag = objDS.Tables("Donor").Rows(i).Item("DonorID")
                End If
            Next
            ' Gives the list the input focus once it is filled.
            lv.Select()

            objDS.Dispose()
            lv.EndUpdate()

        Catch e
            ' Rows added before the failure stay, because the list was cleared before the loop.
            ' EndUpdate comes first so the list is redrawn before dbError runs.
            lv.EndUpdate()
            dbError()

        End Try
        'end the sub procedure
    End Sub
    ''' <summary>
    ''' Fills cb with "FirstName LastName" for each active donor and writes each DonorID into iDonor
    ''' at the same index, so combo index k belongs to iDonor(k). The caller must size iDonor to at
    ''' least the row count. A shorter array raises an error on the first slot past its end, and the
    ''' fill lands in the Catch with the rows added so far. DonorIDs are converted to Short, so IDs
    ''' outside that range also fail there.
    ''' </summary>
    Public Sub GetListOfDonorsDrop(ByRef cb As System.Windows.Forms.ComboBox, ByRef iDonor() As Short, Optional ByVal selectedID As Short = -1)
        'retrieves a list of donors and display it on the dropdown
        'iDonor are the id of each donor in the dropdown list, creating a correspondency
        Dim objDS As New DataSet
        Dim i As Short
        Dim strQuery As String

        ' SeeSpecialDonors decides whether special donors appear; either way only rows with Active
        ' = 1 are loaded.
        If SeeSpecialDonors = True Then
            strQuery = "SELECT DonorID, FirstName,LastName FROM Donors WHERE Active = 1"
        Else
            strQuery = "SELECT DonorID, FirstName,LastName FROM Donors WHERE Active = 1 AND SpecialDonor = 0"
        End If

        cb.BeginUpdate()
        Try
            objDS = QuerryDatabase(strQuery, "Donor")

            'clear the dropdown if something comes from the function
            cb.Items.Clear()

            For i = 0 To objDS.Tables("Donor").Rows.Count - 1
                cb.Items.Add(objDS.Tables("Donor").Rows(i).Item("FirstName") & " " & objDS.Tables("Donor").Rows(i).Item("LastName"))
                iDonor(i) = CShort(objDS.Tables("Donor").Rows(i).Item("DonorID"))
                ' A matching selectedID puts that donor's name into the combo text.
                If iDonor(i) = selectedID Then
                    cb.Text = objDS.Tables("Donor").Rows(i).Item("FirstName") & " " & objDS.Tables("Donor").Rows(i).Item("LastName")
                End If
            Next
            'set default index to 0 (necessary to call cbDonor_SelectedIndexChanged())
            If objDS.Tables("Donor").Rows.Count > 0 And selectedID = -1 Then
                ' Index 0 is chosen only when rows exist and no selectedID was passed. Example:
                ' three donors and selectedID -1 select the first donor; selectedID 42 leaves
                ' SelectedIndex alone and relies on the text set in the loop.
                cb.SelectedIndex = 0
                cb.Select()
            End If

            'deallocate variable
            objDS.Dispose()
            cb.EndUpdate()

        Catch e As Exception
            cb.EndUpdate()
            ' The message includes the connection string from ConnexString, the query and the full
            ' exception text, and it appears before dbError runs.
            MessageBox.Show("Problem with DB access-" & Chr(10) & Chr(10) & _
                            "   connection: " & ConnexString() & vbCrLf & vbCrLf & _
                            "            query: " & strQuery & vbCrLf & vbCrLf & vbCrLf & e.ToString)
            dbError()

        End Try
        'end the sub procedure
    End Sub
    ''' <summary>
    ''' Maps a stored donor type code to its label: 0 gives "-", 1 to 4 give the four named kinds,
    ''' and any other value, e.g. 7 or -1, gives "Other".
    ''' </summary>
    Public Function GetDonorType(ByVal type As Short) As String
        'Sets the type based on the number
        Select Case type
            Case 0
                Return "-"
            Case 1
                Return "Individual"
            Case 2
                Return "Corporation"
            Case 3
                Return "Organization"
            Case 4
                Return "Foundation"
            Case Else
                Return "Other"
        End Select

    End Function
    ''' <summary>
    ''' Maps a title code to its text: 0 gives "-", 1 to 3 give Mr., Mrs. and Ms., and every other
    ''' value, including 4 and negatives, falls to "Miss".
    ''' </summary>
    Public Function GetDonorTitle(ByVal title As Short) As String
        'Sets the title based on the number
        Select Case title
            Case 0
                Return "-"
            Case 1
                Return "Mr."
            Case 2
                Return "Mrs."
            Case 3
                Return "Ms."
            Case Else
                Return "Miss"
        End Select

    End Function
    ''' <summary>
    ''' Only 0 reads as "M"; every other code, not just 1, reads as "F".
    ''' </summary>
    Public Function GetDonorSex(ByVal sex As Short) As String
        'Sets the sex based on the number
        Select Case sex
            Case 0
                Return "M"
            Case Else
                Return "F"
        End Select
    End Function
    ''' <summary>
    ''' Inverse of GetDonorSex: True stores 0 and False stores 1, so GetDonorSex(SetDonorSex(True))
    ''' gives "M".
    ''' </summary>
    Public Function SetDonorSex(ByVal rMale As Boolean) As Short
        If rMale = True Then
            Return 0
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Inserts one donor from 40 positional values, 0 to 39, in the column order of the INSERT
    ''' list. String columns are quoted and passed through SqlText. Indexes 3, 4, 5, 7, 17, 23, 25,
    ''' 27 and 29 to 33 are joined in bare, so they must already be valid SQL literals. Fewer than
    ''' 40 values raise an index error, which the handler turns into False.
    ''' </summary>
    Public Function InsertDonor(ByVal ParamArray ParameterValues() As Object) As Boolean
        'Adds a donor record to the Donors database table
        On Error GoTo DBError
        ExecuteCommand("INSERT INTO [Donors] (FirstName, " & "MiddleInitial, LastName, dTitle, Sex, dType, " & _
                       "[BirthDate], dMaritalStatus, JobTitle, Company, SSN, PhoneHome, PhoneWork, PhoneMobile, Email, Address1, Address2, BadAddress, City, State, Zip, Country, AddDate, AddUser, " & _
                       "ModifyDate, ModifyUser, Misc, Active, Nickname, SpecialDonor, nocall, nomail, noexchange, deceased, cDonorID, HFirstName, HMI, HLastName, HNickName, HBirthDate) " & _
                       "VALUES ('" & _
                       SqlText(ParameterValues(0)) & _
                       "','" & _
                       SqlText(ParameterValues(1)) & _
                       "','" & _
                       SqlText(ParameterValues(2)) & _
                       "'," & _
                       ParameterValues(3) & _
                       "," & _
                       ParameterValues(4) & _
                       "," & _
                       ParameterValues(5) & _
                       ",'" & _
                       SqlText(ParameterValues(6)) & _
                       "'," & _
                       ParameterValues(7) & _
                       ",'" & _
                       SqlText(ParameterValues(8)) & _
                       "','" & _
                       SqlText(ParameterValues(9)) & _
                       "','" & _
                       SqlText(ParameterValues(10)) & _
                       "','" & _
                       SqlText(ParameterValues(11)) & _
                       "','" & _
                       SqlText(ParameterValues(12)) & _
                       "','" & _
                       SqlText(ParameterValues(13)) & _
                       "','" & _
                       SqlText(ParameterValues(14)) & _
                       "','" & _
                       SqlText(ParameterValues(15)) & _
                       "','" & _
                       SqlText(ParameterValues(16)) & _
                       "'," & _
                       ParameterValues(17) & _
                       ",'" & _
                       SqlText(ParameterValues(18)) & _
                       "','" & _
                       SqlText(ParameterValues(19)) & _
                       "','" & _
                       SqlText(ParameterValues(20)) & _
                       "','" & _
                       SqlText(ParameterValues(21)) & _
                       "','" & _
                       SqlText(ParameterValues(22)) & _
                       "'," & _
                       ParameterValues(23) & _
                       ",'" & _
                       SqlText(ParameterValues(24)) & _
                       "'," & _
                       ParameterValues(25) & _
                       ",'" & _
                       SqlText(ParameterValues(26)) & _
                       "'," & _
                       ParameterValues(27) & _
                       ",'" & _
                       SqlText(ParameterValues(28)) & _
                       "'," & _
                       ParameterValues(29) & _
                       "," & _
                       ParameterValues(30) & _
                       "," & _
                       ParameterValues(31) & _
                       "," & _
                       ParameterValues(32) & _
                       "," & _
                       ParameterValues(33) & _
                       ",'" & _
                       SqlText(ParameterValues(34)) & _
                       "','" & _
                       SqlText(ParameterValues(35)) & _
                       "','" & _
                       SqlText(ParameterValues(36)) & _
                       "','" & _
                       SqlText(ParameterValues(37)) & _
                       "','" & _
                       SqlText(ParameterValues(38)) & _
                       "','" & _
                       SqlText(ParameterValues(39)) & _
                       "')")
        Dim idDonor As Short
        ' The new DonorID is found by a LIKE match on first and last name, taking the first row
        ' returned. With two donors of the same name, the ID may belong to the other one; no match
        ' gives 0.
        idDonor = modDatabase.GetDonorId(ParameterValues(0), ParameterValues(2))
        ' Passes to InsertOccasions the new ID, BirthDate (6), the constant 1, an empty string,
        ' AddUser (23), AddDate (22), ModifyUser (25) and ModifyDate (24).
        modDatabase.InsertOccasions(idDonor, ParameterValues(6), 1, "", ParameterValues(23), ParameterValues(22), ParameterValues(25), ParameterValues(24))
        Return True
' Any error from the insert, from the ID lookup (which rethrows) or from InsertOccasions ends
' here, so False can come back after the donor row was already written.
DBError:
        Return False
    End Function
End Module
End Namespace
