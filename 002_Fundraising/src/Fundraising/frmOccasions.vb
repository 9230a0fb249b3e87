' Edits one occasion record for a donor, where an OccasionsID of 0 means a new record is being
' added. Load and Activated fill the type dropdown through GetListOfOccasionsTypesDrop, which also
' fills iOccasionsTypes so each list index maps to a type id. Button2's caption works as the mode
' flag: "Add" inserts, and anything else updates. After a successful insert, the form reloads the
' stored record and switches into update mode.
Namespace fundraising
Public Class frmOccasions
    ''' <summary>
    ''' Set by the caller before showing the form; a nonzero value makes Load fetch that record for
    ''' editing.
    ''' </summary>
    Public OccasionsID As Short = 0

    ''' <summary>
    ''' Parallel to cmbType's items: entry i holds the type id shown at list index i, so reads use
    ''' cmbType.SelectedIndex.
    ''' </summary>
    Dim iOccasionsTypes(10000) As Short
    ''' <summary>
    ''' Holds the chosen type id so the dropdown can be rebuilt without losing the choice; 0 means
    ''' none chosen yet.
    ''' </summary>
    Dim SelectedType As Short = 0
    Public DonorID As Short
    ''' <summary>
    ''' Rebuilds the type list each time the form regains focus, for example after returning from
    ''' the window opened by cmdSetOccasions, passing the remembered id or -1.
    ''' </summary>
    Private Sub frmOccasions_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If SelectedType <> 0 Then
            GetListOfOccasionsTypesDrop(cmbType, iOccasionsTypes, SelectedType)
        Else
            GetListOfOccasionsTypesDrop(cmbType, iOccasionsTypes, -1)
        End If
    End Sub

    Private Sub frmOccasions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetListOfOccasionsTypesDrop(cmbType, iOccasionsTypes, -1)
        If OccasionsID <> 0 Then
            get_cc_details()
            Button2.Text = "Update"
        Else
            cmbType.SelectedIndex = 0
            Button2.Text = "Add"
            Button3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the controls from the first row returned for OccasionsID and leaves them unchanged
    ''' when GetOccasionsInfo returns False.
    ''' </summary>
    Private Sub get_cc_details()
        Dim DS As New DataSet
        If GetOccasionsInfo(DS, OccasionsID) Then
            cmbDate.Value = CDate(DS.Tables(0).Rows(0).Item("aDate"))
            GetListOfOccasionsTypesDrop(cmbType, iOccasionsTypes, CShort(DS.Tables(0).Rows(0).Item("OccasionTypeID")))
            SelectedType = CShort(DS.Tables(0).Rows(0).Item("OccasionTypeID"))

            If Not IsDBNull(DS.Tables(0).Rows(0).Item("details")) Then
                txtDetails.Text = CStr(DS.Tables(0).Rows(0).Item("details"))
            Else
                txtDetails.Text = ""
            End If

            lblAddedDate.Text = Format(CDate(DS.Tables(0).Rows(0).Item("AddDate")), DateFormat)
            lblAddedUser.Text = GetUserName(CInt(DS.Tables(0).Rows(0).Item("AddUser")))
            ' Keeps the raw creator id so an update can send it back unchanged, because the label
            ' text only holds the user's name.
            lblAddedUser.Tag = DS.Tables(0).Rows(0).Item("AddUser")

            lblModifiedDate.Text = Format(CDate(DS.Tables(0).Rows(0).Item("ModifyDate")), DateFormat)
            lblModifiedUser.Text = GetUserName(CInt(DS.Tables(0).Rows(0).Item("ModifyUser")))

            Me.Text = "Edit Occasion id: " & DS.Tables(0).Rows(0).Item("id")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Both branches build eight values; slot 0 holds the donor id when adding and the occasion
        ' id when updating.
        If Button2.Text = "Add" Then
            Dim myArgs(7) As Object
            myArgs(0) = DonorID
            myArgs(1) = Format(CDate(cmbDate.Text), DateFormat)
            myArgs(2) = iOccasionsTypes(cmbType.SelectedIndex)
            myArgs(3) = txtDetails.Text
            myArgs(4) = optUserID
            myArgs(5) = Format(Date.Now, DateFormat)
            myArgs(6) = optUserID
            myArgs(7) = Format(Date.Now, DateFormat)

            If InsertOccasions(myArgs) Then
                lblDetails.Text = "Occasion Added"
                Button2.Text = "Update"
                Me.Button3.Enabled = True

                ' The insert returns no id, so the id is fetched separately and the record
                ' reloaded to show its audit fields.
                OccasionsID = GetOccasionsId()
                get_cc_details()
            Else
                lblDetails.Text = "Add Error!"
            End If
        Else
            Dim myArgs(7) As Object
            myArgs(0) = OccasionsID
            myArgs(1) = Format(CDate(cmbDate.Text), DateFormat)
            myArgs(2) = iOccasionsTypes(cmbType.SelectedIndex)
            myArgs(3) = txtDetails.Text
            myArgs(4) = lblAddedUser.Tag
            ' The creation date is parsed back from the label text, so DateFormat must produce
            ' text that CDate can read.
            myArgs(5) = Format(CDate(lblAddedDate.Text), DateFormat)
            myArgs(6) = optUserID
            myArgs(7) = Format(DateTime.Now, DateFormat)

            If UpdateOccasions(myArgs) Then
                lblDetails.Text = "Occasion Updated"
            Else
                lblDetails.Text = "Update Error!"
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If DeleteOccasions(OccasionsID) Then
            Me.Close()
        Else
            lblDetails.Text = "Delete Error!"
        End If
    End Sub

    Private Sub cmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType.SelectedIndexChanged
        SelectedType = iOccasionsTypes(cmbType.SelectedIndex)
    End Sub

    Private Sub cmdSetOccasions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetOccasions.Click
        ' Shown without blocking, so this form stays open and refreshes its list through
        ' Activated.
        Dim frmOccasionsTypes As New frmOccasionsTypes
        frmOccasionsTypes.Show()
    End Sub
End Class
End Namespace
