' Fills the donor list lvDonors through GetListOfDonors, each time with a query that
' Generate_strSQL builds from the form's current controls. Load sets the combo boxes and does the
' first fill, then clears blnLoading; until then the change handlers do not reload. Each list
' item's Tag holds a donor ID, which the details, delete/restore and export actions all read as a
' Short. The other buttons open the details, export, import and contacts screens as children of
' the same MDI parent.
Option Strict Off
Option Explicit On
Namespace fundraising
''' <summary>
''' The donor browser: filter, sort, show active or deleted donors, open one or a new one in
''' frmDonorDetails, delete or restore, and hand the chosen donors to export, or import new ones.
''' </summary>
Public Class frmDonorList

    ''' <summary>
    ''' Starts True because Load's SelectedIndex assignments raise the change handlers before the
    ''' first fill. Without it, each of those handlers would run its own query.
    ''' </summary>
    Dim blnLoading As Boolean = True

    Private Sub frmDonorList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.cmbFilterTitle.SelectedIndex = 0
        Me.cmbOrderBy.SelectedIndex = 0
        Me.chkHebrewFirst.Visible = optHebrew
        Me.lblDetails.Text = ""
        GetListOfDonors(Me.lvDonors, Generate_strSQL, Me.chkHebrewFirst.Checked)
        blnLoading = False
    End Sub

    ''' <summary>
    ''' Builds the query from the Active checkbox, the type filter, the sort column and the filter
    ''' text. For example, with SeeSpecialDonors true, active donors shown, cmbFilterTitle index 2,
    ''' cmbOrderBy index 0 and filter "Sm?th", it returns SELECT * FROM [Donors] WHERE Active = 1
    ''' AND dType = 1 AND LastName LIKE 'Sm_th%' ORDER BY LastName.
    ''' </summary>
    Function Generate_strSQL() As String
        Dim strSQL As String
        Dim strTemp As String
        Dim strColumn As String = ""

        ' Rows marked SpecialDonor are left out unless the user may see them. -CInt(True) is 1.
        If SeeSpecialDonors = True Then
            strSQL = "SELECT * FROM [Donors] WHERE Active = " & -CInt(Me.chkShowActive.Checked)
        Else
            strSQL = "SELECT * FROM [Donors] WHERE SpecialDonor = 0 AND Active = " & -CInt(Me.chkShowActive.Checked)
        End If

        ' Index 0 ("All") adds no type filter; the others are dType = index - 1.
        If Me.cmbFilterTitle.SelectedIndex > 0 Then
            strSQL = strSQL & " AND dType = " & (Me.cmbFilterTitle.SelectedIndex - 1)
        End If

        ' Cases follow the cmbOrderBy item order.
        Select Case Me.cmbOrderBy.SelectedIndex
            Case 0 : strColumn = "LastName"
            Case 1 : strColumn = "FirstName"
            Case 2 : strColumn = "Sex"
            Case 3 : strColumn = "Company"
            Case 4 : strColumn = "Email"
            Case 5 : strColumn = "PhoneHome"
            Case 6 : strColumn = "PhoneWork"
            Case 7 : strColumn = "PhoneMobile"
            Case 8 : strColumn = "Address1"
            Case 9 : strColumn = "Address2"
            Case 10 : strColumn = "City"
            Case 11 : strColumn = "State"
            Case 12 : strColumn = "Zip"
            Case 13 : strColumn = "Country"
        End Select

        If strColumn = "Sex" Then
            ' Only "m" (Sex 0) or "f" (Sex 1) filters by sex.
            If Me.txtFilter.Text.ToLower = "m" Then strSQL = strSQL & " AND Sex = 0"
            If Me.txtFilter.Text.ToLower = "f" Then strSQL = strSQL & " AND Sex = 1"
        ElseIf Me.txtFilter.Text <> "" Then
            ' Quotes are doubled inside the literal; ? and * become the LIKE wildcards _ and %, and
            ' without a % a trailing one is added.
            strTemp = Replace(Me.txtFilter.Text, "'", "''")
            strTemp = Replace(strTemp, "?", "_")
            strTemp = Replace(strTemp, "*", "%")
            If InStr(strTemp, "%") = 0 Then strTemp = strTemp & "%"
            strSQL = strSQL & " AND " & strColumn & " LIKE '" & strTemp & "'"
        End If
        If strColumn <> "" Then strSQL = strSQL & " ORDER BY " & strColumn

        Return strSQL
    End Function

    Private Sub lvDonors_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvDonors.DoubleClick
        If Me.lvDonors.SelectedItems.Count > 0 Then
            Dim frmDonors As New frmDonorDetails
            ' The Tag is converted to Short, so a donor ID must fit that range.
            frmDonors.DonorID = CType(Me.lvDonors.SelectedItems(0).Tag, Short)
            frmDonors.MdiParent = Me.MdiParent
            frmDonors.TopMost = True
            frmDonors.Show()
        End If
    End Sub

    ''' <summary>
    ''' Reloads whenever the form regains focus, so edits made in the other screens show on return.
    ''' </summary>
    Private Sub frmDonorList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If Not blnLoading Then
            GetListOfDonors(Me.lvDonors, Generate_strSQL, Me.chkHebrewFirst.Checked)
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Me.lvDonors.SelectedItems.Count > 0 Then
            ' usrRights(1) is the donors' delete right, and it governs restoring as well.
            If usrRights(1) = False Then
                Me.lblDetails.Text = "You don't have permission!"
                Exit Sub
            End If
            Dim blnOk As Boolean = True
            ' Deleting writes Active = 0 (active donors shown), restoring Active = 1.
            For Each lvItem As ListViewItem In Me.lvDonors.SelectedItems
                ' A failed donor does not stop the loop. The remaining donors are still processed,
                ' and the label reports an error if any one failed.
                If Not DeleteDonor(CType(lvItem.Tag, Short), -CInt(Not Me.chkShowActive.Checked)) Then blnOk = False
            Next
            ' The list is reloaded whether or not every call succeeded, so the changed rows leave
            ' the current view.
            GetListOfDonors(Me.lvDonors, Generate_strSQL, Me.chkHebrewFirst.Checked)
            If Me.chkShowActive.Checked Then
                Me.lblDetails.Text = IIf(blnOk, "Donor Deleted", "Delete Error")
            Else
                Me.lblDetails.Text = IIf(blnOk, "Donor Restored", "Restore Error")
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim frmDonors As New frmDonorDetails
        ' The details form is given DonorID 0 for a new donor. The double-click handler passes the
        ' selected item's Tag instead.
        frmDonors.DonorID = 0
        frmDonors.MdiParent = Me.MdiParent
        frmDonors.TopMost = True
        frmDonors.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hands the selected donors to the export screen in iDonor(1..DonorsNo).
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If Me.lvDonors.SelectedItems.Count = 0 Then
            Me.lblDetails.Text = "Select the donors to export"
            Exit Sub
        End If
        Dim frmExport As New frmDonorExport
        ' DonorsNo is incremented before each ID is stored, so the IDs fill iDonor from index 1 in
        ' the list's selection order.
        For Each lvItem As ListViewItem In Me.lvDonors.SelectedItems
            frmExport.DonorsNo += 1
            frmExport.iDonor(frmExport.DonorsNo) = CType(lvItem.Tag, Short)
        Next
        frmExport.MdiParent = Me.MdiParent
        frmExport.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim frmImport As New frmDonorImport
        frmImport.MdiParent = Me.MdiParent
        frmImport.Show()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim frmContacts As New frmOutlook
        frmContacts.MdiParent = Me.MdiParent
        frmContacts.Show()
    End Sub

    Private Sub chkShowActive_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowActive.CheckedChanged
        If Not blnLoading Then
            GetListOfDonors(Me.lvDonors, Generate_strSQL, Me.chkHebrewFirst.Checked)
            ' The same button deletes while active donors are shown and restores while deleted
            ' ones are shown. Its caption follows the checkbox to match.
            If Me.chkShowActive.Checked = True Then
                Me.Button3.Text = "Delete"
            Else
                Me.Button3.Text = "Restore"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each keystroke reruns the query, so the list follows the filter as it is typed.
    ''' </summary>
    Private Sub txtFilter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
        If Not blnLoading Then
            GetListOfDonors(Me.lvDonors, Generate_strSQL, Me.chkHebrewFirst.Checked)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both the type filter and the Hebrew-first checkbox. The checkbox value
    ''' goes straight to GetListOfDonors, not into the SQL.
    ''' </summary>
    Private Sub cmbFilterTitle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFilterTitle.SelectedIndexChanged, chkHebrewFirst.CheckedChanged
        If Not blnLoading Then
            GetListOfDonors(Me.lvDonors, Generate_strSQL, Me.chkHebrewFirst.Checked)
        End If
    End Sub

    Private Sub cmbOrderBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrderBy.SelectedIndexChanged
        ' lblSort is set before the blnLoading check, so Load's own assignment of index 0 also
        ' sets the label.
        Me.lblSort.Text = Me.cmbOrderBy.Text
        If Not blnLoading Then
            GetListOfDonors(Me.lvDonors, Generate_strSQL, Me.chkHebrewFirst.Checked)
        End If
    End Sub

End Class
End Namespace
