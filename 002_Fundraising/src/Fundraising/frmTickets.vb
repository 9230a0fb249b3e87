Option Explicit On

Namespace fundraising
Partial Public Class frmTickets

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds 1 while the form is blank and ready for a new ticket; SetMode treats any other value,
    ''' such as the 2 set after a ticket is selected, as showing an existing ticket.
    ''' </summary>
    Private mode As Short
    ''' <summary>
    ''' Set from the Tag of the selected list item and used by Button3 and Button4; the filter
    ''' handlers reset it to -1 when the list is rebuilt.
    ''' </summary>
    Private TicketID As Short
    ''' <summary>
    ''' Filled by GetListOfUsersDrop together with cmbMailUsers, and read at
    ''' cmbMailUsers.SelectedIndex in Button2_Click to get the recipient passed to InsertTicket.
    ''' </summary>
    Private iUsers(10000) As Short
    Private blnLoading As Boolean

    Private Sub frmTickets_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting SelectedIndex below raises the combo SelectedIndexChanged handlers; this flag
        ' makes them skip, so only the SetMode(1) call here loads the list.
        blnLoading = True

        cmbFilterType.SelectedIndex = 0
        cmbFilterType.Select()

        cmbOrderBy.SelectedIndex = 0
        cmbOrderBy.Select()

        SetMode(1)

        blnLoading = False
    End Sub

    ''' <summary>
    ''' Mode 1 blanks the detail fields, reloads lvTickets with the query from Generate_strSQL and
    ''' leaves only Button2 enabled. Otherwise a shown mail ticket can be replied to or deleted, and
    ''' a shown note can be updated or deleted.
    ''' </summary>
    Public Sub SetMode(ByVal intMode As Short)
        mode = intMode

        If mode = 1 Then
            ClearAll()

            GetListOfTickets(lvTickets, Generate_strSQL)

            Button2.Enabled = True
            ' ClearAll has just checked rb1, so this normally gives "Send".
            If rb1.Checked Then
                Button2.Text = "Send"
            Else
                Button2.Text = "Add"
            End If
            Button4.Enabled = False
            Button3.Enabled = False
        Else
            If rb1.Checked Then
                Button2.Enabled = True
                Button2.Text = "Reply"
                Button3.Enabled = False
                Button4.Enabled = True
            Else
                Button2.Enabled = False
                Button2.Text = "Add"
                Button3.Enabled = True
                Button4.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects tickets whose aTo equals usrID, joined to the sender's Users row, then adds optional
    ''' filters on sender name and type and an ordering taken from the combos.
    ''' </summary>
    Public Function Generate_strSQL() As String
        Dim Reseted As Boolean = False

        Dim strSQL As String = String.Empty
        Dim strFilterFrom As String = String.Empty

        strSQL = "SELECT * FROM Tickets JOIN Users ON Tickets.aFrom = Users.UserID WHERE [aTo] = " & usrID

        ' Doubling single quotes keeps the typed text inside the quoted LIKE literal, so "o'b"
        ' becomes "o''b".
        strFilterFrom = Replace(txtFilterFrom.Text, "'", "''")

        If Not strFilterFrom = "" Then
            ' Maps the familiar ? and * wildcards to the LIKE wildcards _ and %.
            strFilterFrom = Replace(strFilterFrom, "?", "_")
            strFilterFrom = Replace(strFilterFrom, "*", "%")

            ' Without an explicit % the filter becomes a prefix match: "ann" becomes "ann%", while
            ' "*ann" stays "%ann".
            If InStr(strFilterFrom, "%") = 0 Then
                strFilterFrom = strFilterFrom + "%"
            End If
            strSQL = strSQL & " AND (Username LIKE '" & strFilterFrom & "')"
        End If

        ' Index 0 means all types; any other entry maps to Type index minus 1, so index 1 selects
        ' Type 0 and index 2 selects Type 1.
        If Not cmbFilterType.SelectedIndex = 0 Then
            strSQL = strSQL & " AND [Type] = " & cmbFilterType.SelectedIndex - 1
        End If

        ' Any other index leaves the query unordered.
        Select Case cmbOrderBy.SelectedIndex
            Case 0 : strSQL += " ORDER BY aDate"
            Case 1 : strSQL += " ORDER BY [Type]"
        End Select

        Generate_strSQL = strSQL
    End Function

    ''' <summary>
    ''' Reloads the user dropdown and iUsers in one call so their indexes stay aligned, and unlocks
    ''' the fields that lvTickets_SelectedIndexChanged makes read-only.
    ''' </summary>
    Private Sub ClearAll()
        Me.Cursor = Cursors.WaitCursor

        lblDetails.Text = ""

        lblTo.Text = "To"
        GetListOfUsersDrop(cmbMailUsers, iUsers)
        cmbMailUsers.Enabled = True
        txtMailSubject.Text = ""
        txtMailSubject.ReadOnly = False
        txtMailBody.Text = ""
        txtMailBody.ReadOnly = False
        txtNotesTitle.Text = ""
        txtNotesBody.Text = ""
        ' If rb2 was checked, this raises rb1_CheckedChanged, which brings the mail group box
        ' back.
        rb1.Checked = True

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Button2_Click decides what to do from the caption set here, so the caption and the visible
    ''' group box must change together.
    ''' </summary>
    Private Sub rb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        If rb1.Checked Then
            grbDetailsNotes.Visible = False
            grbDetailsMail.Visible = True
            Button2.Text = "Send"
        Else
            grbDetailsMail.Visible = False
            grbDetailsNotes.Visible = True
            Button2.Text = "Add"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The action follows Button2's caption and rb1: a reply, a mail ticket of Type 0 sent to
    ''' another user, or a note of Type 1 addressed from and to usrID.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor

        If Button2.Text = "Reply" Then
            ' Saved first because SetMode(1) calls ClearAll, which blanks these fields.
            Dim strExistUsers As String
            strExistUsers = cmbMailUsers.Text
            Dim strExistSubject As String
            strExistSubject = txtMailSubject.Text

            SetMode(1)

            cmbMailUsers.Text = strExistUsers

            ' Keeps prefixes from stacking: "Re: Hi" stays as it is, while "Hi" becomes "Re: Hi".
            If strExistSubject.StartsWith("Re: ") Then
                txtMailSubject.Text = strExistSubject
            Else
                txtMailSubject.Text = "Re: " & strExistSubject
            End If
            txtMailBody.Focus()

        ElseIf rb1.Checked Then
            ' No ticket is inserted without a recipient name in the combo.
            If cmbMailUsers.Text = "" Then
                lblDetails.Text = "User error!"
            Else
                If InsertTicket(0, _
                                Format(Today, DateFormat), iUsers(cmbMailUsers.SelectedIndex), usrID, _
                                txtMailSubject.Text, txtMailBody.Text) Then

                    SetMode(1)

                    lblDetails.Text = "Ticket Added"
                Else
                    lblDetails.Text = "Add Error!"
                End If
            End If
        Else
            If InsertTicket(1, _
                            Format(Today, DateFormat), usrID, usrID, _
                            txtNotesTitle.Text, txtNotesBody.Text) Then

                SetMode(1)

                lblDetails.Text = "Ticket Added"
            Else
                lblDetails.Text = "Add Error!"
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Enabled only while a note is shown, so TicketID names the note that is rewritten with
    ''' today's date.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Cursors.WaitCursor

        If rb2.Checked Then
            If UpdateTicket(TicketID, 1, _
                            Format(Today, DateFormat), usrID, usrID, _
                            txtNotesTitle.Text, txtNotesBody.Text) Then

                SetMode(1)

                lblDetails.Text = "Ticket Updated"
            Else
                lblDetails.Text = "Update Error!"
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Enabled only in the shown-ticket mode, so TicketID comes from the selected list item.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Me.Cursor = Cursors.WaitCursor

        If DeleteTicket(TicketID) Then
            SetMode(1)

            lblDetails.Text = "Ticket Deleted"
        Else
            lblDetails.Text = "Delete Error!"
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        SetMode(1)
    End Sub

    ''' <summary>
    ''' Loads the ticket whose ID is the item's Tag. Mail is shown read-only with the sender as
    ''' "From", while a note stays editable. A failed lookup returns to mode 1. Any selection count
    ''' other than one, such as a cleared selection, changes nothing.
    ''' </summary>
    Private Sub lvTickets_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvTickets.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor

        Dim ds As New DataSet

        If lvTickets.SelectedItems.Count = 1 Then
            If GetTicketInfo(ds, lvTickets.SelectedItems(0).Tag) Then
                TicketID = lvTickets.SelectedItems(0).Tag

                ' Type 0 is the mail kind written by Button2_Click; any other value is shown as a
                ' note.
                If ds.Tables(0).Rows(0)("Type") = 0 Then
                    rb1.Checked = True
                    lblTo.Text = "From"
                    cmbMailUsers.Text = ds.Tables(0).Rows(0)("Username")
                    cmbMailUsers.Enabled = False
                    txtMailSubject.Text = ds.Tables(0).Rows(0)("Subject")
                    txtMailSubject.ReadOnly = True
                    txtMailBody.Text = ds.Tables(0).Rows(0)("Body")
                    txtMailBody.ReadOnly = True
                Else
                    rb2.Checked = True
                    txtNotesTitle.Text = ds.Tables(0).Rows(0)("Subject")
                    txtNotesBody.Text = ds.Tables(0).Rows(0)("Body")
                End If

                SetMode(2)
            Else
                SetMode(1)
            End If
        End If

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Each keystroke rebuilds the list, so the old selection is dropped; focus and caret are put
    ''' back at the end of the text so typing continues.
    ''' </summary>
    Private Sub txtFilterFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilterFrom.TextChanged
        TicketID = -1
        SetMode(1)

        txtFilterFrom.Focus()
        txtFilterFrom.Select(txtFilterFrom.Text.Length, 0)
    End Sub

    Private Sub cmbFilterType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFilterType.SelectedIndexChanged
        ' Skipped during Load, which sets the initial index itself.
        If Not blnLoading Then
            TicketID = -1
            SetMode(1)

            cmbFilterType.Focus()
        End If
    End Sub

    Private Sub cmbOrderBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrderBy.SelectedIndexChanged
        ' Skipped during Load, which sets the initial index itself.
        If Not blnLoading Then
            TicketID = -1
            SetMode(1)

            cmbOrderBy.Focus()
        End If
    End Sub

End Class
End Namespace
