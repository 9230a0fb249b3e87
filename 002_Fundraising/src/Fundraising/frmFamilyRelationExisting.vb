' Lets a user add, edit or delete a family relation between the donor in DonorID and one other
' donor chosen from a list. On load, the shared helper routines fill two combo boxes along with
' parallel arrays that map each combo index to a record id. A non-zero FamilyRelationID puts the
' form in edit mode. The caption of Button2 ("Add" or "Update") is the only flag that decides
' whether a save inserts or updates. Activated reloads both lists and keeps the current choices
' through SelectedType and SelectedDonor.
Namespace fundraising
Public Class frmFamilyRelationExisting
    Public FamilyRelationID As Int16 = 0
    ''' <summary>
    ''' The helpers fill these so that the element at index i is the id of combo item i.
    ''' </summary>
    Private iFamilyRelationTypes(10000) As Int16
    Private iDonors(10000) As Int16
    Private SelectedType As Int16 = 0
    Private SelectedDonor As Int16 = 0
    Public DonorID As Int16

    Private Sub frmFamilyRelationExisting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GetListOfFamilyRelationTypesDrop(cmbType, iFamilyRelationTypes)
        Call GetListOfDonorsDrop(cmbDonors, iDonors)
        ' In edit mode, get_cc_details selects the stored type and partner, and Delete stays
        ' enabled.
        If FamilyRelationID <> 0 Then
            Call get_cc_details()
            Button2.Text = "Update"
            Exit Sub
        End If
        ' Selecting the first type fires cmbType_SelectedIndexChanged, which sets SelectedType.
        cmbType.SelectedIndex = 0
        Button2.Text = "Add"
        Button3.Enabled = False
    End Sub

    Private Sub frmFamilyRelationExisting_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' SelectedType is still 0 only until a type has been picked, so earlier activations load
        ' the lists without a preselection.
        If SelectedType <> 0 Then
            Call GetListOfFamilyRelationTypesDrop(cmbType, iFamilyRelationTypes, SelectedType)
            Call GetListOfDonorsDrop(cmbDonors, iDonors, SelectedDonor)
        Else
            Call GetListOfFamilyRelationTypesDrop(cmbType, iFamilyRelationTypes)
            Call GetListOfDonorsDrop(cmbDonors, iDonors)
        End If
    End Sub
    Private Sub get_cc_details()
        Dim dst As New DataSet
        If GetFamilyRelationInfo(dst, FamilyRelationID) Then
            SelectedType = CType(dst.Tables(0).Rows(0).Item("idRelationType"), Int16)
            Call GetListOfFamilyRelationTypesDrop(cmbType, iFamilyRelationTypes, SelectedType)
            ' The relation stores its two donors as member1 and member2, so the partner is
            ' whichever one is not DonorID.
            If DonorID = dst.Tables(0).Rows(0).Item("member1") Then
                SelectedDonor = CType(dst.Tables(0).Rows(0).Item("member2"), Int16)
                Call GetListOfDonorsDrop(cmbDonors, iDonors, SelectedDonor)
            Else
                SelectedDonor = CType(dst.Tables(0).Rows(0).Item("member1"), Int16)
                Call GetListOfDonorsDrop(cmbDonors, iDonors, SelectedDonor)
            End If
            Me.Text = "Edit Family Relation id: " & dst.Tables(0).Rows(0).Item("idRelation")
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Button2.Text = "Add" Then
            ' A duplicate check runs before the insert, so the same pair is not added twice.
            If CheckRelationExists(DonorID, SelectedDonor, 1) = True Then
                lblDetails.Text = "The relation already exists"
            Else
                If InsertFamilyRelation(iFamilyRelationTypes(cmbType.SelectedIndex), DonorID, SelectedDonor, 1) = True Then
                    lblDetails.Text = "Family Relation Added"
                    Button2.Text = "Update"
                    Button3.Enabled = True
                    ' The insert does not hand back an id, so it is looked up by the pair
                    ' afterwards, and the form switches to Update mode.
                    FamilyRelationID = GetFamilyRelationId(DonorID, SelectedDonor, 1)
                    Call get_cc_details()
                Else
                    lblDetails.Text = "Add Error!"
                End If
            End If
        Else
            If UpdateFamilyRelation(FamilyRelationID, iFamilyRelationTypes(cmbType.SelectedIndex), DonorID, SelectedDonor, 1) = True Then
                lblDetails.Text = "Family Relation Updated"
            Else
                lblDetails.Text = "Update Error!"
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        If DeleteFamilyRelation(FamilyRelationID) = True Then
            Me.Close()
        Else
            lblDetails.Text = "Delete Error!"
        End If

    End Sub

    Private Sub cmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType.SelectedIndexChanged
        ' This turns the combo position into the type id through the parallel array.
        SelectedType = iFamilyRelationTypes(cmbType.SelectedIndex)
    End Sub

    Private Sub cmdSetTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetTypes.Click
        ' The types window is modeless, and Activated refreshes the type list when focus comes
        ' back.
        Dim nfrm As New frmFamilyRelationTypes
        nfrm.Show()
    End Sub

    Private Sub cmbDonors_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDonors.SelectedIndexChanged
        SelectedDonor = iDonors(cmbDonors.SelectedIndex)
    End Sub
End Class
End Namespace
