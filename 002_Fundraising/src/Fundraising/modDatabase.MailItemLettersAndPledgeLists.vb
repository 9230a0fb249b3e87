' Reads and writes mail items, letter templates and pledges, filling Windows Forms controls or
' ByRef outputs. Each reader builds an SQL string and passes it to QuerryDatabase, which returns a
' DataSet whose table has the given name; the reader then walks that table's rows. Each writer
' passes its SQL to ExecuteCommand and reports success by reading the shared cmdFailed flag
' afterwards. GetMailItem links the parts: it resolves a Mail row to a donor and a letter template
' through GetLetterBody and GetLetterSubject, then hands the body to BuildMail. Errors either go
' to dbError through Try/Catch, or become False or an empty string through On Error.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports Microsoft.ConsultingServices.HtmlEditor

Namespace fundraising
Partial Public Module modDatabase

#Region "Mail"

    ''' <summary>
    ''' Fills the ByRef outputs for one Mail row. The meaning of idLetter depends on idLetterType:
    ''' for type 0 it is a Payments.ID, and for types 2 and 3 it is a Pledges.PledgeID. The template
    ''' comes from Payments.TYID, Pledges.ReminderID or Pledges.OverdueID respectively. For any
    ''' other type, only idLetter, idLetterType and aDate are set, and the other outputs keep the
    ''' caller's values.
    ''' </summary>
    Sub GetMailItem(ByVal IDMail As Short, ByRef strTo As String, ByRef strSubject As String, ByRef strDonor As String, _
        ByRef aDate As Date, ByRef strMail As String, ByRef idLetter As Short, ByRef idLetterType As Short)

        Dim strSQL As String
        Dim dsMail As New DataSet
        Dim dsDonor As DataSet
        Dim dsPledge As DataSet
        Dim dsOverdue As DataSet

        Try
            strSQL = "SELECT * FROM Mail WHERE IDMail = " & IDMail

            dsMail = QuerryDatabase(strSQL, "Mail")
            ' Rows(0) throws if no Mail row has this IDMail, so a missing ID ends in the Catch
            ' block and dbError.
            idLetter = dsMail.Tables("Mail").Rows(0).Item("idLetter")
            idLetterType = dsMail.Tables("Mail").Rows(0).Item("idLetterType")
            aDate = dsMail.Tables("Mail").Rows(0).Item("aDate")

            '0=thank you
            '2=pledge reminder
            '3=pledge overdue

            If idLetterType = 0 Then
                dsDonor = New DataSet

                dsDonor = QuerryDatabase("SELECT Donors.DonorID, Donors.Email, Donors.FirstName, Donors.LastName," & _
                    " Payments.TYID, Payments.PledgeID, Payments.CmpID, Payments.ID FROM Donors, Payments " & _
                    "WHERE Payments.DonorID = Donors.DonorID AND Payments.ID = " & dsMail.Tables("Mail").Rows(0).Item("idLetter"), "DonorID")

                ' Exactly one joined row is required. With zero or several matches the recipient,
                ' donor and body are blanked, but strSubject is left unchanged.
                If dsDonor.Tables(0).Rows.Count = 1 Then
                    If Not IsDBNull(dsDonor.Tables(0).Rows(0).Item("Email")) Then
                        strTo = dsDonor.Tables(0).Rows(0).Item("Email")
                    Else
                        ' A null Email yields an empty recipient rather than an error, so the
                        ' caller can still show the letter.
                        strTo = ""
                    End If

                    strDonor = dsDonor.Tables(0).Rows(0).Item("FirstName") & " " & dsDonor.Tables(0).Rows(0).Item("LastName")

                    strMail = GetLetterBody(dsDonor.Tables(0).Rows(0).Item("TYID"))
                    ' The subject is the letter template's Name, read by a second query on the
                    ' same LetterID.
                    strSubject = GetLetterSubject(dsDonor.Tables(0).Rows(0).Item("TYID"))

                    ' The donor, campaign, pledge and payment IDs are passed alongside strMail;
                    ' the payment ID is only available on this thank-you path.
                    BuildMail(strMail, dsDonor.Tables(0).Rows(0).Item("DonorID"), dsDonor.Tables(0).Rows(0).Item("CmpID"), dsDonor.Tables(0).Rows(0).Item("PledgeID"), dsDonor.Tables(0).Rows(0).Item("ID"))
                Else
                    strTo = ""
                    strDonor = ""
                    strMail = ""
                End If
            ElseIf idLetterType = 2 Then
                dsPledge = New DataSet

                dsPledge = QuerryDatabase("SELECT Donors.DonorID, Donors.Email, Donors.FirstName, Donors.LastName, " & _
                    "Pledges.ReminderID, Pledges.PledgeID, Pledges.idCmp " & _
                    "FROM Donors, Pledges WHERE Pledges.idDonor = Donors.DonorID AND Pledges.PledgeID = " & dsMail.Tables("Mail").Rows(0).Item("idLetter"), "DonorID")

                If dsPledge.Tables(0).Rows.Count = 1 Then
                    If Not IsDBNull(dsPledge.Tables(0).Rows(0).Item("Email")) Then
                        strTo = dsPledge.Tables(0).Rows(0).Item("Email")
                    Else
                        strTo = ""
                    End If

                    strDonor = dsPledge.Tables(0).Rows(0).Item("FirstName") & " " & dsPledge.Tables(0).Rows(0).Item("LastName")

                    strMail = GetLetterBody(dsPledge.Tables(0).Rows(0).Item("ReminderID"))
                    strSubject = GetLetterSubject(dsPledge.Tables(0).Rows(0).Item("ReminderID"))

                    ' Pledge letters have no payment, so 0 is passed in the payment slot.
                    BuildMail(strMail, dsPledge.Tables(0).Rows(0).Item("DonorID"), dsPledge.Tables(0).Rows(0).Item("idCmp"), dsPledge.Tables(0).Rows(0).Item("PledgeID"), 0)
                Else
                    strTo = ""
                    strDonor = ""
                    strMail = ""
                End If
            ElseIf idLetterType = 3 Then
                dsOverdue = New DataSet

                dsOverdue = QuerryDatabase("SELECT Donors.DonorID, Donors.Email, Donors.FirstName, Donors.LastName, " & _
                    "Pledges.OverdueID, Pledges.PledgeID, Pledges.idCmp " & _
                    "FROM Donors, Pledges WHERE Pledges.idDonor = Donors.DonorID AND Pledges.PledgeID = " & dsMail.Tables("Mail").Rows(0).Item("idLetter"), "DonorID")

                If dsOverdue.Tables(0).Rows.Count = 1 Then
                    If Not IsDBNull(dsOverdue.Tables(0).Rows(0).Item("Email")) Then
                        strTo = dsOverdue.Tables(0).Rows(0).Item("Email")
                    Else
                        strTo = ""
                    End If

                    strDonor = dsOverdue.Tables(0).Rows(0).Item("FirstName") & " " & dsOverdue.Tables(0).Rows(0).Item("LastName")

                    ' This branch mirrors the reminder branch, but the template comes from
                    ' OverdueID instead of ReminderID.
                    strMail = GetLetterBody(dsOverdue.Tables(0).Rows(0).Item("OverdueID"))
                    strSubject = GetLetterSubject(dsOverdue.Tables(0).Rows(0).Item("OverdueID"))

                    BuildMail(strMail, dsOverdue.Tables(0).Rows(0).Item("DonorID"), dsOverdue.Tables(0).Rows(0).Item("idCmp"), dsOverdue.Tables(0).Rows(0).Item("PledgeID"), 0)
                Else
                    strTo = ""
                    strDonor = ""
                    strMail = ""
                End If
            End If
            dsMail.Dispose()
        Catch meo As Exception
            dsMail.Dispose()
            dbError()
        End Try
    End Sub

#End Region

#Region "Letters"

    ''' <summary>
    ''' Shows the result of a caller-supplied query. It expects Name, Type, Description and LetterID
    ''' columns in a table named "Letter". The default SelectID of -1 selects nothing unless a
    ''' LetterID is -1.
    ''' </summary>
    Sub GetListOfLetters(ByRef lv As System.Windows.Forms.ListView, ByVal strSQL As String, Optional ByVal SelectID As Short = -1)
        Dim ds As DataSet
        Dim lvItem As ListViewItem
        Dim ctr As Short

        ' BeginUpdate suspends repainting while the list is rebuilt. EndUpdate is called on both
        ' the success path and the error path so the control never stays frozen.
        lv.BeginUpdate()
        Try
            ds = New DataSet

            ds = QuerryDatabase(strSQL, "Letter")

            lv.Items.Clear()

            For ctr = 0 To ds.Tables("Letter").Rows.Count - 1
                lvItem = lv.Items.Add(ds.Tables("Letter").Rows(ctr).Item("Name"))
                lvItem.SubItems.Add(GetLetterType(ds.Tables("Letter").Rows(ctr).Item("Type")))
                lvItem.SubItems.Add(ds.Tables("Letter").Rows(ctr).Item("Description"))
                ' The Tag holds the LetterID, so the caller recovers the database key from a
                ' selected item.
                lvItem.Tag = ds.Tables("Letter").Rows(ctr).Item("LetterID")
                If SelectID = lvItem.Tag Then
                    lvItem.Selected = True
                End If
            Next ctr
            ' Gives the list focus so a preselected item is shown as highlighted.
            lv.Select()

            ds.Dispose()
            lv.EndUpdate()
        Catch meo As Exception
            lv.EndUpdate()
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' Maps stored type codes to labels. Code 5 and any unlisted value, for example 7, return
    ''' "Other".
    ''' </summary>
    Function GetLetterType(ByVal type As Short) As String
        Select Case type
            Case 0
                Return "Thank You"
            Case 1
                Return "Advertise"
            Case 2
                Return "Pledge Reminder"
            Case 3
                Return "Pledge Overdue"
            Case 4
                Return "Receipt"
            Case 6
                Return "Journal Page"
            Case Else
                Return "Other"
        End Select
    End Function

    ''' <summary>
    ''' Fills a combo with the letters of one Type and a parallel iLetter array. Combo index i
    ''' corresponds to iLetter(i). The caller must size iLetter to at least the row count plus one,
    ''' or the assignment throws into the Catch block.
    ''' </summary>
    Sub GetListOfLettersDrop(ByRef cb As System.Windows.Forms.ComboBox, ByRef iLetter() As Short, ByVal Type As Short, Optional ByVal SelectID As Short = -1)
        Dim ds As New DataSet
        Dim strQuerry As String = "SELECT LetterID, Name FROM [Letters] WHERE [Type] = " & Type
        Dim ctr As Short

        cb.BeginUpdate()
        Try
            ds = QuerryDatabase(strQuerry, "Letter")

            cb.Items.Clear()

            ' The "-" entry sits at combo index 0 and matches iLetter(0) = 0, meaning no letter.
            ' For example, with two letters, index 2 holds the second row's LetterID.
            cb.Items.Add("-")
            cb.Text = "-"

            iLetter(0) = 0

            For ctr = 0 To ds.Tables("Letter").Rows.Count - 1
                cb.Items.Add(ds.Tables("Letter").Rows(ctr).Item("Name"))
                iLetter(ctr + 1) = ds.Tables("Letter").Rows(ctr).Item("LetterID")
                If SelectID = iLetter(ctr + 1) Then
                    ' Selection is made by setting the combo's Text to the matching Name rather
                    ' than by index.
                    cb.Text = ds.Tables("Letter").Rows(ctr).Item("Name")
                End If
            Next ctr

            ds.Dispose()
            cb.EndUpdate()
        Catch meo As Exception
            cb.EndUpdate()
            ' The message shows the connection string, the query and the full exception before
            ' dbError runs.
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & "   connection: " & ConnexString() & vbCrLf & vbCrLf & _
                "            query: " & strQuerry & vbCrLf & vbCrLf & vbCrLf & meo.ToString)
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' Expects four values in the order Name, Type, Description, LetterText. Single quotes in the
    ''' text values are doubled so they stay inside the SQL string literals; Type is inserted
    ''' unquoted as a number.
    ''' </summary>
    Function InsertLetter(ByVal ParamArray ParameterValues() As Object) As Boolean
        On Error GoTo l_hell
        Dim strSQL As String
        strSQL = "INSERT INTO [Letters] ([Name], [Type], Description, LetterText) VALUES ('" & Replace(CStr(ParameterValues(0)), "'", "''") & "'," & ParameterValues(1) & ",'" & _
            Replace(CStr(ParameterValues(2)), "'", "''") & "','" & Replace(CStr(ParameterValues(3)), "'", "''") & "')"
        ExecuteCommand(strSQL)
        ' Any runtime error jumps to l_hell and returns False; otherwise the result reflects
        ' cmdFailed as set by ExecuteCommand.
        Return Not cmdFailed
l_hell:
        Return False
    End Function

    ''' <summary>
    ''' Rewrites every editable column of one letter, doubling single quotes in Name, Description
    ''' and the letter text the same way InsertLetter does.
    ''' </summary>
    Function UpdateLetter(ByVal LetterID As Short, ByVal Name As String, ByVal Type As Short, _
    ByVal Description As String, ByVal Letter As String) As Boolean
        On Error GoTo l_Hell
        ExecuteCommand("UPDATE [Letters] SET [Name] = '" & Replace(Name, "'", "''") & "', [Type] = " & Type & _
                    ", Description = '" & Replace(Description, "'", "''") & "', LetterText = '" & Replace(Letter, "'", "''") & "' WHERE (LetterID = " & _
                    LetterID & ")")
        Return Not cmdFailed
l_Hell:
        Return False
    End Function

    ''' <summary>
    ''' Returns True when ExecuteCommand leaves cmdFailed False. The shown code does not check
    ''' whether a row with this ID existed.
    ''' </summary>
    Function DeleteLetter(ByVal LetterID As Short) As Boolean
        On Error GoTo l_hell
        ExecuteCommand("DELETE FROM Letters WHERE LetterID = " & LetterID)
        Return Not cmdFailed
l_hell:
        Return False
    End Function

    ''' <summary>
    ''' Loads one letter into the editing controls. It returns False through l_Hell if the row is
    ''' missing, a field is null, or a control rejects a value.
    ''' </summary>
    Function GetLetterInfo(ByVal LetterID As Short, ByRef txtName As System.Windows.Forms.TextBox, ByRef cmbType As System.Windows.Forms.ComboBox, _
    ByRef txtDescription As System.Windows.Forms.TextBox, ByRef html As HtmlEditorControl) As Boolean
        On Error GoTo l_Hell
        Dim strSQL As String
        Dim ds As New DataSet
        strSQL = "SELECT LetterID, Name, Type, Description, LetterText FROM [Letters] " & _
        "WHERE LetterID = " & LetterID

        ds = QuerryDatabase(strSQL, "Letter")

        txtName.Text = ds.Tables("Letter").Rows(0).Item("Name")
        ' The stored Type is used directly as the combo position, so cmbType's items must be
        ' listed in type-code order. A code of 6 needs at least seven items, or setting
        ' SelectedIndex raises an error and the function returns False.
        cmbType.SelectedIndex = ds.Tables("Letter").Rows(0).Item("Type")
        txtDescription.Text = ds.Tables("Letter").Rows(0).Item("Description")
        ' The stored LetterText is loaded as HTML into the editor control.
        html.InnerHtml = ds.Tables("Letter").Rows(0).Item("LetterText")
        ds.Dispose()
        Return True
l_Hell:
        Return False
    End Function

    ''' <summary>
    ''' On failure, text keeps whatever the caller passed in, and False is returned.
    ''' </summary>
    Function GetLetterInfoText(ByVal LetterID As Short, ByRef text As String) As Boolean
        On Error GoTo l_Hell
        Dim strSQL As String
        Dim ds As New DataSet
        strSQL = "SELECT LetterText FROM [Letters] WHERE LetterID = " & LetterID

        ds = QuerryDatabase(strSQL, "Letter")
        text = ds.Tables("Letter").Rows(0).Item("LetterText")

        ds.Dispose()
        Return True
l_Hell:
        Return False
    End Function

    ''' <summary>
    ''' GetMailItem uses this as the mail body. A missing LetterID makes Rows(0) fail, which returns
    ''' an empty string instead of raising.
    ''' </summary>
    Function GetLetterBody(ByVal LetterID As Short) As String
        On Error GoTo l_hell
        Dim strSQL As String
        Dim ds As New DataSet
        strSQL = "SELECT LetterText FROM [Letters] " & _
        "WHERE LetterID = " & LetterID

        ds = QuerryDatabase(strSQL, "Letter")

        Return ds.Tables("Letter").Rows(0).Item("LetterText")
l_hell:
        Return ""
    End Function

    ''' <summary>
    ''' The letter's Name doubles as the mail subject. An unknown ID yields an empty string.
    ''' </summary>
    Function GetLetterSubject(ByVal LetterID As Short) As String
        On Error GoTo l_hell
        Dim strSQL As String
        Dim ds As New DataSet
        strSQL = "SELECT Letters.Name FROM [Letters] " & _
        "WHERE LetterID = " & LetterID

        ds = QuerryDatabase(strSQL, "Letter")

        Return ds.Tables("Letter").Rows(0).Item("Name")
l_hell:
        Return ""
    End Function

#End Region

#Region "Pledges"

    ''' <summary>
    ''' Shows the result of a caller-supplied query. The query must supply FirstName, LastName,
    ''' CmpName, Value, CurrencyName, aDate, Status and PledgeID in a table named "Pledge".
    ''' </summary>
    Sub GetListOfPledges(ByRef lv As System.Windows.Forms.ListView, ByVal strSQL As String, Optional ByVal SelectID As Short = -1)
        Dim ds As DataSet
        Dim lvItem As ListViewItem
        Dim ctr As Short

        lv.BeginUpdate()
        Try
            ds = New DataSet

            ds = QuerryDatabase(strSQL, "Pledge")

            lv.Items.Clear()

            For ctr = 0 To ds.Tables("Pledge").Rows.Count - 1
                lvItem = lv.Items.Add(ds.Tables("Pledge").Rows(ctr).Item("FirstName") & " " & ds.Tables("Pledge").Rows(ctr).Item("LastName"))
                lvItem.SubItems.Add(ds.Tables("Pledge").Rows(ctr).Item("CmpName"))
                lvItem.SubItems.Add(ds.Tables("Pledge").Rows(ctr).Item("Value"))
                lvItem.SubItems.Add(ds.Tables("Pledge").Rows(ctr).Item("CurrencyName"))
                ' aDate is converted with CDate and shown using the shared DateFormat setting.
                lvItem.SubItems.Add(Format(CDate(ds.Tables("Pledge").Rows(ctr).Item("aDate")), DateFormat))
                lvItem.SubItems.Add(GetPledgeStatus(ds.Tables("Pledge").Rows(ctr).Item("Status")))
                ' Row colouring applies only when the optColorPledges option is on.
                If optColorPledges = True Then
                    ' Colours follow the GetPledgeStatus codes: Due is yellow, Overdue is red, and
                    ' Paid is black with white text. Active and any other code keep the default
                    ' colours.
                    Select Case CInt(ds.Tables("Pledge").Rows(ctr).Item("Status"))
                        Case 1
                            lvItem.BackColor = Color.Yellow
                        Case 2
                            lvItem.BackColor = Color.Red
                        Case 3
                            lvItem.BackColor = Color.Black
                            lvItem.ForeColor = Color.White
                    End Select
                End If
                ' The Tag holds the PledgeID, which is compared with SelectID to preselect an
                ' item.
                lvItem.Tag = ds.Tables("Pledge").Rows(ctr).Item("PledgeID")
                If SelectID = lvItem.Tag Then
                    lvItem.Selected = True
                End If
            Next ctr
            lv.Select()

            ds.Dispose()
            lv.EndUpdate()
        Catch meo As Exception
            lv.EndUpdate()
            MessageBox.Show("Problem with DB access-" & vbLf & vbLf & "   connection: " & ConnexString() & vbCrLf & vbCrLf & _
               "            query: " & strSQL & vbCrLf & vbCrLf & vbCrLf & meo.ToString)
            dbError()
        End Try
    End Sub

    ''' <summary>
    ''' Any code outside 0 to 3, for example 4, is shown as "Deleted".
    ''' </summary>
    Function GetPledgeStatus(ByVal status As Short) As String
        Select Case status
            Case 0
                Return "Active"
            Case 1
                Return "Due"
            Case 2
                Return "Overdue"
            Case 3
                Return "Paid"
            Case Else
                Return "Deleted"
        End Select
    End Function

    ''' <summary>
    ''' Lists one donor's pledges for one campaign in a combo and fills three parallel arrays:
    ''' pledge IDs, values and currency names. The arrays share the combo's indexing, with index 0
    ''' for the "-" entry. The caller must size all three arrays to at least the row count plus one.
    ''' </summary>
    Sub GetListOfPledgesDrop(ByRef cb As System.Windows.Forms.ComboBox, ByRef iPledges() As Short, _
    ByVal idDonor As Short, ByVal idCmp As Short, ByRef iValue() As Double, ByRef iCurrency() As String, Optional ByVal SelectID As Short = -1)
        Dim ds As DataSet
        Dim str As String
        Dim strSQL As String
        Dim ctr As Short
        Dim bSelect As Boolean = False


        cb.BeginUpdate()
        Try
            ds = New DataSet

            ' The query joins Pledges with Donors, Currency and Cmp, so a pledge without a
            ' matching currency or campaign row does not appear.
            strSQL = "SELECT * " & _
                        "FROM Pledges, Donors, Currency, Cmp WHERE Pledges.idCmp = Cmp.CmpID AND Pledges.idDonor = " & _
                        "Donors.DonorID AND Pledges.idCurrency = Currency.CurrencyID AND Donors.DonorID = " & _
                        idDonor & " AND Cmp.CmpID = " & idCmp

            ds = QuerryDatabase(strSQL, "Pledge")
            cb.Items.Clear()

            cb.Items.Add("-")
            cb.Text = "-"

            ' The string "0" is converted to Short because Option Strict is off. Only iPledges
            ' gets a slot-0 value; iValue(0) and iCurrency(0) are not written here.
            iPledges(0) = "0"

            For ctr = 0 To ds.Tables("Pledge").Rows.Count - 1
                ' Each entry reads as value, currency, formatted date and status label, for
                ' example "100 USD - date - Due". The same text is reused to select the entry.
                str = ds.Tables("Pledge").Rows(ctr).Item("Value") & " " & ds.Tables("Pledge").Rows(ctr).Item("CurrencyName") & " - " & _
                Format(CDate(ds.Tables("Pledge").Rows(ctr).Item("aDate")), DateFormat) & " - " & _
                GetPledgeStatus(ds.Tables("Pledge").Rows(ctr).Item("Status"))
                cb.Items.Add(str)

                iValue(ctr + 1) = ds.Tables("Pledge").Rows(ctr).Item("Value")
                iCurrency(ctr + 1) = ds.Tables("Pledge").Rows(ctr).Item("CurrencyName")
                iPledges(ctr + 1) = ds.Tables("Pledge").Rows(ctr).Item("PledgeID")

                ' bSelect is never set; a match is shown by assigning the built string to the
                ' combo's Text.
                If SelectID = iPledges(ctr + 1) Then
                    cb.Text = str
                End If
            Next ctr

            ds.Dispose()
            cb.EndUpdate()
        Catch meo As Exception
            cb.EndUpdate()
            dbError()
        End Try


    End Sub
#End Region
End Module
End Namespace
