' The donor details screen and its dialogs, opened as frmMain opens it: an MDI child, New
' frmDonorDetails, .DonorID for a saved donor, .Show().
Imports System.Collections.Generic
Imports System.Linq
Imports System.Reflection

Public Class DonorDetailsTests
    Implements IDisposable

    ''' <summary>
    ''' This form is the parent of every screen opened here, and screens opened from buttons are
    ''' found among its MdiChildren.
    ''' </summary>
    Private ReadOnly main As New Form

    ''' <summary>
    ''' Each test gets a fresh database, right 1 (the one Button4's delete checks) and special
    ''' donors shown.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
        optUserID = 1
        usrRights(1) = True
        SeeSpecialDonors = True
        main.IsMdiContainer = True
        main.Show()
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test. Closing the container also closes any child form a test
    ''' left open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        main.Close()
        main.Dispose()
    End Sub

    ''' <summary>
    ''' Id 0 opens an empty screen for adding a donor; any other id loads that donor.
    ''' </summary>
    Private Function Open(ByVal id As Short) As frmDonorDetails
        Dim frm As New frmDonorDetails
        frm.MdiParent = main
        frm.DonorID = id
        frm.Show()
        Return frm
    End Function

    ''' <summary>Adds a donor through the screen and reopens it, so that Activated fills its lists.</summary>
    Private Function Donor(ByVal first As String, ByVal last As String) As frmDonorDetails
        ' Button3 adds the donor, after which DonorID holds the new id.
        Dim frm As frmDonorDetails = Open(0)
        frm.txtFirstName.Text = first
        frm.txtLastName.Text = last
        frm.Button3.PerformClick()
        Dim id As Short = frm.DonorID
        frm.Close()
        Return Open(id)
    End Function

    Private Sub DoubleClick(ByVal lv As ListView, ByVal index As Integer)
        lv.Items(index).Selected = True
        ' OnDoubleClick is protected, so reflection calls it to raise DoubleClick as a user would.
        ' The row is selected first because the handlers act on the selection.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lv, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Collects each row's text in one column, in list order, so a whole column can be compared at
    ''' once.
    ''' </summary>
    Private Function Texts(ByVal lv As ListView, ByVal column As Integer) As List(Of String)
        Dim l As New List(Of String)
        For Each it As ListViewItem In lv.Items
            l.Add(it.SubItems(column).Text)
        Next
        Return l
    End Function

    <Fact>
    Public Sub DonorIsAddedFoundChangedDeactivatedRestoredAndReloaded()
        Dim frm As frmDonorDetails = Open(0)
        Assert.Equal("Add", frm.Button3.Text)
        frm.txtFirstName.Text = "Ada"
        ' The Ddx prefix keeps these names apart from other donors in the same database.
        frm.txtLastName.Text = "DdxLovelace"
        frm.txtJob.Text = "Mathematician"
        frm.Button3.PerformClick()
        Assert.Equal("Donor Added", frm.lblDetails.Text)
        Dim id As Short = frm.DonorID
        Assert.True(id > 0)
        ' Button1 closes and disposes the screen.
        frm.Button1.PerformClick()
        Assert.True(frm.IsDisposed)

        frm = Open(id)
        ' Reopened by id, the caption joins the first and last names.
        Assert.Equal("Ada DdxLovelace - Donor Details", frm.Text)
        Assert.Equal("Mathematician", frm.txtJob.Text)
        Assert.Equal("admin", frm.lblAddedUser.Text)
        Assert.Equal("Update", frm.Button3.Text)
        frm.txtJob.Text = "Analyst"
        frm.Button3.PerformClick()
        Assert.Equal("Donor Updated", frm.lblDetails.Text)
        frm.txtJob.Text = "Poet"
        ' Button5 drops the unsaved "Poet" and reloads the saved job.
        frm.Button5.PerformClick()
        Assert.Equal("Analyst", frm.txtJob.Text)
        ' The pledge currency list holds currencies and not campaigns.
        Assert.Contains("USD", frm.cmbCurrencyPledge.Items.Cast(Of Object).Select(Function(o) o.ToString()))
        Assert.DoesNotContain("Default Campaign", frm.cmbCurrencyPledge.Items.Cast(Of Object).Select(Function(o) o.ToString()))

        ' Button4 deactivates rather than erases: Active goes false, the job stays, and the button
        ' becomes Restore.
        frm.Button4.PerformClick()
        Assert.Equal("Donor Deleted", frm.lblDetails.Text)
        Assert.Equal("Restore", frm.Button4.Text)
        Dim ds As New DataSet
        ' GetDonorInfo fills the DataSet with the donor's row, which is read again after the
        ' restore.
        GetDonorInfo(ds, id)
        Assert.False(CBool(ds.Tables(0).Rows(0).Item("Active")))
        Assert.Equal("Analyst", ds.Tables(0).Rows(0).Item("JobTitle"))
        frm.Button4.PerformClick()
        Assert.Equal("Donor Restored", frm.lblDetails.Text)
        GetDonorInfo(ds, id)
        Assert.True(CBool(ds.Tables(0).Rows(0).Item("Active")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub DonorDetailsRefusesWhatItCannotSave()
        ' The donor is made and closed so that the same name can be tried again on a new screen.
        Dim frm As frmDonorDetails = Donor("Bea", "DdxTwice")
        frm.Close()
        frm = Open(0)
        frm.txtFirstName.Text = "Bea"
        ' The last name is checked first; once it is given, the same first and last name is
        ' refused.
        frm.Button3.PerformClick()
        Assert.Equal("Please enter Last Name", frm.lblDetails.Text)
        frm.txtLastName.Text = "DdxTwice"
        frm.Button3.PerformClick()
        Assert.Equal("The Donor already exists", frm.lblDetails.Text)
        ' On an unsaved donor, each add button answers with a message, so eight buttons give eight
        ' messages. Each tab is selected first because PerformClick does nothing on a button that
        ' cannot be selected, as on a hidden tab page.
        Dim messages As List(Of String) = Answering(DialogResult.OK,
            Sub()
                frm.TabControl1.SelectedTab = frm.TabPage4
                frm.cmdNewCreditCard.PerformClick()
                frm.cmdNewCheck.PerformClick()
                frm.TabControl1.SelectedTab = frm.TabPage3
                frm.cmdNewCommunication.PerformClick()
                frm.TabControl1.SelectedTab = frm.TabPage5
                frm.cmdNewOccasion.PerformClick()
                frm.TabControl1.SelectedTab = frm.TabPage6
                frm.cmdNewRelation.PerformClick()
                frm.TabControl1.SelectedTab = frm.TabPage8
                frm.cmdNewAddress.PerformClick()
                frm.cmdAddPledge.PerformClick()
                frm.cmdAddDonation.PerformClick()
            End Sub)
        Assert.Equal(8, messages.Where(Function(m) m.Contains("Add a donor first!")).Count())
        frm.Close()

        frm = Open(GetDonorId("Bea", "DdxTwice"))
        ' With right 1 off the delete is refused; the right is turned back on for the rest of the
        ' test.
        usrRights(1) = False
        frm.Button4.PerformClick()
        Assert.Equal("You don't have permission!", frm.lblDetails.Text)
        usrRights(1) = True
        frm.TabControl1.SelectedTab = frm.TabPage4
        ' Deleting with no check selected shows exactly one message.
        messages = Answering(DialogResult.OK, Sub() frm.cmdDeleteCheck.PerformClick())
        Assert.Contains("Select a Check first!", messages.Single())
        frm.Close()
    End Sub

    <Fact>
    Public Sub TotalsByCurrencyForPledgesDonationsAndBalance()
        ' A second currency lets the totals be told apart by currency.
        InsertCurrency("DdxEuro")
        Dim frm As frmDonorDetails = Donor("Di", "DdxTotals")
        For Each p As String() In {New String() {"USD", "40000.5"}, New String() {"DdxEuro", "80"}}
            frm.cmdAddPledge.PerformClick()
            ' Each add opens a new frmPledge as a child of main with the donor already chosen; the
            ' last one in the list is the newest.
            Dim pledge As frmPledge = main.MdiChildren.OfType(Of frmPledge)().Last()
            Assert.Equal("Di DdxTotals", pledge.cmbDonor.Text)
            pledge.cmbCurrency.Text = p(0)
            pledge.txtValue.Text = p(1)
            pledge.Button2.PerformClick()
            pledge.Close()
        Next
        ' The donation takes the default currency, as the USD total below shows.
        frm.cmdAddDonation.PerformClick()
        Dim donate As frmDonate = main.MdiChildren.OfType(Of frmDonate)().Last()
        Assert.Equal("Di DdxTotals", donate.cmbDonor.Text)
        donate.txtValue.Text = "200.25"
        donate.Button2.PerformClick()
        donate.Close()
        frm.Close()

        ' The screen is reopened so that its lists and totals load again with the new rows.
        frm = Open(frm.DonorID)
        Assert.Equal(2, frm.lvPledges.Items.Count)
        Assert.Equal({"200.25"}, Texts(frm.lvDonation, 2))
        frm.cmbCurrencyPledge.Text = "USD"
        frm.cmbCurrencyDonation.Text = "USD"
        frm.cmbCurrencyBallance.Text = "USD"
        ' USD pledges of 40000.5 less donations of 200.25 give a balance of 39800.25.
        Assert.Equal("40000.5", frm.txtTotalCurrencyPledge.Text)
        Assert.Equal("200.25", frm.txtTotalCurrencyDonation.Text)
        Assert.Equal("39800.25", frm.txtCurrencyBallance.Text)
        frm.cmbCurrencyPledge.Text = "DdxEuro"
        frm.cmbCurrencyDonation.Text = "DdxEuro"
        frm.cmbCurrencyBallance.Text = "DdxEuro"
        ' DdxEuro has a pledge of 80 and no donations, so the balance is the full 80.
        Assert.Equal("80", frm.txtTotalCurrencyPledge.Text)
        Assert.Equal("0", frm.txtTotalCurrencyDonation.Text)
        Assert.Equal("80", frm.txtCurrencyBallance.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub CreditCardsNewChangeDeleteAndShowActive()
        Dim frm As frmDonorDetails = Donor("Ed", "DdxCards")
        frm.TabControl1.SelectedTab = frm.TabPage4
        ' Dialog runs the first lambda on the dialog that the second lambda opens, and returns
        ' that dialog.
        Dim cc As frmTendersCC = Dialog(Of frmTendersCC)(
            Sub(d)
                Assert.Equal("Ed DdxCards", d.txtHoldersName.Text)
                d.txtCCNo.Text = "4000000000000404"
                d.txtCvv.Text = "123"
                d.Button2.PerformClick()
            End Sub, Sub() frm.cmdNewCreditCard.PerformClick())
        ' Column 1 holds the card number and column 3 the CVV.
        Assert.Equal({"4000000000000404"}, Texts(frm.lvCreditCards, 1))

        ' Double-clicking the row reopens the card in update mode.
        Dialog(Of frmTendersCC)(
            Sub(d)
                Assert.Equal("Update", d.Button2.Text)
                d.txtCvv.Text = "456"
                d.Button2.PerformClick()
            End Sub, Sub() DoubleClick(frm.lvCreditCards, 0))
        Assert.Equal({"456"}, Texts(frm.lvCreditCards, 3))

        frm.lvCreditCards.Items(0).Selected = True
        ' A deleted card leaves the list of active cards but stays stored.
        frm.cmdDeleteCreditCard.PerformClick()
        Assert.Equal("Credit Card Deleted", frm.lblDetails.Text)
        Assert.Empty(frm.lvCreditCards.Items)
        ' Showing inactive cards lists it again, and the delete button pressed on a deleted card
        ' restores it.
        frm.chkShowActiveCC.Checked = False
        Assert.Equal({"4000000000000404"}, Texts(frm.lvCreditCards, 1))
        frm.lvCreditCards.Items(0).Selected = True
        frm.cmdDeleteCreditCard.PerformClick()
        Assert.Equal("Credit Card Restored", frm.lblDetails.Text)
        frm.chkShowActiveCC.Checked = True
        Assert.Single(frm.lvCreditCards.Items)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ChecksNewChangeDeleteAndShowActive()
        Dim frm As frmDonorDetails = Donor("Flo", "DdxChecks")
        frm.TabControl1.SelectedTab = frm.TabPage4
        Dim check As frmTendersChecks = Dialog(Of frmTendersChecks)(
            Sub(d)
                Assert.Equal("Flo DdxChecks", d.txtHoldersName.Text)
                d.txtNumber.Text = "Ddx-1001"
                ' A non-number value is refused, and 250 is then accepted.
                d.txtValue.Text = "abc"
                d.Button2.PerformClick()
                Assert.Equal("Please enter Check value", d.lblDetails.Text)
                d.txtValue.Text = "250"
                d.Button2.PerformClick()
                Assert.Equal("Check Added", d.lblDetails.Text)
            End Sub, Sub() frm.cmdNewCheck.PerformClick())
        ' Column 1 is the check number, column 2 the value and column 5 the used flag.
        Assert.Equal({"Ddx-1001"}, Texts(frm.lvChecks, 1))
        Assert.Equal({"250"}, Texts(frm.lvChecks, 2))

        Dialog(Of frmTendersChecks)(
            Sub(d)
                Assert.Equal("250", d.txtValue.Text)
                d.txtValue.Text = "300"
                d.chkUsed.Checked = True
                d.Button2.PerformClick()
            End Sub, Sub() DoubleClick(frm.lvChecks, 0))
        Assert.Equal({"300"}, Texts(frm.lvChecks, 2))
        Assert.Equal({"Yes"}, Texts(frm.lvChecks, 5))

        Dialog(Of frmTendersChecks)(
            Sub(d)
                ' A second check with the same number is refused, even though the first one is
                ' marked used.
                d.txtNumber.Text = "Ddx-1001"
                d.txtValue.Text = "1"
                d.Button2.PerformClick()
                Assert.Equal("Check already entered!", d.lblDetails.Text)
            End Sub, Sub() frm.cmdNewCheck.PerformClick())

        frm.lvChecks.Items(0).Selected = True
        frm.cmdDeleteCheck.PerformClick()
        Assert.Empty(frm.lvChecks.Items)
        ' With inactive checks shown, the button reads Restore Check and the deleted check is
        ' listed again.
        frm.chkShowActiveChecks.Checked = False
        Assert.Equal("Restore Check", frm.cmdDeleteCheck.Text)
        Assert.Equal({"Ddx-1001"}, Texts(frm.lvChecks, 1))
        frm.Close()
    End Sub

    <Fact>
    Public Sub CommunicationsNewChangeDelete()
        Dim frm As frmDonorDetails = Donor("Gus", "DdxTalks")
        frm.TabControl1.SelectedTab = frm.TabPage3
        Dialog(Of frmCommunications)(
            Sub(d)
                ' Type index 2 shows as Phone and index 1 as E-mail in column 1; column 4 holds
                ' the response.
                d.cmbType.SelectedIndex = 2
                d.txtResponse.Text = "Will give in spring"
                d.Button2.PerformClick()
                Assert.Equal("Communication Added", d.lblDetails.Text)
            End Sub, Sub() frm.cmdNewCommunication.PerformClick())
        Assert.Equal({"Phone"}, Texts(frm.lvCommunications, 1))
        Assert.Equal({"Will give in spring"}, Texts(frm.lvCommunications, 4))

        Dialog(Of frmCommunications)(
            Sub(d)
                Assert.Equal("Will give in spring", d.txtResponse.Text)
                d.cmbType.SelectedIndex = 1
                d.txtResponse.Text = "Gave 100"
                d.Button2.PerformClick()
            End Sub, Sub() DoubleClick(frm.lvCommunications, 0))
        Assert.Equal({"E-mail"}, Texts(frm.lvCommunications, 1))
        Assert.Equal({"Gave 100"}, Texts(frm.lvCommunications, 4))

        frm.lvCommunications.Items(0).Selected = True
        frm.cmdDeleteCommunication.PerformClick()
        Assert.Empty(frm.lvCommunications.Items)
        frm.Close()
    End Sub

    <Fact>
    Public Sub OccasionsNewChangeDeleteAndSetTypes()
        Dim frm As frmDonorDetails = Donor("Hal", "DdxParties")
        frm.TabControl1.SelectedTab = frm.TabPage5
        ' A new donor's list can already hold rows, so the count before the add is kept to compare
        ' after the delete.
        Dim birthday As Integer = frm.lvOccasions.Items.Count
        Dialog(Of frmOccasions)(
            Sub(d)
                d.txtDetails.Text = "Retirement party"
                d.Button2.PerformClick()
            End Sub, Sub() frm.cmdNewOccasion.PerformClick())
        Assert.Contains("Retirement party", Texts(frm.lvOccasions, 3))
        ' The row is found by its details in column 3, since other rows may come before it.
        Dim row As Integer = Texts(frm.lvOccasions, 3).IndexOf("Retirement party")

        Dialog(Of frmOccasions)(
            Sub(d)
                d.txtDetails.Text = "Retirement gala"
                d.Button2.PerformClick()
            End Sub, Sub() DoubleClick(frm.lvOccasions, row))
        Assert.Contains("Retirement gala", Texts(frm.lvOccasions, 3))

        frm.lvOccasions.Items(Texts(frm.lvOccasions, 3).IndexOf("Retirement gala")).Selected = True
        frm.cmdDeleteOccasion.PerformClick()
        Assert.Equal(birthday, frm.lvOccasions.Items.Count)
        Assert.DoesNotContain("Retirement gala", Texts(frm.lvOccasions, 3))

        ' The occasion types screen opens as exactly one MDI child and is closed at once.
        frm.cmdSetOccasions.PerformClick()
        Dim types As frmOccasionsTypes = main.MdiChildren.OfType(Of frmOccasionsTypes)().Single()
        types.Close()
        frm.Close()
    End Sub

    <Fact>
    Public Sub FamilyRelationsExistingNewChangeDeleteAndSetRelations()
        ' Ida is made first so that she can be chosen as an existing donor.
        Donor("Ida", "DdxCousin").Close()
        Dim frm As frmDonorDetails = Donor("Jo", "DdxFamily")
        frm.TabControl1.SelectedTab = frm.TabPage6
        ' New Relation shows a context menu rather than a dialog. The test closes the menu and
        ' presses its two items directly.
        frm.cmdNewRelation.PerformClick()
        Assert.True(frm.cms.Visible)
        frm.cms.Close()
        Dialog(Of frmFamilyRelationExisting)(
            Sub(d)
                d.cmbDonors.Text = "Ida DdxCousin"
                d.Button2.PerformClick()
            End Sub, Sub() frm.WithExistingDonorToolStripMenuItem.PerformClick())
        Dialog(Of frmFamilyRelationNew)(
            Sub(d)
                d.txtFirstName.Text = "Kit"
                d.txtLastName.Text = "DdxFamily"
                d.Button2.PerformClick()
            End Sub, Sub() frm.WithNewMemberToolStripMenuItem.PerformClick())
        ' Column 1 tells a relative who is a donor ("Yes") from a new member ("NO"); column 2
        ' holds first names.
        Assert.Equal({"Yes", "NO"}, Texts(frm.lvFamilyRelations, 1))
        Assert.Equal({"Ida", "Kit"}, Texts(frm.lvFamilyRelations, 2))

        ' Double-clicking opens the dialog that matches the row: the new member's dialog for Kit
        ' and the existing donor's for Ida.
        Dim relative As frmFamilyRelationNew = Dialog(Of frmFamilyRelationNew)(
            Sub(d)
                Assert.Equal("Kit", d.txtFirstName.Text)
                d.txtJob.Text = "Sailor"
                d.Button2.PerformClick()
            End Sub, Sub() DoubleClick(frm.lvFamilyRelations, 1))
        Assert.NotNull(relative)
        Assert.NotNull(Dialog(Of frmFamilyRelationExisting)(
            Sub(d) Assert.Equal("Ida DdxCousin", d.cmbDonors.Text),
            Sub() DoubleClick(frm.lvFamilyRelations, 0)))

        ' Deleting Kit keeps the screen open and leaves Ida listed.
        frm.lvFamilyRelations.Items(1).Selected = True
        frm.cmdDeleteRelation.PerformClick()
        Assert.False(frm.IsDisposed)
        Assert.Equal({"Ida"}, Texts(frm.lvFamilyRelations, 2))

        ' The relation types screen opens as exactly one MDI child and is closed right away.
        frm.cmdSetRelations.PerformClick()
        main.MdiChildren.OfType(Of frmFamilyRelationTypes)().Single().Close()
        frm.Close()
    End Sub

    <Fact>
    Public Sub FamilyNewMemberStaysOffTheDonorWithHerId()
        Dim mary As frmDonorDetails = Donor("Mary", "DdfJohnson")
        Dim maryId As Short = mary.DonorID
        mary.Close()
        ' The next family member gets Mary's id.
        Db("DELETE FROM sqlite_sequence WHERE name = 'Donors_Family_Members'; INSERT INTO sqlite_sequence VALUES ('Donors_Family_Members', " & maryId - 1 & ")")
        Dim dave As frmDonorDetails = Donor("Dave", "DdfLevi")
        Dialog(Of frmFamilyRelationNew)(
            Sub(d)
                d.txtFirstName.Text = "Noa"
                d.txtLastName.Text = "DdfLevi"
                d.Button2.PerformClick()
            End Sub, Sub() dave.WithNewMemberToolStripMenuItem.PerformClick())
        Assert.Equal({"Noa"}, Texts(dave.lvFamilyRelations, 2))
        ' Noa is found under Dave with Mary's id.
        Assert.Equal(maryId, GetFamilyMemberId("Noa", "DdfLevi", dave.DonorID))
        dave.Close()

        ' Reopening Mary shows no message and no relations, so the shared id does not tie Noa to
        ' her.
        Assert.Empty(Answering(DialogResult.OK, Sub() mary = Open(maryId)))
        Assert.Equal(0, mary.lvFamilyRelations.Items.Count)
        mary.Close()
    End Sub

    <Fact>
    Public Sub GroupMembershipsAddRemoveAndGroupManagement()
        InsertDonorGroup("DdxVolunteers", "", 1)
        Dim frm As frmDonorDetails = Donor("Lu", "DdxGrouped")
        frm.TabControl1.SelectedTab = frm.TabPage7
        ' The group is chosen by its text.
        frm.cbGroups.Text = "DdxVolunteers"
        frm.cmdAddMembership.PerformClick()
        Assert.Equal("Membership Added!", frm.lblDetails.Text)
        Assert.Equal({"DdxVolunteers"}, Texts(frm.lvGroups, 0))

        frm.lvGroups.Items(0).Selected = True
        frm.cmdDeleteMembership.PerformClick()
        Assert.Equal("Membership Deleted", frm.lblDetails.Text)
        Assert.Empty(frm.lvGroups.Items)

        ' Group management opens as exactly one MDI child.
        frm.cmdSetGroups.PerformClick()
        main.MdiChildren.OfType(Of frmDonorGroups)().Single().Close()
        frm.Close()
    End Sub

    <Fact>
    Public Sub AddressesNewChangeDelete()
        Dim frm As frmDonorDetails = Donor("Mo", "DdxMoves")
        frm.TabControl1.SelectedTab = frm.TabPage8
        Dialog(Of frmDonorAddresses)(
            Sub(d)
                d.txtDetails.Text = "Summer house"
                ' The apostrophe checks that the address is quoted correctly when it is saved.
                d.txtAddress1.Text = "12 O'Hara Lane"
                d.txtCity.Text = "Arlington"
                d.Button2.PerformClick()
                Assert.Equal("Address Added", d.lblDetails.Text)
            End Sub, Sub() frm.cmdNewAddress.PerformClick())
        ' Column 3 holds the first address line and column 5 the city.
        Assert.Equal({"12 O'Hara Lane"}, Texts(frm.lvAddresses, 3))

        Dialog(Of frmDonorAddresses)(
            Sub(d)
                Assert.Equal("Arlington", d.txtCity.Text)
                ' Double-clicking reopens the address with its saved city, which is then changed.
                d.txtCity.Text = "Boston"
                d.Button2.PerformClick()
            End Sub, Sub() DoubleClick(frm.lvAddresses, 0))
        Assert.Equal({"Boston"}, Texts(frm.lvAddresses, 5))

        frm.lvAddresses.Items(0).Selected = True
        frm.cmdDeleteAddress.PerformClick()
        ' Deleting the selected address empties the list.
        Assert.Empty(frm.lvAddresses.Items)
        frm.Close()
    End Sub
End Class
