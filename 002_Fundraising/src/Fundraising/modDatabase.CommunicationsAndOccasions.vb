Namespace fundraising
Partial Public Module modDatabase

#Region "Communications"
    ''' <summary>
    ''' Prefixing "" turns any value into text, with Nothing becoming empty. Each single quote is
    ''' then doubled so the text fits inside a quoted SQL literal, for example "St. Mary's" becomes
    ''' "St. Mary''s".
    ''' </summary>
    Private Function SqlLiteral(ByVal value As Object) As String
        Return Replace("" & value, "'", "''")
    End Function

    ''' <summary>
    ''' Parameter order: 0 id, 1 aDate, 2 aType, 3 idCampaign, 4 Response, 5 AddUser, 6 AddDate, 7
    ''' ModifyUser, 8 ModifyDate. Numeric values go in unquoted, and text and dates go in quoted
    ''' through SqlLiteral.
    ''' </summary>
    Public Function UpdateCommunications(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo err_

        ExecuteCommand("UPDATE [Donors_Communications] SET [aDate] = '" & SqlLiteral(ParameterValues(1)) & "', [aType] = " & ParameterValues(2) & ", idCampaign = " & ParameterValues(3) & ", Response = '" & SqlLiteral(ParameterValues(4)) & "', AddUser = " & ParameterValues(5) & ", AddDate = '" & SqlLiteral(ParameterValues(6)) & "', ModifyUser = " & ParameterValues(7) & ", ModifyDate = '" & SqlLiteral(ParameterValues(8)) & "' WHERE (id = " & ParameterValues(0) & ")")

        ' cmdFailed is not consulted here, so True only means that no exception was raised.
        Return True

' The normal path returns above this label, so it is reached only when an error jumps here.
err_:
        Return False
    End Function

    Public Function DeleteCommunications(ByVal ID As Short) As Boolean
        On Error GoTo err_

        ExecuteCommand("DELETE FROM Donors_Communications WHERE id = " & ID)
        ' A failure that ExecuteCommand records in cmdFailed, rather than raising, still turns
        ' into False.
        Return Not cmdFailed

err_:
        Return False
    End Function

    ''' <summary>
    ''' ds is replaced by the query result in table "Comm". True does not mean a row was found, so
    ''' callers must check Rows.Count.
    ''' </summary>
    Public Function GetCommunicationsInfo(ByRef ds As System.Data.DataSet, ByVal ID As Short) As Boolean
        On Error GoTo err_

        Dim sSQL As String = "SELECT * FROM [Donors_Communications] WHERE id = " & ID.ToString()
        ds = QuerryDatabase(sSQL, "Comm")
        Return True

err_:
        Return False
    End Function

    ''' <summary>
    ''' Returns the largest id by loading every row in ascending order and taking the last one, for
    ''' example ids 3, 7, 12 give 12.
    ''' </summary>
    Public Function GetCommunicationsId() As Short
        On Error GoTo err_

        Dim ds As New System.Data.DataSet
        Dim SQL As String

        ' query the db
        SQL = "SELECT * FROM [Donors_Communications] ORDER BY id"
        ds = QuerryDatabase(SQL, "Comm")

        ' With no rows the If is skipped and execution falls into err_, so an empty table and a
        ' failed query both return 0.
        If ds.Tables("Comm").Rows.Count > 0 Then
            Return ds.Tables("Comm").Rows(ds.Tables("Comm").Rows.Count - 1).Item("id")
        End If

err_:
        Return 0

    End Function
#End Region

#Region "Occasions"

    ''' <summary>
    ''' The inner join on Users through AddUser supplies the Username column, so an occasion whose
    ''' AddUser has no Users row is left out of the list.
    ''' </summary>
    Public Sub GetListOfOccasions(ByRef lv As System.Windows.Forms.ListView, ByVal DonorID As Short, Optional ByVal SelectID As Short = -1)
        lv.BeginUpdate()
        Try

            Dim ds As New System.Data.DataSet
            Dim SQL As String
            Dim l As System.Windows.Forms.ListViewItem
            Dim i As Short

            SQL = "SELECT * FROM Donors_Occasions, Users WHERE AddUser = UserID AND idDonor = " & DonorID
            ds = QuerryDatabase(SQL, "DO")


            ' fill the ListView with the donor's occasions
            lv.Items.Clear()

            For i = 0 To ds.Tables("DO").Rows.Count - 1
                l = lv.Items.Add(Format(CDate(ds.Tables("DO").Rows(i).Item("aDate")), modOptions.DateFormat))
                ' Each row costs one extra query to turn OccasionTypeID into its name.
                l.SubItems.Add(GetOccasionsTypesString(CShort(ds.Tables("DO").Rows(i).Item("OccasionTypeID"))))
                l.SubItems.Add(ds.Tables("DO").Rows(i).Item("Username"))
                If Not IsDBNull(ds.Tables("DO").Rows(i).Item("details")) Then
                    l.SubItems.Add(ds.Tables("DO").Rows(i).Item("details"))
                Else
                    l.SubItems.Add("")
                End If
                ' Tag keeps the occasion id, which is what SelectID is compared with below.
                l.Tag = ds.Tables("DO").Rows(i).Item("id") ' create ID

                ' select item if needed
                If SelectID = l.Tag Then
                    l.Selected = True
                End If
            Next

            ' Select gives the ListView focus so the chosen row shows as highlighted.
            lv.Select()

            ds.Dispose()
            lv.EndUpdate()

        Catch ex As Exception
            ' EndUpdate is repeated here because the normal path's call is skipped on an
            ' exception, and without it the list would stay frozen after BeginUpdate.
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' Returns "error" when zero or several types match the id, and also after dbError when the
    ''' query throws.
    ''' </summary>
    Public Function GetOccasionsTypesString(ByVal type As Short) As String
        Dim SQL As String
        SQL = "SELECT * FROM [Donors_Occasions_Types] WHERE idOccasionType = " & type

        Try
            Dim ds As New System.Data.DataSet
            ds = QuerryDatabase(SQL, "DOT")
            If ds.Tables(0).Rows.Count = 1 Then
                Return ds.Tables(0).Rows(0).Item("name")
            Else
                Return "error"
            End If

        Catch ex As Exception
            dbError()
            Return "error"
        End Try
    End Function

    ''' <summary>
    ''' Parameter order: 0 idDonor, 1 aDate, 2 OccasionTypeID, 3 details, 4 AddUser, 5 AddDate, 6
    ''' ModifyUser, 7 ModifyDate. cmdFailed is not checked, so True means only that no exception was
    ''' raised.
    ''' </summary>
    Public Function InsertOccasions(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo err_

        ' perform the insertion
        ExecuteCommand("INSERT INTO [Donors_Occasions] (idDonor, [aDate], [OccasionTypeID], details, AddUser, AddDate, ModifyUser, ModifyDate) VALUES (" & ParameterValues(0) & ",'" & SqlLiteral(ParameterValues(1)) & "'," & ParameterValues(2) & ",'" & SqlLiteral(ParameterValues(3)) & "'," & ParameterValues(4) & ",'" & SqlLiteral(ParameterValues(5)) & "'," & ParameterValues(6) & ",'" & SqlLiteral(ParameterValues(7)) & "')")

        Return True

err_:
        Return False ' error on INSERT
    End Function

    ''' <summary>
    ''' Index 0 is the occasion id here, and indexes 1 to 7 match those of InsertOccasions. idDonor
    ''' is not changed.
    ''' </summary>
    Public Function UpdateOccasions(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo err_

        ExecuteCommand("UPDATE [Donors_Occasions] SET [aDate] = '" & SqlLiteral(ParameterValues(1)) & "', [OccasionTypeID] = " & ParameterValues(2) & ", details = '" & SqlLiteral(ParameterValues(3)) & "', AddUser = " & ParameterValues(4) & ", AddDate = '" & SqlLiteral(ParameterValues(5)) & "', ModifyUser = " & ParameterValues(6) & ", ModifyDate = '" & SqlLiteral(ParameterValues(7)) & "' WHERE (id = " & ParameterValues(0) & ")")

        Return True

err_:
        Return False
    End Function

    Public Function DeleteOccasions(ByVal ID As Short) As Boolean
        On Error GoTo err_

        ExecuteCommand("DELETE FROM Donors_Occasions WHERE id = " & ID)
        Return Not cmdFailed

err_:
        Return False
    End Function

    Public Function GetOccasionsInfo(ByRef ds As System.Data.DataSet, ByVal ID As Short) As Boolean
        On Error GoTo err_

        Dim sSQL As String = "SELECT * FROM [Donors_Occasions] WHERE id = " & ID.ToString()
        ds = QuerryDatabase(sSQL, "DO")
        Return True

err_:
        Return False
    End Function

    ''' <summary>
    ''' Works like GetCommunicationsId: the highest id, or 0 when the table is empty or the query
    ''' fails.
    ''' </summary>
    Public Function GetOccasionsId() As Short
        On Error GoTo err_

        Dim ds As New System.Data.DataSet
        Dim SQL As String

        ' query the db
        SQL = "SELECT * FROM [Donors_Occasions] ORDER BY id"
        ds = QuerryDatabase(SQL, "DO")

        If ds.Tables("DO").Rows.Count > 0 Then
            Return ds.Tables("DO").Rows(ds.Tables("DO").Rows.Count - 1).Item("id")
        End If

err_:
        Return 0
    End Function

    Public Function OccasionExists(ByVal idDonor As Short, ByVal aDate As Date, ByVal aType As Short) As Boolean
        On Error GoTo err_

        Dim ds As New System.Data.DataSet
        Dim SQL As String

        ' The date is written as text in modOptions.DateFormat, so a match relies on the database
        ' comparing aDate against that form.
        SQL = "SELECT * FROM [Donors_Occasions] WHERE idDonor = " & idDonor & " AND aDate = '" & Format(aDate, modOptions.DateFormat) & "' AND OccasionTypeID = " & aType
        ds = QuerryDatabase(SQL, "do")

        ' A query error also ends at err_ and returns False, which looks the same as no matching
        ' occasion.
        If ds.Tables("do").Rows.Count > 0 Then
            Return True
        End If

err_:
        Return False
    End Function

    Public Sub GetListOfOccasionsTypes(ByRef lv As System.Windows.Forms.ListView, ByVal ShowDeleted As Short, Optional ByVal SelectID As Short = -1)
        lv.BeginUpdate()
        Try
            Dim ds As New System.Data.DataSet
            Dim SQL As String
            Dim l As System.Windows.Forms.ListViewItem
            Dim i As Short

            ' ShowDeleted is placed directly into the Active filter, so 1 lists active types and 0
            ' lists inactive ones.
            SQL = "SELECT * FROM [Donors_Occasions_Types] WHERE Active = " & ShowDeleted
            ds = QuerryDatabase(SQL, "DOT")


            ' fill the ListView with the occasion types
            lv.Items.Clear()

            For i = 0 To ds.Tables("DOT").Rows.Count - 1
                l = lv.Items.Add(ds.Tables("DOT").Rows(i).Item("name"))
                l.Tag = ds.Tables("DOT").Rows(i).Item("IDOccasionType")

                If SelectID = l.Tag Then
                    l.Selected = True
                End If

            Next

            lv.Select()

            ds.Dispose()
            lv.EndUpdate()

        Catch ex As Exception
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' iOccasionTypes(i) holds the type id for combo item i, so the caller must size it to at least
    ''' the number of active types.
    ''' </summary>
    Public Sub GetListOfOccasionsTypesDrop(ByRef cb As System.Windows.Forms.ComboBox, ByRef iOccasionTypes() As Short, Optional ByVal SelectedID As Short = -1)
        Dim SQL As String

        SQL = "SELECT * FROM [Donors_Occasions_Types] WHERE Active = 1"

        cb.BeginUpdate()
        Try
            Dim ds As New System.Data.DataSet
            ds = QuerryDatabase(SQL, "DOT")

            cb.Items.Clear()


            Dim i As Short

            For i = 0 To ds.Tables("DOT").Rows.Count - 1
                cb.Items.Add(ds.Tables("DOT").Rows(i).Item("name"))
                iOccasionTypes(i) = ds.Tables("DOT").Rows(i).Item("IDOccasionType")
                If SelectedID = iOccasionTypes(i) Then
                    cb.Text = ds.Tables("DOT").Rows(i).Item("name")
                End If
            Next i

            ' The default -1 shows the first type. Any other id that matched no active row leaves
            ' the text as it was.
            If SelectedID = -1 And cb.Items.Count > 0 Then
                cb.Text = cb.Items(0)
            End If

            ds.Dispose()
            cb.EndUpdate()
        Catch ex As Exception
            cb.EndUpdate()
            ' Unlike GetListOfOccasions and GetListOfOccasionsTypes, this shows the connection,
            ' the query and the exception before calling dbError.
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                   "   connection: " & ConnexString() & vbCrLf & vbCrLf & _
                   "            query: " & SQL & vbCrLf & vbCrLf & vbCrLf & ex.ToString())
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' Parameter order: 0 name, 1 frequency, 2 Active. Only the name is quoted.
    ''' </summary>
    Public Function InsertOccasionsTypes(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo err_

        ' perform the insertion
        ExecuteCommand("INSERT INTO [Donors_Occasions_Types] ([name], [frequency], Active) VALUES ('" & SqlLiteral(ParameterValues(0)) & "'," & ParameterValues(1) & "," & ParameterValues(2) & ")")
        Return Not cmdFailed

err_:
        Return False ' error on INSERT
    End Function

    Public Function UpdateOccasionsTypes(ByVal id As Short, ByVal Name As String, ByVal frequency As Short, ByVal Active As Short) As Boolean
        On Error GoTo err_

        ' Active and frequency are written in unquoted, and the row is chosen by the type id.
        ExecuteCommand("UPDATE [Donors_Occasions_Types] SET [name] = '" & SqlLiteral(Name) & "', Active = " & Active & ", frequency = " & frequency & " WHERE (idOccasionTYpe = " & id & ")")
        Return Not cmdFailed

err_:
        Return False
    End Function

    ''' <summary>
    ''' ds is replaced by the matching type row in table "DOT". True is returned even when no row
    ''' matches.
    ''' </summary>
    Public Function GetOccasionsTypesInfo(ByRef ds As System.Data.DataSet, ByVal ID As Short) As Boolean
        On Error GoTo err_

        Dim sSQL As String = "SELECT * FROM [Donors_Occasions_Types] WHERE IDOccasionType = " & ID.ToString()
        ds = QuerryDatabase(sSQL, "DOT")
        Return True

err_:
        Return False
    End Function

#End Region

End Module

End Namespace
