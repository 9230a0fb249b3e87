' Shows journal entries from the database in a list view, filtered by Active state and a wildcard
' text filter, and sorted by the column chosen in a combo box. Each filter, sort or checkbox
' change rebuilds the SQL through Generate_strSQL and passes it to modDatabase.GetListOfJournals
' to refill the list. The blnLoading flag stays True until Load has done the first fill, so change
' events raised during setup do not query early. Double-click opens the selected entry in
' frmJournalDetails, Button2 opens that form with JournalID 0, and Button3 flips the selected
' entry's Active value.
Option Strict On
Option Explicit On 
Namespace fundraising
Public Class frmJournalList

    ''' <summary>
    ''' While True, the Activated, CheckedChanged, TextChanged and SelectedIndexChanged handlers
    ''' skip the query, so Load does the single initial fill.
    ''' </summary>
    Dim blnLoading As Boolean = True

    Private Sub frmJournal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 4 sorts by JournalDate; setting it raises SelectedIndexChanged, which updates
        ' lblSort but does not query because blnLoading is still True.
        Me.cmbOrderBy.SelectedIndex = 4
        Me.cmbOrderBy.Select()
        Me.lblDetails.Text = ""
        modDatabase.GetListOfJournals(Me.lvJournals, Generate_strSQL)
        If Me.chkShowActive.Checked = True Then
            Me.Button3.Text = "Delete"
        Else
            Me.Button3.Text = "Restore"
        End If
        ' Cleared only after the first fill, so every later control change refreshes the list.
        blnLoading = False
    End Sub

    ''' <summary>
    ''' Joins Journal to campaign, page type and currency through WHERE equalities, then adds the
    ''' optional filter and ORDER BY for the selected sort index; an index outside 0 to 4 adds
    ''' neither.
    ''' </summary>
    Function Generate_strSQL() As String
        Dim strSQL As String = String.Empty
        Dim strTemp As String = String.Empty
        strSQL = "SELECT Journal.*, Cmp.CmpName, Journal_PageTypes.PageTypeName, Currency.CurrencyName"
        strSQL = strSQL & " FROM Journal, Cmp, Journal_PageTypes, Currency"
        strSQL = strSQL & " WHERE Journal.idCampaign = Cmp.CmpID AND"
        strSQL = strSQL & " Journal.JournalTypeID = PageTypeID AND"
        strSQL = strSQL & " Journal.idCurrency = Currency.CurrencyID AND"
        ' CInt(True) is -1, so Math.Abs turns checked into Active = 1 and unchecked into Active =
        ' 0.
        strSQL = strSQL & " Journal.Active = " & Math.Abs(CInt(Me.chkShowActive.Checked))

        ' Doubling single quotes keeps typed text inside the quoted LIKE literal.
        Dim strFilter As String = Replace(Me.txtFilter.Text, "'", "''")

        Select Case Me.cmbOrderBy.SelectedIndex
            Case 0 ' Campaign Name
                If strFilter <> "" Then
                    ' User wildcards ? and * become SQL _ and %; if no % remains, a trailing % is
                    ' added, so "Sp" gives LIKE 'Sp%' as a prefix match, while "*ring" stays
                    ' '%ring' and must match at the end. Each case below repeats these steps.
                    strTemp = Replace(strFilter, "?", "_")
                    strTemp = Replace(strTemp, "*", "%")
                    If InStr(strTemp, "%") = 0 Then strTemp = strTemp & "%"
                    strSQL = strSQL & " AND CmpName LIKE '" & strTemp & "'"
                End If
                strSQL = strSQL & " ORDER BY CmpName"

            Case 1 'Page Type
                If strFilter <> "" Then
                    strTemp = Replace(strFilter, "?", "_")
                    strTemp = Replace(strTemp, "*", "%")
                    If InStr(strTemp, "%") = 0 Then strTemp = strTemp & "%"
                    strSQL = strSQL & " AND PageTypeName LIKE '" & strTemp & "'"
                End If
                strSQL = strSQL & " ORDER BY PageTypeName"

            Case 2 ' Value
                If strFilter <> "" Then
                    strTemp = Replace(strFilter, "?", "_")
                    strTemp = Replace(strTemp, "*", "%")
                    If InStr(strTemp, "%") = 0 Then strTemp = strTemp & "%"
                    strSQL = strSQL & " AND PageValue LIKE '" & strTemp & "'"
                End If
                strSQL = strSQL & " ORDER BY PageValue"

            Case 3 ' Currency
                If strFilter <> "" Then
                    strTemp = Replace(strFilter, "?", "_")
                    strTemp = Replace(strTemp, "*", "%")
                    If InStr(strTemp, "%") = 0 Then strTemp = strTemp & "%"
                    strSQL = strSQL & " AND CurrencyName LIKE '" & strTemp & "'"
                End If
                strSQL = strSQL & " ORDER BY CurrencyName"

            Case 4 'JournalDate
                If strFilter <> "" Then
                    strTemp = Replace(strFilter, "?", "_")
                    strTemp = Replace(strTemp, "*", "%")
                    If InStr(strTemp, "%") = 0 Then strTemp = strTemp & "%"
                    strSQL = strSQL & " AND JournalDate LIKE '" & strTemp & "'"
                End If
                strSQL = strSQL & " ORDER BY JournalDate"

        End Select
        Return strSQL
    End Function

    Private Sub lvJournals_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvJournals.DoubleClick
        ' Only a single selection opens a form; with none or several selected, nothing happens.
        If Me.lvJournals.SelectedItems.Count = 1 Then
            Dim frmNewJournal As New frmJournalDetails
            ' The journal ID is read from the item's Tag and converted to Short.
            frmNewJournal.JournalID = CType(Me.lvJournals.SelectedItems(0).Tag, Short)
            frmNewJournal.MdiParent = Me.MdiParent
            frmNewJournal.Show()
        End If
    End Sub

    Private Sub frmDonorList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If Not blnLoading Then
            ' Runs each time the form regains focus, so changes saved in a details form show on
            ' return.
            modDatabase.GetListOfJournals(Me.lvJournals, Generate_strSQL)
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Me.lvJournals.SelectedItems.Count = 1 Then
            ' Writes 0 when active entries are shown (Delete) and 1 when deleted ones are shown
            ' (Restore), the Active values the list filters on.
            If modDatabase.DeleteJournal(CType(Me.lvJournals.SelectedItems(0).Tag, Short), -CType(Not Me.chkShowActive.Checked, Short)) Then
                ' The list is queried again with the same filter, so the flipped entry leaves the
                ' current Active view.
                modDatabase.GetListOfJournals(Me.lvJournals, Generate_strSQL)
                If Me.chkShowActive.Checked Then
                    Me.lblDetails.Text = "Journal Deleted"
                Else
                    Me.lblDetails.Text = "Journal Restored"
                End If
            Else
                If Me.chkShowActive.Checked Then
                    Me.lblDetails.Text = "Delete Error"
                Else
                    Me.lblDetails.Text = "Restore Error"
                End If
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim frmNewJournal As New frmJournalDetails
        ' Same as double-click, but passes JournalID 0 instead of a selected entry's ID.
        frmNewJournal.JournalID = 0
        frmNewJournal.MdiParent = Me.MdiParent
        frmNewJournal.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub chkShowActive_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowActive.CheckedChanged
        If Not blnLoading Then
            modDatabase.GetListOfJournals(Me.lvJournals, Generate_strSQL)
            Me.chkShowActive.Focus()
            ' Button3's caption follows the view: Delete for active entries, Restore for inactive
            ' ones.
            If Me.chkShowActive.Checked = True Then
                Me.Button3.Text = "Delete"
            Else
                Me.Button3.Text = "Restore"
            End If
        End If
    End Sub

    Private Sub txtFilter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
        If Not blnLoading Then
            modDatabase.GetListOfJournals(Me.lvJournals, Generate_strSQL)
            ' Every keystroke queries the database; focus and caret are put back at the end so
            ' typing continues after the refill.
            Me.txtFilter.Focus()
            Me.txtFilter.Select(Me.txtFilter.Text.Length, 0)
        End If
    End Sub

    Private Sub cmbOrderBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrderBy.SelectedIndexChanged
        ' lblSort is updated even while loading, unlike the query below.
        Select Case Me.cmbOrderBy.SelectedIndex
            Case 0
                Me.lblSort.Text = "Campaign Name"
            Case 1
                Me.lblSort.Text = "Page Type"
            Case 2
                Me.lblSort.Text = "Value"
            Case 3
                Me.lblSort.Text = "Currency Name"
            Case 4
                Me.lblSort.Text = "Journal Date"
        End Select
        If Not blnLoading Then
            modDatabase.GetListOfJournals(Me.lvJournals, Generate_strSQL)
            Me.cmbOrderBy.Focus()
        End If
    End Sub

End Class
End Namespace
