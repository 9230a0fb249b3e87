' Lists pledges in a list view, filtered and sorted by the filter controls, and edits one selected
' pledge in a details panel. Generate_strSQL builds the list query, and SetMode(1) reloads the
' list after ClearAll resets every detail field. Selecting a row fills the fields and switches to
' mode 2, where Update and Delete/Restore are enabled instead of Add. Each drop-down is paired
' with a parallel array (iDonor, iCampaign and so on) filled by the modDatabase list calls, so a
' combo's SelectedIndex picks the ID sent to insert or update. blnLoading keeps the filter
' handlers quiet while Load sets the initial selections.
Namespace fundraising
Public Class frmPledge
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Public so a caller can set it before the form loads. ClearAll passes it to the donor
    ''' drop-down to preselect that donor, then zeroes it, so it only affects the first clear.
    ''' </summary>
    Public DonorID As Short
    ''' <summary>
    ''' 1 means list/add mode with empty details; 2 means a pledge from the list is loaded for
    ''' editing.
    ''' </summary>
    Dim mode As Short
    ''' <summary>
    ''' Taken from the Tag of the selected list item and used by update and delete/restore; filter
    ''' changes set it to -1.
    ''' </summary>
    Dim PledgeID As Short
    ''' <summary>
    ''' Each array slot holds the database ID of the item at the same position in its combo box. The
    ''' modDatabase list calls fill it, and add/update read it by the combo's SelectedIndex.
    ''' </summary>
    Dim iDonor(10000) As Short
    Dim iCampaign(10000) As Short
    Dim iCurrency(10000) As Short
    Dim iPledgeReminder(10000) As Short
    Dim iPledgeOverdue(10000) As Short
    ''' <summary>
    ''' True only while Load sets the filter combos, so their SelectedIndexChanged handlers return
    ''' early.
    ''' </summary>
    Dim blnLoading As Boolean = False
    ''' <summary>
    ''' Journal ID of the loaded pledge, sent back on update and delete/restore. Add sends 0, and
    ''' ClearAll resets it.
    ''' </summary>
    Dim idJournal As Short = 0

    Private Sub frmPledge_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If this changes the box's value, chkColor_CheckedChanged runs and saves the option
        ' straight back.
        chkColor.Checked = optColorPledges

        ' The SelectedIndex assignments below raise the combo handlers. The flag makes them exit,
        ' so the list loads only once, in SetMode(1) below.
        blnLoading = True
        txtFilterDonor.Text = ""
        txtFilterCampaign.Text = ""
        ' Index 1 filters on Status 0, because Generate_strSQL subtracts one; index 0 would mean
        ' no status filter.
        cmbFilterStatus.SelectedIndex = 1
        cmbFilterStatus.Select()
        cmbOrderBy.SelectedIndex = 0
        cmbOrderBy.Select()

        Call SetMode(1)
        blnLoading = False
    End Sub

    ''' <summary>
    ''' Builds the SELECT that joins pledges to donor, currency and campaign rows, adding optional
    ''' filters and an ORDER BY. Example: filter status index 3, donor "jo?n" and order index 1 give
    ''' "... AND Status = 2 AND (Donors.FirstName LIKE 'jo_n%' OR Donors.LastName LIKE 'jo_n%')
    ''' ORDER BY FirstName".
    ''' </summary>
    Function Generate_strSQL() As String
        Dim strSQL As String = String.Empty
        Dim strT As String = String.Empty

        strSQL = "SELECT * FROM Pledges, Donors, Currency, Cmp WHERE Pledges.idCmp = Cmp.CmpID AND Pledges.idDonor = Donors.DonorID AND Pledges.idCurrency = Currency.CurrencyID"
        If cmbFilterStatus.SelectedIndex > 0 Then
            strSQL &= " AND Status = " & cmbFilterStatus.SelectedIndex - 1
        End If

        ' Single quotes are doubled so a typed name such as O'Neil stays inside the quoted SQL
        ' literal.
        Dim strDonor As String = Replace(txtFilterDonor.Text, "'", "''")
        Dim strCampaign As String = Replace(txtFilterCampaign.Text, "'", "''")

        If strDonor <> "" Then
            ' User wildcards ? and * become SQL LIKE wildcards _ and %.
            strT = Replace(strDonor, "?", "_")
            strT = Replace(strT, "*", "%")
            ' With no % in the pattern, one is appended to make a prefix match ("smi" finds
            ' "Smith"). A pattern like "*son" is used as typed.
            If InStr(strT, "%") = 0 Then
                strT = strT & "%"
            End If
            strSQL &= " AND (Donors.FirstName LIKE '" & strT & "' OR Donors.LastName LIKE '" & strT & "')"
        End If

        If strCampaign <> "" Then
            strT = Replace(strCampaign, "?", "_")
            strT = Replace(strT, "*", "%")
            If InStr(strT, "%") = 0 Then
                strT = strT & "%"
            End If
            strSQL &= " AND (Cmp.CmpName LIKE '" & strT & "')"
        End If

        ' Any index outside 0 to 6 adds no ORDER BY clause.
        Select Case cmbOrderBy.SelectedIndex
            Case 0
                strSQL &= " ORDER BY aDate"
            Case 1
                strSQL &= " ORDER BY FirstName"
            Case 2
                strSQL &= " ORDER BY CmpName"
            Case 3
                strSQL &= " ORDER BY Value"
            Case 4
                strSQL &= " ORDER BY CurrencyName"
            Case 5
                strSQL &= " ORDER BY Status"
            Case 6
                strSQL &= " ORDER BY PledgeID"
        End Select

        Return strSQL
    End Function

    ''' <summary>
    ''' Mode 1 clears the details, reloads the list and enables only Add (Button2). Any other mode
    ''' leaves the fields as they are and enables only Update (Button3) and Delete/Restore
    ''' (Button4).
    ''' </summary>
    Sub SetMode(ByVal intMode As Short)
        mode = intMode
        If mode = 1 Then
            Call ClearAll()
            Call modDatabase.GetListOfPledges(lvPledges, Generate_strSQL(), -1)
            Button2.Enabled = True
            Button4.Enabled = False
            Button3.Enabled = False
        Else
            Button2.Enabled = False
            Button4.Enabled = True
            Button3.Enabled = True
        End If
        ' In mode 1 ClearAll has already set cmbStatus to 0, so the caption is "Delete"; in mode 2
        ' the loaded pledge's status decides.
        If cmbStatus.SelectedIndex = 4 Then
            Button4.Text = "Restore"
        Else
            Button4.Text = "Delete"
        End If
    End Sub

    ''' <summary>
    ''' Resets every detail field to its add-mode default and reloads each drop-down along with its
    ''' ID array, so indexes and IDs stay in step.
    ''' </summary>
    Private Sub ClearAll()
        Me.Cursor = Cursors.WaitCursor
        lblDetails.Text = ""
        If DonorID <> 0 Then
            Call modDatabase.GetListOfDonorsDrop(cmbDonor, iDonor, DonorID)
        Else
            Call modDatabase.GetListOfDonorsDrop(cmbDonor, iDonor, -1)
        End If
        DonorID = 0
        Call modDatabase.GetListOfCmpDrop(cmbCampaign, iCampaign, False)
        cmbDate.ResetText()
        txtValue.Text = ""
        Call modDatabase.GetListOfCurrencyDrop(cmbCurrency, iCurrency, False)
        txtPayments.Text = ""
        txtPaid.Text = ""
        cmbStatus.SelectedIndex = 0
        chkPledgeReminder.Checked = False
        ' Passing -1 here reloads the letter list with no stored letter; the row-select handler
        ' passes the pledge's own letter ID instead.
        Call modDatabase.GetListOfLettersDrop(cbPledgeReminder, iPledgeReminder, 2, -1)
        ' 3 and 1 are the same defaults good_to_go writes back when these boxes are blank.
        txtPledgeReminder.Text = 3
        chkPledgeOverdue.Checked = False
        Call modDatabase.GetListOfLettersDrop(cbPledgeOverdue, iPledgeOverdue, 3, -1)
        txtPledgeOverdue.Text = 1
        grbDetails.Text = "Details"
        cmbOverDueReminder.SelectedIndex = 0
        idJournal = 0
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only rb4 (custom frequency) enables the custom days box, and good_to_go checks that box only
    ''' when rb4 is checked.
    ''' </summary>
    Private Sub rb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        txtCustomDays.Text = ""
        txtCustomDays.Enabled = False
    End Sub

    Private Sub rb2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged
        txtCustomDays.Text = ""
        txtCustomDays.Enabled = False
    End Sub

    Private Sub rb3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb3.CheckedChanged
        txtCustomDays.Text = ""
        txtCustomDays.Enabled = False
    End Sub

    Private Sub rb4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb4.CheckedChanged
        txtCustomDays.Text = ""
        txtCustomDays.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps the frequency radio buttons to codes 1–4, the same codes the row-select handler reads
    ''' back from the Frequency column. It also updates chkRenew: the rb1 code turns renewal off and
    ''' disables it. The save calls place this before the chkRenew element, so the renew flag they
    ''' send already reflects that.
    ''' </summary>
    Private Function generate_frequency() As Short
        If rb1.Checked Then
            chkRenew.Enabled = False
            chkRenew.Checked = False
            Return 1
        ElseIf rb2.Checked Then
            chkRenew.Enabled = True
            Return 2
        ElseIf rb3.Checked Then
            chkRenew.Enabled = True
            Return 3
        Else
            chkRenew.Enabled = True
            Return 4
        End If
    End Function

    ''' <summary>
    ''' The ElseIf chain reports only the first missing or non-numeric field. The sign checks after
    ''' it run independently and can overwrite that message, so the label shows the last failed
    ''' check. As a side effect, blank reminder and overdue days are filled with 3 and 1.
    ''' </summary>
    Private Function good_to_go() As Boolean
        Dim blnGood As Boolean = True
        If cmbDonor.Text = "" Then
            lblDetails.Text = "Please enter Donor Name"
            blnGood = False
        ElseIf Not rb1.Checked And (txtPayments.Text = "" Or Not IsNumeric(txtPayments.Text)) Then
            lblDetails.Text = "Please enter number of payments"
            blnGood = False
        ElseIf txtValue.Text = "" Or Not IsNumeric(txtValue.Text) Then
            lblDetails.Text = "Please enter pledge value"
            blnGood = False
        ElseIf rb4.Checked And (txtCustomDays.Text = "" Or Not IsNumeric(txtCustomDays.Text)) Then
            lblDetails.Text = "Please enter correct custom days value"
            blnGood = False
        ElseIf chkPledgeReminder.Checked And (txtPledgeReminder.Text = "" Or Not IsNumeric(txtPledgeReminder.Text)) Then
            lblDetails.Text = "Please enter correct pledge reminder days"
            blnGood = False
        ElseIf chkPledgeOverdue.Checked And (txtPledgeOverdue.Text = "" Or Not IsNumeric(txtPledgeOverdue.Text)) Then
            lblDetails.Text = "Please enter correct pledge overdue days"
            blnGood = False
        End If
        If IsNumeric(txtValue.Text) Then
            If CInt(txtValue.Text) < 0 Then
                lblDetails.Text = "Pledge value must be a positive integer"
                blnGood = False
            End If
        End If
        If IsNumeric(txtPayments.Text) And Not rb1.Checked Then
            If CInt(txtPayments.Text) < 0 Then
                lblDetails.Text = "The number of payments must be a positive integer"
                blnGood = False
            End If
        End If
        If rb4.Checked And IsNumeric(txtCustomDays.Text) Then
            If CInt(txtCustomDays.Text) < 0 Then
                lblDetails.Text = "Custom days value must be a positive integer"
                blnGood = False
            End If
        End If
        If txtPledgeReminder.Text = "" Then txtPledgeReminder.Text = "3"
        If IsNumeric(txtPledgeReminder.Text) Then
            If CInt(txtPledgeReminder.Text) < 0 Then
                lblDetails.Text = "Pledge reminder days value must be a positive integer"
                blnGood = False
            End If
        End If
        If txtPledgeOverdue.Text = "" Then txtPledgeOverdue.Text = "1"
        If IsNumeric(txtPledgeOverdue.Text) Then
            If CInt(txtPledgeOverdue.Text) < 0 Then
                lblDetails.Text = "Pledge overdue days value must be a positive integer"
                blnGood = False
            End If
        End If
        Return blnGood
    End Function

    ''' <summary>
    ''' Adds a new pledge from the details panel. Paid and journal are sent as 0, and the status
    ''' comes from cmbStatus.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim intCustomDays As Short = 0
        Me.Cursor = Cursors.WaitCursor
        If good_to_go() Then
            ' Custom days are taken whenever the box holds a number. The box is blank unless rb4
            ' is checked, because rb1–rb3 clear it.
            If IsNumeric(txtCustomDays.Text) Then intCustomDays = CInt(txtCustomDays.Text)
            ' A rb1 pledge is saved with 0 payments, and any other frequency is saved with renewal
            ' switched on.
            If rb1.Checked Then txtPayments.Text = "0"
            If Not rb1.Checked Then chkRenew.Checked = True

            ' The element order matches the update and delete/restore calls; only paid, status and
            ' journal differ. -CInt(checkbox) gives 1 for checked and 0 for unchecked, because
            ' CInt(True) is -1 in Visual Basic.
            If modDatabase.InsertPledges(New Object() {iCampaign(cmbCampaign.SelectedIndex), _
                iDonor(cmbDonor.SelectedIndex), Format(CDate(cmbDate.Text), DateFormat), txtValue.Text, _
                iCurrency(cmbCurrency.SelectedIndex), txtPayments.Text, 0, _
                cmbStatus.SelectedIndex, generate_frequency(), intCustomDays, -CInt(chkPledgeReminder.Checked), _
                iPledgeReminder(cbPledgeReminder.SelectedIndex), txtPledgeReminder.Text, _
                -CInt(chkPledgeOverdue.Checked), iPledgeOverdue(cbPledgeOverdue.SelectedIndex), _
                txtPledgeOverdue.Text, -CInt(chkRenew.Checked), cmbOverDueReminder.SelectedIndex, 0}) Then
                ' Reloading the list clears the fields, so the message is set afterwards to
                ' survive.
                Call SetMode(1)
                lblDetails.Text = "Pledge Added"
            Else
                lblDetails.Text = "Add Error!"
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the panel over the pledge in PledgeID, sending the paid amount and journal ID that
    ''' were loaded with it. Unlike Add, it does not force payments or renewal.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Cursors.WaitCursor
        Dim intCustomDays As Short = 0
        If good_to_go() Then
            If IsNumeric(txtCustomDays.Text) Then intCustomDays = CInt(txtCustomDays.Text)
            If modDatabase.UpdatePledges(PledgeID, New Object() {iCampaign(cmbCampaign.SelectedIndex), _
                iDonor(cmbDonor.SelectedIndex), Format(CDate(cmbDate.Text), DateFormat), txtValue.Text, _
                iCurrency(cmbCurrency.SelectedIndex), txtPayments.Text, txtPaid.Text, _
                cmbStatus.SelectedIndex, generate_frequency(), intCustomDays, -CInt(chkPledgeReminder.Checked), _
                iPledgeReminder(cbPledgeReminder.SelectedIndex), txtPledgeReminder.Text, _
                -CInt(chkPledgeOverdue.Checked), iPledgeOverdue(cbPledgeOverdue.SelectedIndex), _
                txtPledgeOverdue.Text, -CInt(chkRenew.Checked), cmbOverDueReminder.SelectedIndex, idJournal}) Then
                Call SetMode(1)
                lblDetails.Text = "Pledge Updated"
            Else
                lblDetails.Text = "Update Error"
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim intStatus, intCustomDays As Short

        ' Without this right the toggle stops before any validation or database call.
        If Not usrRights(9) Then
            lblDetails.Text = "You don't have permission!"
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        intCustomDays = 0
        Me.Cursor = Cursors.WaitCursor
        If good_to_go() Then
            ' 4 is the position of "Deleted" in cmbStatus, so the row is kept and saved with that
            ' status; a deleted pledge is restored as Active (0).
            If cmbStatus.SelectedIndex = 4 Then intStatus = 0 Else intStatus = 4
            ' Same values as the Update button, except the status is replaced by the toggled
            ' value.
            If modDatabase.UpdatePledges(PledgeID, New Object() {iCampaign(cmbCampaign.SelectedIndex), _
                iDonor(cmbDonor.SelectedIndex), Format(CDate(cmbDate.Text), DateFormat), txtValue.Text, _
                iCurrency(cmbCurrency.SelectedIndex), txtPayments.Text, txtPaid.Text, _
                intStatus, generate_frequency(), intCustomDays, -CInt(chkPledgeReminder.Checked), _
                iPledgeReminder(cbPledgeReminder.SelectedIndex), txtPledgeReminder.Text, _
                -CInt(chkPledgeOverdue.Checked), iPledgeOverdue(cbPledgeOverdue.SelectedIndex), _
                txtPledgeOverdue.Text, -CInt(chkRenew.Checked), cmbOverDueReminder.SelectedIndex, idJournal}) Then
                Call SetMode(1)
                If intStatus = 4 Then
                    lblDetails.Text = "Pledge Deleted"
                Else
                    lblDetails.Text = "Pledge Restored"
                End If
            Else
                If intStatus = 4 Then
                    lblDetails.Text = "Deleted Error"
                Else
                    lblDetails.Text = "Restore Error"
                End If
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Call SetMode(1)
    End Sub

    ''' <summary>
    ''' Loads the single selected pledge, using the item's Tag as its ID, into the details panel and
    ''' switches to mode 2. If the selection count is not exactly one, nothing changes.
    ''' </summary>
    Private Sub lvPledges_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvPledges.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Dim dsDetails As New DataSet()
        If lvPledges.SelectedItems.Count = 1 Then
            If modDatabase.GetPledgeInfo(dsDetails, lvPledges.SelectedItems(0).Tag) Then
                PledgeID = lvPledges.SelectedItems(0).Tag
                grbDetails.Text = "Details - Pledge " & CInt(PledgeID)
                lblDetails.Text = ""
                cmbDonor.Text = dsDetails.Tables(0).Rows(0).Item("FirstName") & " " & dsDetails.Tables(0).Rows(0).Item("LastName")
                cmbCampaign.Text = dsDetails.Tables(0).Rows(0).Item("CmpName")
                cmbDate.Text = CDate(dsDetails.Tables(0).Rows(0).Item("aDate"))
                txtValue.Text = dsDetails.Tables(0).Rows(0).Item("Value")
                cmbCurrency.Text = dsDetails.Tables(0).Rows(0).Item("CurrencyName")
                txtPayments.Text = dsDetails.Tables(0).Rows(0).Item("Payments")
                txtPaid.Text = dsDetails.Tables(0).Rows(0).Item("idPayment")
                ' The stored Status is used directly as the combo position. SetMode(2) below reads
                ' it to label Button4.
                cmbStatus.SelectedIndex = dsDetails.Tables(0).Rows(0).Item("Status")
                ' Checking a radio button runs its handler, which clears the custom days box. For
                ' that reason the box is filled only after rb4 is checked.
                Select Case CInt(dsDetails.Tables(0).Rows(0).Item("Frequency"))
                    Case 1
                        rb1.Checked = True
                    Case 2
                        rb2.Checked = True
                    Case 3
                        rb3.Checked = True
                    Case Else
                        rb4.Checked = True
                        txtCustomDays.Text = dsDetails.Tables(0).Rows(0).Item("FrequencyCustom")
                End Select
                chkPledgeReminder.Checked = dsDetails.Tables(0).Rows(0).Item("ReminderSend")
                ' With a letter ID of 0 the drop-down keeps its current list and selection.
                If dsDetails.Tables(0).Rows(0).Item("ReminderID") <> 0 Then
                    Call modDatabase.GetListOfLettersDrop(cbPledgeReminder, iPledgeReminder, 2, dsDetails.Tables(0).Rows(0).Item("ReminderID"))
                End If
                txtPledgeReminder.Text = dsDetails.Tables(0).Rows(0).Item("ReminderDays")
                chkPledgeOverdue.Checked = dsDetails.Tables(0).Rows(0).Item("OverdueSend")
                If dsDetails.Tables(0).Rows(0).Item("OverdueID") <> 0 Then
                    Call modDatabase.GetListOfLettersDrop(cbPledgeOverdue, iPledgeOverdue, 3, dsDetails.Tables(0).Rows(0).Item("OverdueID"))
                End If
                chkRenew.Checked = dsDetails.Tables(0).Rows(0).Item("Renew")
                txtPledgeOverdue.Text = dsDetails.Tables(0).Rows(0).Item("OverdueDays")
                cmbOverDueReminder.SelectedIndex = dsDetails.Tables(0).Rows(0).Item("OverdueReminder")
                idJournal = dsDetails.Tables(0).Rows(0).Item("idJournal")
                ' Mode 2 does not call ClearAll, so the fields just filled are kept.
                Call SetMode(2)
            Else
                Call SetMode(1)
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The list is reloaded on every keystroke. Reloading also clears the details, so focus and the
    ''' caret are put back at the end of the text to let typing continue.
    ''' </summary>
    Private Sub txtFilterDonor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilterDonor.TextChanged
        PledgeID = -1
        Call SetMode(1)
        txtFilterDonor.Focus()
        txtFilterDonor.Select(txtFilterDonor.Text.Length, 0)
    End Sub

    Private Sub txtFilterCampaign_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilterCampaign.TextChanged
        PledgeID = -1
        Call SetMode(1)
        txtFilterCampaign.Focus()
        txtFilterCampaign.Select(txtFilterCampaign.Text.Length, 0)
    End Sub

    ''' <summary>
    ''' Status filter changes reload the list unless Load is still setting initial values.
    ''' </summary>
    Private Sub cmbFilterStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFilterStatus.SelectedIndexChanged
        If blnLoading Then Exit Sub
        PledgeID = -1
        Call SetMode(1)
        cmbFilterStatus.Focus()
    End Sub

    Private Sub cmbOrderBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrderBy.SelectedIndexChanged
        If blnLoading Then Exit Sub
        PledgeID = -1
        Call SetMode(1)
        cmbOrderBy.Focus()
    End Sub

    ''' <summary>
    ''' The colour option is written to the shared setting and saved as soon as the box changes.
    ''' </summary>
    Private Sub chkColor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkColor.CheckedChanged
        optColorPledges = chkColor.Checked
        Call Save_Options_Extended()
    End Sub
End Class
End Namespace
