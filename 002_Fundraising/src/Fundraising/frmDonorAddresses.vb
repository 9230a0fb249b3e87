Namespace fundraising
Public Class frmDonorAddresses
    ''' <summary>
    ''' Set by the caller. Only the Add path sends it to the database.
    ''' </summary>
    Public DonorID As Short
    ''' <summary>
    ''' 0 opens the dialog to add an address; otherwise the address with this id is edited.
    ''' </summary>
    Public DAID As Short = 0

    ''' <summary>
    ''' A non-zero DAID loads that address for editing. Otherwise Delete is disabled until the
    ''' address is saved.
    ''' </summary>
    Private Sub frmDonorAddresses_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If DAID <> 0 Then
            get_address_details()
            Button2.Text = "Update"
        Else
            Button2.Text = "Add"
            Button3.Enabled = False
        End If
    End Sub

    Private Sub get_address_details()
        Dim DS As New DataSet
        ' Each nullable column maps to an empty string when it holds NULL.
        If GetDonorAddressInfo(DS, DAID) Then
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Details")) Then txtDetails.Text = DS.Tables(0).Rows(0).Item("Details") Else txtDetails.Text = ""
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Phone")) Then txtPhone.Text = DS.Tables(0).Rows(0).Item("Phone") Else txtPhone.Text = ""
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Email")) Then txtEmail.Text = DS.Tables(0).Rows(0).Item("Email") Else txtEmail.Text = ""
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Address1")) Then txtAddress1.Text = DS.Tables(0).Rows(0).Item("Address1") Else txtAddress1.Text = ""
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Address2")) Then txtAddress2.Text = DS.Tables(0).Rows(0).Item("Address2") Else txtAddress2.Text = ""
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("City")) Then txtCity.Text = DS.Tables(0).Rows(0).Item("City") Else txtCity.Text = ""
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("State")) Then txtState.Text = DS.Tables(0).Rows(0).Item("State") Else txtState.Text = ""
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Zip")) Then txtZip.Text = DS.Tables(0).Rows(0).Item("Zip") Else txtZip.Text = ""
            If Not IsDBNull(DS.Tables(0).Rows(0).Item("Country")) Then txtCountry.Text = DS.Tables(0).Rows(0).Item("Country") Else txtCountry.Text = ""
            Me.Text = "Edit Address id: " & DS.Tables(0).Rows(0).Item("id")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The helpers double the quotes themselves, so the texts go as they are typed.
        If Button2.Text = "Add" Then
            ' The helper takes the fields in this order: phone, email, both address lines, city,
            ' state, zip, country, and details last. That order differs from the screen order
            ' above, so it must match the helper's own parameter list.
            If InsertDonorAddresses(DonorID, txtPhone.Text, txtEmail.Text, txtAddress1.Text, txtAddress2.Text, txtCity.Text, txtState.Text, txtZip.Text, txtCountry.Text, txtDetails.Text) Then
                lblDetails.Text = "Address Added"
                Button2.Text = "Update"
                Button3.Enabled = True
                ' The new id makes later clicks update this row instead of inserting another, with
                ' the caption switching to Update as the mode flag.
                DAID = GetDonorAddressId()
                Me.Text = "Edit Address id: " & DAID
            Else
                lblDetails.Text = "Add Error!"
            End If
        Else
            If UpdateDonorAddresses(DAID, txtPhone.Text, txtEmail.Text, txtAddress1.Text, txtAddress2.Text, txtCity.Text, txtState.Text, txtZip.Text, txtCountry.Text, txtDetails.Text) Then
                lblDetails.Text = "Address Updated"
            Else
                lblDetails.Text = "Update Error!"
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' A successful delete closes the dialog. A failed one leaves it open with an error.
        If DeleteDonorAddress(DAID) Then
            Me.Close()
        Else
            lblDetails.Text = "Delete Error!"
        End If
    End Sub
End Class
End Namespace
