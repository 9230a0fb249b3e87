Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Math
Imports System.Text
Imports Finisar.SQLite

Namespace fundraising
Partial Public Module modDatabase
    ''' <summary>
    ''' Shared SQLite connection that every local-database path locks on. The first query or command
    ''' opens it, and later calls reuse it.
    ''' </summary>
    Private cnnSQLite As New SQLiteConnection ' only one instance allowed
    ''' <summary>
    ''' ExecuteCommand clears this flag on entry and sets it to True in either catch block.
    ''' InsertUser and UpdateUser read it right after the call to report success.
    ''' </summary>
    Private cmdFailed As Boolean

    ''' <summary>
    ''' Builds the connection string for the backend chosen by optUseLocalDatabase. Every SQLite and
    ''' SQL Server path below calls it before opening a connection.
    ''' </summary>
    Private Function ConnexString() As String
    If optUseLocalDatabase Then
      Dim folderPath As New System.Text.StringBuilder()
      ' Formatting "{0}\{1}" with an empty second argument gives the executable's folder plus a
      ' trailing backslash, so appending the file name gives "<exe folder>\db1.db".
      folderPath.AppendFormat("{0}\{1}", _
      System.IO.Path.GetDirectoryName(Application.ExecutablePath), "")
      Dim dbSqLiteFileName As String = folderPath.ToString()
      dbSqLiteFileName &= "db1.db"
      Return "Data Source=" & dbSqLiteFileName & ";New=False;Version=3"
    Else
        ' An empty optDBuid selects integrated security; otherwise the uid and password are
        ' embedded. IIf evaluates both branches, which is harmless here because both are plain
        ' concatenations.
        Return "data source=" & optDBServer & IIf(optDBuid = "", ";Integrated Security=SSPI", ";uid=" & optDBuid & ";password=" & optDBpwd) & ";Initial Catalog=" & optDBdatabase
    End If
    End Function
    ''' <summary>
    ''' Runs on the thread that QuerryDatabase2 starts. After the delay it takes the same lock the
    ''' query routines hold, so the dispose waits for any fill or command in progress. Any exception
    ''' is swallowed inside this thread.
    ''' </summary>
    Private Sub SetConnection()
        'this code sucks, so we want to clean up after: the problem is that some sqlite functions use prepared statements 
        'and they keep the database file locked. I tried closing the statements, forget about disposing them after; tried to dispose the connection after reader.close() but the file stays busy and the application cannot shut down until the statements are cleaned. although the statements go out of scope. I will try a finalize member but they probably won't be called. 
        'the sub sleeps 5s just to let LastStatementInterface.Dispose() finish; then disposes the connection (which in turn disposes the statement)
        Try
    System.Threading.Thread.Sleep(5000)
    SyncLock cnnSQLite
    cnnSQLite.Dispose()
    End SyncLock
    Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns a new DataSet with the result in a table named strTable, or Nothing after a failure.
    ''' On the SQLite path the lock on the shared connection is held for the whole fill, so
    ''' concurrent calls run one at a time.
    ''' </summary>
    Private Function QuerryDatabase(ByVal sqlString As String, ByVal strTable As String) As DataSet
        'uses sqlite datatable adapter to return a dataset
        If optUseLocalDatabase Then
            Dim cnnSQLiteLocal As SQLiteConnection
            Dim dtaSQLite As SQLiteDataAdapter = Nothing
            Dim dtsSQLite As DataSet = Nothing
            SyncLock cnnSQLite
            Try
                ' Reuses the shared connection when it is open; otherwise it sets the string and
                ' opens it. Unlike QuerryDatabase2, no dispose thread is started here.
                If cnnSQLite.State = ConnectionState.Open Then
                    'and reuse it
                    cnnSQLiteLocal = cnnSQLite
                Else
                    'First time open: we will open and close only once per desktop application lifetime
                    cnnSQLite.ConnectionString = ConnexString()
                    cnnSQLite.Open()
                    cnnSQLiteLocal = cnnSQLite
                End If
                dtaSQLite = New SQLiteDataAdapter(sqlString, cnnSQLiteLocal)
                dtsSQLite = New DataSet
                dtaSQLite.Fill(dtsSQLite, strTable)
                '-----------------------------------------------------
                QuerryDatabase = dtsSQLite
                ' Exit Function still runs the Finally block, so the adapter and its command are
                ' disposed before the caller gets the data. The DataSet remains usable because
                ' Fill has already copied the rows into it.
                Exit Function
            Catch ex As Exception
                ' After the message no return value has been set, so the caller receives Nothing
                ' and must check for it.
                MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                 "   connection: " & ConnexString() & vbNewLine & vbNewLine & _
                 "            query: " & sqlString & vbNewLine & vbNewLine & _
                 vbNewLine & ex.ToString)
            Finally
                ' Disposes the select command explicitly as well as the adapter, because the
                ' shared connection itself stays open.
                If dtaSQLite IsNot Nothing Then
                    If dtaSQLite.SelectCommand IsNot Nothing Then dtaSQLite.SelectCommand.Dispose()
                    dtaSQLite.Dispose()
                End If
            End Try
            End SyncLock
        Else
            ' The SQL Server path opens a fresh connection on each call and closes it in Finally,
            ' so nothing is shared between calls or locked.
            Dim c As New SqlClient.SqlConnection
            Dim cs As String = ConnexString()
            Dim daSql As SqlClient.SqlDataAdapter = Nothing
            Dim dsSql As DataSet = Nothing
            Try
                c.ConnectionString = cs
                c.Open()
                daSql = New SqlClient.SqlDataAdapter(sqlString, c)
                dsSql = New DataSet
                daSql.Fill(dsSql, strTable)
                c.Close()
                Return dsSql
            Catch ex As Exception
                MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                 "   connection: " & cs & vbNewLine & vbNewLine & _
                 "            query: " & sqlString & vbNewLine & vbNewLine & _
                 vbNewLine & ex.ToString)
                Return Nothing
            Finally
                ' Close may already have run in the Try block; calling Close on a closed
                ' SqlConnection is allowed, so the second call is harmless.
                c.Close()
            End Try
        End If
    End Function
    ''' <summary>
    ''' Works like QuerryDatabase but fills the caller's DataSet, which must not be Nothing. If a
    ''' table named strTable already exists in it, Fill adds the new rows to that table. Errors are
    ''' shown rather than thrown.
    ''' </summary>
    Private Sub QuerryDatabase2(ByRef dtSet As DataSet, ByVal sqlString As String, ByVal strTable As String)
        'uses sqlite datatable adapter to store resulting data in ref dataset
        If optUseLocalDatabase Then
            Dim cnnSQLiteLocal As SQLiteConnection
            Dim dtaSQLite As SQLiteDataAdapter = Nothing
            SyncLock cnnSQLite
            Try
                If cnnSQLite.State = ConnectionState.Open Then
                    'and reuse it
                    cnnSQLiteLocal = cnnSQLite
                Else
                    'First time open: we will open and close only once per desktop application lifetime
                    cnnSQLite.ConnectionString = ConnexString()
                    cnnSQLite.Open()
                    cnnSQLiteLocal = cnnSQLite
                    ' Only on the first open does this start SetConnection on another thread. That
                    ' thread sleeps and then waits for the lock, which this call holds until its
                    ' fill finishes.
                    Dim newThread As New System.Threading.Thread(AddressOf SetConnection)
                    newThread.Start()
                End If
                dtaSQLite = New SQLiteDataAdapter(sqlString, cnnSQLiteLocal)
                dtaSQLite.Fill(dtSet, strTable)
            Catch ex As Exception
                MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                 "   connection: " & ConnexString() & vbNewLine & vbNewLine & _
                 "            query: " & sqlString & vbNewLine & vbNewLine & _
                 vbNewLine & ex.ToString)
            Finally
                If dtaSQLite IsNot Nothing Then
                    If dtaSQLite.SelectCommand IsNot Nothing Then dtaSQLite.SelectCommand.Dispose()
                    dtaSQLite.Dispose()
                End If
            End Try
            End SyncLock
        Else
            Dim c As New SqlClient.SqlConnection
            Dim cs As String = ConnexString()
            Dim daSql As SqlClient.SqlDataAdapter = Nothing
            Try
                c.ConnectionString = cs
                c.Open()
                daSql = New SqlClient.SqlDataAdapter(sqlString, c)
                daSql.Fill(dtSet, strTable)
                c.Close()
            Catch ex As Exception
                MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                 "   connection: " & cs & vbNewLine & vbNewLine & _
                 "            query: " & sqlString & vbNewLine & vbNewLine & _
                 vbNewLine & ex.ToString)
            Finally
                c.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Runs a statement that returns no rows, such as the INSERT and UPDATE built below. Failures
    ''' are shown and recorded in cmdFailed instead of being thrown.
    ''' </summary>
    Private Sub ExecuteCommand(ByVal sqlString As String)
        'uses sqlite DbCommand.ExecuteQuery to run a sql statement (typically update or insert)
        cmdFailed = False
        If optUseLocalDatabase Then
            Dim cs As String = ConnexString()
            SyncLock cnnSQLite
            Try
                Dim cnnSQLiteLocal As SQLiteConnection
                If cnnSQLite.State = ConnectionState.Open Then
                    'and reuse it
                    cnnSQLiteLocal = cnnSQLite
                Else
                    'First time open: we will open and close only once per desktop application lifetime
                    cnnSQLite.ConnectionString = ConnexString()
                    cnnSQLite.Open()
                    cnnSQLiteLocal = cnnSQLite
                End If
                ' Using disposes the command as soon as it completes, while the shared connection
                ' stays open for later calls.
                Using dbcSQLite As New SQLiteCommand
                dbcSQLite.Connection = cnnSQLiteLocal
                dbcSQLite.CommandText = sqlString
                dbcSQLite.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                cmdFailed = True
                MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                 "   connection: " & cs & vbNewLine & vbNewLine & _
                 "            query: " & sqlString & vbNewLine & vbNewLine & _
                 vbNewLine & ex.ToString)
            End Try
            End SyncLock
        Else
            Dim cs As String = ConnexString()
            Dim cnnSqlServer As SqlConnection = Nothing
            Try
                ' Each call opens its own SQL Server connection, separate from the SQLite lock.
                cnnSqlServer = New SqlConnection(cs)
                cnnSqlServer.Open()
                Dim sqlComm As New SqlClient.SqlCommand
                sqlComm.Connection = cnnSqlServer
                sqlComm.CommandText = sqlString
                sqlComm.ExecuteNonQuery()
                cnnSqlServer.Close()
            Catch ex As Exception
                cmdFailed = True
                MessageBox.Show("Problem with DB access-" & vbLf & vbLf & _
                                "   connection: " & cs & vbNewLine & vbNewLine & _
                                "            query: " & sqlString & vbNewLine & vbNewLine & _
                                vbNewLine & ex.ToString)
            Finally
                cnnSqlServer.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Shows dbErrorText1 and dbErrorText2 on two lines with a critical icon. The user helpers
    ''' below call it from their catch blocks.
    ''' </summary>
    Public Sub dbError()
        MsgBox(dbErrorText1 & vbCrLf & dbErrorText2, MsgBoxStyle.Critical, errorTitle)
    End Sub
    Public Sub netError()
        MsgBox(netErrorText, MsgBoxStyle.Critical, errorTitle)
    End Sub
    ''' <summary>
    ''' Maps three option flags to a type code by priority: opt1 wins, then opt2. Code 3 is returned
    ''' whenever neither of those is set, even if opt3 is False. Example: (False, True, True) gives
    ''' 2.
    ''' </summary>
    Public Function SetUserType(ByVal opt1 As Boolean, ByVal opt2 As Boolean, ByVal opt3 As Boolean) As Short
        If (opt1) Then
            Return 1
        ElseIf (opt2) Then
            Return 2
        Else
            Return 3
        End If
    End Function
    ''' <summary>
    ''' Inverse of SetUserType. Parameter 0 is the code, and parameters 1 to 3 are late-bound
    ''' controls with a Checked property. Exactly one box ends up checked, and any code other than 1
    ''' or 2 checks the third.
    ''' </summary>
    Public Sub GetUserType(ByVal ParamArray ParameterValues() As Object)
        'usage: GetUserType(1, Me.cbVolunteers, Me.cbFundraising, Me.cbAdmin)

        If ParameterValues(0) = 1 Then
            ParameterValues(1).checked = True
            ParameterValues(2).checked = False
            ParameterValues(3).checked = False
        ElseIf ParameterValues(0) = 2 Then
            ParameterValues(1).checked = False
            ParameterValues(2).checked = True
            ParameterValues(3).checked = False
        Else
            ParameterValues(1).checked = False
            ParameterValues(2).checked = False
            ParameterValues(3).checked = True
        End If
    End Sub
    Public Function SetUserRights(ByVal usrName As String, ByVal chk0 As Boolean, ByVal chk1 As Boolean, ByVal chk2 As Boolean, ByVal chk3 As Boolean, ByVal chk4 As Boolean, ByVal chk5 As Boolean, ByVal chk6 As Boolean, ByVal chk7 As Boolean, ByVal chk8 As Boolean, ByVal chk9 As Boolean, ByVal chk10 As Boolean, ByVal chk11 As Boolean, ByVal chk12 As Boolean, ByVal chk13 As Boolean, ByVal chk14 As Boolean, ByVal chk15 As Boolean) As String
        ' Each Boolean becomes "True" or "False" and is followed by a semicolon, e.g.
        ' "True;False;...;True;". Because of the trailing separator, Split later yields 17 pieces,
        ' the last one empty.
        Dim Rights As String = chk0 & ";" & chk1 & ";" & chk2 & ";" & chk3 & ";" & chk4 & ";" & chk5 & ";" & chk6 & ";" & chk7 & ";" & chk8 & ";" & chk9 & ";" & chk10 & ";" & chk11 & ";" & chk12 & ";" & chk13 & ";" & chk14 & ";" & chk15 & ";"
        ' The user name is the second argument here, so the stored value must be decoded with the
        ' same name, as GetUserRights and GetUserRightsArray do.
        Return EasyEncrypt(Rights, usrName)
    End Function
    ''' <summary>
    ''' Expects 17 values: the stored rights string, then 16 checkboxes in the same order as chk0 to
    ''' chk15 in SetUserRights. CBool turns each "True" or "False" back into a flag.
    ''' </summary>
    Public Sub GetUserRights(ByVal usrName As String, ByVal ParamArray ParameterValues() As Object)
        'usage: GetUserRights(UserName, dbUserRightsTxt, Me.chkDosome, Me.chkshowme, Me.chkNo1Wanted, Me.chkNo2Wanted, Me.chkNo3Wanted)
        'parameter 0: encrypted user rights, all the others: checkboxes
        Dim Rights As String = EasyDecrypt(ParameterValues(0), usrName)
        Dim splitTable As String()
        splitTable = Split(Rights, ";")
        Dim i As Short
        For i = 0 To 15
            ' The index i + 1 skips the rights string held at position 0.
            ParameterValues(i + 1).Checked = CBool(splitTable(i))
        Next
    End Sub
    ''' <summary>
    ''' Decodes the stored rights into the shared usrRights array, for code that checks rights
    ''' without checkboxes.
    ''' </summary>
    Public Sub GetUserRightsArray(ByVal usrName As String, ByVal RightsEncrypted As String)
        Dim Rights As String = EasyDecrypt(RightsEncrypted, usrName)
        Dim splitTable As String()
        splitTable = Split(Rights, ";")
        Dim i As Short
        For i = 0 To 15
            ' Copies pieces 0 to 15; the empty piece at index 16 from the trailing separator is
            ' ignored.
            usrRights(i) = splitTable(i)
        Next
        ' The last flag, chk15 in SetUserRights, is also kept on its own in SeeSpecialDonors.
        SeeSpecialDonors = splitTable(15)
    End Sub
    ''' <summary>
    ''' Returns True when no row has this name, or when the only match is the record ExceptID, so an
    ''' edit can keep its own name. Example: saving user 5 under its current name finds one row with
    ''' UserID 5 and returns True. With the default of -1, any match means the name is taken. On
    ''' error dbError runs and the result is False.
    ''' </summary>
    Public Function UniqueUsername(ByVal Username As String, Optional ByVal ExceptID As Short = -1) As Boolean
        Try
            Dim dtsCheck As New DataSet
            ' Doubling single quotes keeps a name containing an apostrophe inside the SQL literal.
            Dim sqlCheck As String = "SELECT * FROM [Users] WHERE [Username]='" & Replace(Username, "'", "''") & "'"
            dtsCheck = QuerryDatabase(sqlCheck, "User")
            If dtsCheck.Tables("User").Rows.Count = 0 Then Return True
            If dtsCheck.Tables("User").Rows.Count = 1 And _
             dtsCheck.Tables("User").Rows(0).Item("UserID") = ExceptID Then Return True
            Return False
        Catch ex As Exception
            dbError()
        End Try
    End Function
    ''' <summary>
    ''' Returns True only if ExecuteCommand left cmdFailed False. Active * -1 turns True (-1) into 1
    ''' and False into 0. The Password value is written as given, while IsValid matches against
    ''' EasyEncrypt(Password, UserName), so only a password stored in that form can log in.
    ''' </summary>
    Public Function InsertUser(ByVal UserName As String, ByVal Password As String, ByVal Details As String, ByVal UserType As Short, ByVal UserRights As String, ByVal Active As Boolean) As Boolean
        On Error GoTo err_InsertUser
        ExecuteCommand("INSERT INTO [Users] (UserName, [Password], Details, UserType, UserRights, [Active]) VALUES ('" & Replace(UserName, "'", "''") & "','" & Replace(Password, "'", "''") & "','" & Replace(Details, "'", "''") & "'," & UserType & ",'" & Replace(UserRights, "'", "''") & "'," & Active * -1 & ")")
        ' Return leaves before the label, so err_InsertUser is reached only through On Error.
        Return Not cmdFailed
err_InsertUser:
        Return False
    End Function
    ''' <summary>
    ''' Like InsertUser, but rewrites every column of the row with the given UserID. Success is
    ''' again read from cmdFailed.
    ''' </summary>
    Public Function UpdateUser(ByVal UserID As Short, ByVal UserName As String, ByVal Password As String, ByVal Details As String, ByVal UserType As Short, ByVal UserRights As String, ByVal Active As Boolean) As Boolean
        On Error GoTo err_UpdateUser
        ExecuteCommand("UPDATE [Users] SET UserName = '" & Replace(UserName, "'", "''") & "', [Password]= '" & Replace(Password, "'", "''") & "', Details = '" & Replace(Details, "'", "''") & "', UserType = " & UserType & ", UserRights = '" & Replace(UserRights, "'", "''") & "', [Active] = " & Active * -1 & " WHERE (UserID = " & UserID & ")")
        Return Not cmdFailed
err_UpdateUser:
        Return False
    End Function
    ''' <summary>
    ''' Lists active or inactive users with the name as text and the UserID in Tag. It selects the
    ''' item whose id equals SelectId, so the default -1 selects none while no UserID is -1.
    ''' </summary>
    Public Sub GetListOfUsers(ByRef lv As ListView, ByVal Active As Boolean, Optional ByVal SelectId As Short = -1)
        lv.BeginUpdate()
        Try
            Dim dsUsers As New DataSet
            Dim lvItem As ListViewItem
            Dim sqlGrants As String
            sqlGrants = "SELECT UserName,UserID FROM [Users] WHERE Active = " & Active * -1
            dsUsers = QuerryDatabase(sqlGrants, "User")
            lv.Items.Clear()
            Dim i As Short
            For i = 0 To dsUsers.Tables("User").Rows.Count - 1
                lvItem = lv.Items.Add(dsUsers.Tables("User").Rows(i).Item("UserName"))
                lvItem.Tag = dsUsers.Tables("User").Rows(i).Item("UserID")
                If SelectId = lvItem.Tag Then lvItem.Selected = True
            Next
            ' Gives the list focus so the selected item is highlighted.
            lv.Select()
            dsUsers.Dispose()
            lv.EndUpdate()
        Catch ex As Exception
            ' EndUpdate also runs on the error path, so the list resumes drawing after a failure
            ' too.
            lv.EndUpdate()
            dbError()
        End Try
    End Sub
    ''' <summary>
    ''' Fills cb with active user names and writes each UserID into iUser at the same index, so
    ''' iUser(cb.SelectedIndex) gives the chosen user. The caller must size iUser for every row; an
    ''' out-of-range index ends in dbError.
    ''' </summary>
    Public Sub GetListOfUsersDrop(ByRef cb As ComboBox, ByRef iUser() As Short)
        cb.BeginUpdate()
        Try
            Dim dsUsers As New DataSet
            ' Active = 1 matches the value that Active * -1 writes for True.
            Dim sqlUsers As String = "SELECT UserID, Username FROM Users WHERE Active = 1"
            dsUsers = QuerryDatabase(sqlUsers, "Users")
            cb.Items.Clear()
            Dim i As Short
            For i = 0 To dsUsers.Tables("Users").Rows.Count - 1
                cb.Items.Add(dsUsers.Tables("Users").Rows(i).Item("Username"))
                iUser(i) = dsUsers.Tables("Users").Rows(i).Item("UserID")
            Next
            dsUsers.Dispose()
            cb.EndUpdate()
        Catch ex As Exception
            cb.EndUpdate()
            dbError()
        End Try
    End Sub
    ''' <summary>
    ''' Replaces ds with the query result in table "User". It returns True even when no row matches
    ''' or QuerryDatabase returned Nothing after its own message; only a raised error gives False.
    ''' </summary>
    Public Function GetUserInfo(ByRef ds As DataSet, ByVal UserID As Short) As Boolean
        On Error GoTo err_GetUserInfo
        ds = QuerryDatabase("SELECT * FROM Users WHERE UserID = " & UserID, "User")
        Return True
err_GetUserInfo:
        Return False
    End Function
    ''' <summary>
    ''' Returns the Username of the matching row. It returns "" when no row matches or when an error
    ''' occurs, including a Nothing result from QuerryDatabase.
    ''' </summary>
    Public Function GetUserName(ByVal UserID As Short) As String
        On Error GoTo err_GetUserName
        Dim dsUsers As New DataSet
        dsUsers = QuerryDatabase("SELECT * FROM Users WHERE UserID = " & UserID, "User")
        If dsUsers.Tables("User").Rows.Count > 0 Then Return dsUsers.Tables("User").Rows(0).Item("Username")
        Return ""
err_GetUserName:
        Return ""
    End Function
    Public Function IsValid(ByVal UserName As String, ByVal Password As String, ByRef UserRights As String) As Short
        'returns the UserID (positive) on success
        '-2 if username or password not found or user inactive
        On Error GoTo db_error
        Dim ds As New DataSet
        ' The typed password is passed through EasyEncrypt with the user name before the lookup,
        ' so it is compared in its stored form.
        ds = QuerryDatabase("SELECT * FROM [Users] WHERE Username = '" & Replace(UserName, "'", "''") & "' AND Password = '" & Replace(EasyEncrypt(Password, UserName), "'", "''") & "'", "User")
        ' Or does not short-circuit: with zero rows, Rows(0) raises an error, and On Error sends
        ' it to db_error, which still returns -2.
        If Not ds.Tables("User").Rows.Count = 1 Or ds.Tables("User").Rows(0).Item("Active") = False Then
            Return -2
        Else
            ' On success the stored rights string goes back through the ByRef argument, and the
            ' user type goes into the shared usrType.
            UserRights = ds.Tables("User").Rows(0).Item("UserRights")
            usrType = ds.Tables("User").Rows(0).Item("UserType")
            ' This Return leaves before db_error, so the label runs only after an error.
            Return ds.Tables("User").Rows(0).Item("UserID")
        End If
db_error:
        Return -2
    End Function


End Module
End Namespace
