Namespace fundraising
''' <summary>
''' A donor's communication: its date, type (0 Mail, 1 E-mail, 2 Phone, 3 Other, as
''' GetCommunicationsType names them), campaign and response.
''' </summary>
Public Class frmCommunications
    ''' <summary>
    ''' Set by the caller before the dialog is shown. Only the Add path sends it to the database.
    ''' </summary>
    Public DonorID As Short
    ''' <summary>
    ''' 0 opens the dialog to add a communication; after a save it holds the row's id.
    ''' </summary>
    Public CommunicationsID As Short = 0
    ''' <summary>
    ''' Maps a campaign combo index to a campaign id, with 10001 slots filled by GetListOfCmpDrop2.
    ''' </summary>
    Dim iCampaigns(10000) As Short

    Private Sub frmCommunications_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The campaign list is filled first with -1 in place of a campaign id. Editing an existing
        ' communication then refills it with the stored campaign.
        GetListOfCmpDrop2(cmbCampaign, iCampaigns, -1)
        If CommunicationsID <> 0 Then
            get_communication_details()
            Button2.Text = "Update"
        Else
            ' A new communication starts at type 0.
            cmbType.SelectedIndex = 0
            Button2.Text = "Add"
            Button3.Enabled = False
        End If
    End Sub

    Private Sub get_communication_details()
        Dim DS As New DataSet
        If GetCommunicationsInfo(DS, CommunicationsID) Then
            cmbDate.Value = CDate(DS.Tables(0).Rows(0).Item("aDate"))
            ' The stored type is used directly as the combo index, so the database values must
            ' follow the order of cmbType's items.
            cmbType.SelectedIndex = DS.Tables(0).Rows(0).Item("aType")
            GetListOfCmpDrop2(cmbCampaign, iCampaigns, DS.Tables(0).Rows(0).Item("idCampaign"))
            ' A NULL response shows as an empty box.
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Response")) Then txtResponse.Text = DS.Tables(0).Rows(0).Item("Response") Else txtResponse.Text = ""

            lblAddedDate.Text = Format(CDate(DS.Tables(0).Rows(0).Item("AddDate")), DateFormat)
            lblAddedUser.Text = GetUserName(CInt(DS.Tables(0).Rows(0).Item("AddUser")))
            ' The Tag keeps the raw creator id, so an update resends that id instead of the
            ' displayed name.
            lblAddedUser.Tag = DS.Tables(0).Rows(0).Item("AddUser")
            lblModifiedDate.Text = Format(CDate(DS.Tables(0).Rows(0).Item("ModifyDate")), DateFormat)
            lblModifiedUser.Text = GetUserName(CInt(DS.Tables(0).Rows(0).Item("ModifyUser")))

            Me.Text = "Edit Communication id: " & DS.Tables(0).Rows(0).Item("id")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A campaign must be chosen because its index is looked up in iCampaigns. Button2's
        ' caption, "Add" or "Update", decides which branch runs.
        If cmbCampaign.SelectedIndex < 0 Then
            lblDetails.Text = "Please select a Campaign"
        ElseIf Button2.Text = "Add" Then
            ' The date text is parsed with CDate and reformatted with DateFormat. On an add, the
            ' current user and the current time fill both the creator and the modifier fields.
            If InsertCommunications(DonorID, Format(CDate(cmbDate.Text), DateFormat), cmbType.SelectedIndex, iCampaigns(cmbCampaign.SelectedIndex), txtResponse.Text, optUserID, Format(Date.Now, DateFormat), optUserID, Format(Date.Now, DateFormat)) Then
                lblDetails.Text = "Communication Added"
                Button2.Text = "Update"
                Button3.Enabled = True
                ' Reloads the new row so the added labels hold what a later update sends back.
                CommunicationsID = GetCommunicationsId()
                ' Loading the row back also refreshes the modified labels and the window title.
                get_communication_details()
            Else
                lblDetails.Text = "Add Error!"
            End If
        Else
            ' Keeps the original creator and creation date.
            If UpdateCommunications(CommunicationsID, Format(CDate(cmbDate.Text), DateFormat), cmbType.SelectedIndex, iCampaigns(cmbCampaign.SelectedIndex), txtResponse.Text, lblAddedUser.Tag, Format(CDate(lblAddedDate.Text), DateFormat), optUserID, Format(Date.Now, DateFormat)) Then
                lblDetails.Text = "Communication Updated"
            Else
                lblDetails.Text = "Update Error!"
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Button3 is enabled only once an id exists. A successful delete closes the dialog.
        If DeleteCommunications(CommunicationsID) Then
            Me.Close()
        Else
            lblDetails.Text = "Delete Error!"
        End If
    End Sub
End Class
End Namespace
