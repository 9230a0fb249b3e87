' The list-and-details screens: campaigns, organizations, accounts, batches, donor titles,
' occasion types, family relation types, donor groups and journal page types, driven as frmMain
' opens them: list with Show Active, add, change, delete and restore, and the protected rows. One
' name on each screen holds a quote, which must be stored and listed as typed.

Public Class ListScreensTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from FreshDatabase with all
    ''' sixteen entries of usrRights (0 to 15) granted. A test that clears one, as the campaign test
    ''' clears usrRights(3), affects only itself, because the next constructor grants it again.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
        For i As Integer = 0 To 15
            usrRights(i) = True
        Next
        SeeSpecialDonors = True
    End Sub

    ''' <summary>
    ''' Clears any earlier selection so that only the matching row ends up selected. The match is on
    ''' the first column's exact text, so a name holding a quote is found only if it is listed as
    ''' typed. Selecting the row is what fills the detail boxes, as the tests check right after each
    ''' call. If no row matches, the test fails with the name in the message.
    ''' </summary>
    Friend Shared Sub SelectRow(ByVal lv As ListView, ByVal text As String)
        lv.SelectedItems.Clear()
        For Each item As ListViewItem In lv.Items
            ' In a single-line If the colon keeps Return inside the Then, so the loop stops at the
            ' first match only.
            If item.Text = text Then item.Selected = True : Return
        Next
        Assert.True(False, text & " is not listed")
    End Sub

    ''' <summary>
    ''' Checks the first column's exact text of the list as currently shown. With Assert.False it
    ''' proves a row has left the active or inactive list in view.
    ''' </summary>
    Friend Shared Function Listed(ByVal lv As ListView, ByVal text As String) As Boolean
        For Each item As ListViewItem In lv.Items
            If item.Text = text Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Every date field gets today's date in the program's DateFormat, and the other fields get
    ''' zero or empty. The id is then looked up with GetDonorId by the same first and last name.
    ''' </summary>
    Friend Shared Function NewDonor(ByVal first As String, ByVal last As String) As Short
        Dim today As String = Format(Date.Today, modOptions.DateFormat)
        Assert.True(InsertDonor(first, "", last, 0, 0, 0, today, 0, "", "", "", "", "", "", "", "", "", 0, "", "", "", "", _
                                today, 1, today, 1, "", 1, "", 0, 0, 0, 0, 0, "", "", "", "", "", ""))
        Return GetDonorId(first, last)
    End Function

    ''' <summary>Deletes the selected row from the active list, finds it in the inactive list and
    ''' restores it; the row is listed again with Show Active ticked.</summary>
    Private Shared Sub DeleteAndRestore(ByVal lv As ListView, ByVal showActive As CheckBox, ByVal button As Button, ByVal lbl As Label, ByVal name As String, ByVal deleted As String, ByVal restored As String)
        SelectRow(lv, name)
        ' The same button reads Delete while active rows are shown and Restore while inactive ones
        ' are. Checking its caption first proves which list is in view before clicking.
        Assert.Equal("Delete", button.Text)
        button.PerformClick()
        Assert.Equal(deleted, lbl.Text)
        Assert.False(Listed(lv, name))
        ' Unticking the box reloads the list with the inactive rows, which is the only place the
        ' deleted row can be found again.
        showActive.Checked = False
        SelectRow(lv, name)
        Assert.Equal("Restore", button.Text)
        button.PerformClick()
        Assert.Equal(restored, lbl.Text)
        ' Once restored, the row leaves the inactive list. Ticking the box again must show it
        ' among the active rows.
        Assert.False(Listed(lv, name))
        showActive.Checked = True
        Assert.True(Listed(lv, name))
    End Sub

    <Fact>
    Public Sub CampaignsAddChangeDeleteRestoreAndTheDefaultStays()
        ' frmCmp: Button2 adds, Button3 updates, Button4 deletes or restores, and Button5 clears
        ' the details. Every outcome is read from lblDetails.
        Dim frm As New frmCmp
        frm.Show()
        ' An add with an empty name is refused before anything is stored.
        frm.Button2.PerformClick()
        Assert.Equal("Name error!", frm.lblDetails.Text)
        ' The second name holds an apostrophe. It is the row that later goes through delete and
        ' restore, so the quoted name must survive insert, listing, the Active change and
        ' reselection.
        For Each name As String In {"Gala Test", "Kid's Drive Test"}
            frm.txtName.Text = name
            frm.txtCID.Text = "C-" & name
            frm.Button2.PerformClick()
            Assert.Equal("Campaign Added", frm.lblDetails.Text)
        Next
        ' Selecting the row loads its fields, and the campaign id typed at add time comes back in
        ' txtCID.
        SelectRow(frm.lvCmp, "Gala Test")
        Assert.Equal("C-Gala Test", frm.txtCID.Text)
        frm.txtText1.Text = "In May"
        frm.Button3.PerformClick()
        Assert.Equal("Campaign Updated", frm.lblDetails.Text)
        ' Button5 clears the boxes. The row is then selected again so that "In May" is read back
        ' from the saved row, not left over in the box.
        frm.Button5.PerformClick()
        SelectRow(frm.lvCmp, "Gala Test")
        Assert.Equal("In May", frm.txtText1.Text)
        DeleteAndRestore(frm.lvCmp, frm.chkShowActive, frm.Button4, frm.lblDetails, "Kid's Drive Test", "Campaign Deleted", "Campaign Restored")

        ' The default campaign is protected twice. Delete refuses it, and an update with Active
        ' unticked refuses it with the same message, so it cannot be deactivated by either route.
        SelectRow(frm.lvCmp, "Default Campaign")
        frm.Button4.PerformClick()
        Assert.Equal("You can't delete the default campaign", frm.lblDetails.Text)
        frm.chkActive.Checked = False
        frm.Button3.PerformClick()
        Assert.Equal("You can't delete the default campaign", frm.lblDetails.Text)
        ' With usrRights(3) cleared, Delete answers with the permission message and the row stays
        ' listed.
        usrRights(3) = False
        SelectRow(frm.lvCmp, "Kid's Drive Test")
        frm.Button4.PerformClick()
        Assert.Equal("You don't have permission!", frm.lblDetails.Text)
        Assert.True(Listed(frm.lvCmp, "Kid's Drive Test"))
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub OrganizationsAddChangeDeleteRestoreAndTheDefaultStays()
        Dim frm As New frmOrganizations
        frm.Show()
        frm.Button2.PerformClick()
        Assert.Equal("Name error!", frm.lblDetails.Text)
        ' Same pattern as campaigns. The city is the field changed and read back after Button5 and
        ' reselection.
        For Each name As String In {"North Test", "St. Mary's Test"}
            frm.txtName.Text = name
            frm.txtCity.Text = "Boston"
            frm.Button2.PerformClick()
            Assert.Equal("Organization Added", frm.lblDetails.Text)
        Next
        SelectRow(frm.lvOrg, "North Test")
        frm.txtCity.Text = "Cambridge"
        frm.Button3.PerformClick()
        Assert.Equal("Organization Updated", frm.lblDetails.Text)
        frm.Button5.PerformClick()
        SelectRow(frm.lvOrg, "North Test")
        Assert.Equal("Cambridge", frm.txtCity.Text)
        DeleteAndRestore(frm.lvOrg, frm.chkShowActive, frm.Button4, frm.lblDetails, "St. Mary's Test", "Organization Deleted", "Organization Restored")

        ' The default organization refuses both Delete and an update that unticks Active.
        SelectRow(frm.lvOrg, "Default Organization")
        frm.Button4.PerformClick()
        Assert.Equal("You can't delete the default organization", frm.lblDetails.Text)
        frm.chkActive.Checked = False
        frm.Button3.PerformClick()
        Assert.Equal("You can't delete the default organization", frm.lblDetails.Text)
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub AccountsAddChangeDeleteRestoreAndTheDefaultStays()
        Dim frm As New frmAccounts
        frm.Show()
        frm.Button2.PerformClick()
        Assert.Equal("Name error!", frm.lblDetails.Text)
        ' Both accounts share an account number, and the add still succeeds for each.
        For Each name As String In {"Checking Test", "Children's Savings Test"}
            frm.txtName.Text = name
            frm.txtAccountNumber.Text = "12345"
            frm.Button2.PerformClick()
            Assert.Equal("Account Added", frm.lblDetails.Text)
        Next
        SelectRow(frm.lvAcc, "Checking Test")
        frm.txtBankName.Text = "First Bank"
        frm.Button3.PerformClick()
        Assert.Equal("Account Updated", frm.lblDetails.Text)
        frm.Button5.PerformClick()
        SelectRow(frm.lvAcc, "Checking Test")
        Assert.Equal("First Bank", frm.txtBankName.Text)
        ' Updating only the bank name must leave the account number typed at add time unchanged.
        Assert.Equal("12345", frm.txtAccountNumber.Text)
        DeleteAndRestore(frm.lvAcc, frm.chkShowActive, frm.Button4, frm.lblDetails, "Children's Savings Test", "Account Deleted", "Account Restored")
        ' Delete follows the list shown, not the row's Active box.
        SelectRow(frm.lvAcc, "Children's Savings Test")
        frm.chkActive.Checked = False
        ' The row is in the active list, so Button4 deletes it even though the Active box was just
        ' unticked.
        frm.Button4.PerformClick()
        Assert.Equal("Account Deleted", frm.lblDetails.Text)
        Assert.False(Listed(frm.lvAcc, "Children's Savings Test"))

        ' The default account refuses both Delete and deactivation through Button3.
        SelectRow(frm.lvAcc, "Default Account")
        frm.Button4.PerformClick()
        Assert.Equal("You can't delete the default Account", frm.lblDetails.Text)
        frm.chkActive.Checked = False
        frm.Button3.PerformClick()
        Assert.Equal("You can't delete the default Account", frm.lblDetails.Text)
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub BatchesOpenOneAndListItsDonations()
        Dim frm As New frmBatches
        frm.Show()
        frm.Button2.PerformClick()
        Assert.Equal("Name error!", frm.lblDetails.Text)
        For Each name As String In {"May Test", "Mother's Day Batch Test"}
            frm.txtName.Text = name
            ' Index 1 of the campaign box is Default Campaign, as the assertion after selecting
            ' the row shows. The chosen radio button is stored with the batch.
            frm.cmbCampaign.SelectedIndex = 1
            frm.rb3.Checked = True
            frm.Button2.PerformClick()
            Assert.Equal("Batch Added", frm.lblDetails.Text)
        Next
        SelectRow(frm.lvBatches, "May Test")
        Assert.True(frm.rb3.Checked)
        Assert.Equal("Default Campaign", frm.cmbCampaign.Text)
        frm.txtName.Text = "May Test"
        frm.rb2.Checked = True
        frm.Button3.PerformClick()
        Assert.Equal("Batch Updated", frm.lblDetails.Text)
        frm.Button5.PerformClick()
        SelectRow(frm.lvBatches, "May Test")
        Assert.True(frm.rb2.Checked)

        ' cmbOpen opens the selected batch. The list then shows it with a leading asterisk, and
        ' GetOpenBatch puts its name in the label's Text and its id in the label's Tag.
        frm.cmbOpen.PerformClick()
        Assert.True(Listed(frm.lvBatches, "*May Test"))
        Dim open As New Label
        GetOpenBatch(open)
        Assert.Equal("May Test", open.Text)
        ' The ids come from Tags: the open batch's from the label, the other batch's from its list
        ' row.
        Dim mayID As Short = CShort(open.Tag), juneID As Short = 0
        For Each item As ListViewItem In frm.lvBatches.Items
            If item.Text = "Mother's Day Batch Test" Then juneID = CShort(item.Tag)
        Next

        Dim donor As Short = NewDonor("Batch", "GiverTest")
        Dim today As String = Format(Date.Today, modOptions.DateFormat)
        ' One donation of 21 goes to the open batch and one of 34 to the other batch. The
        ' Donations button must list only the open batch's donation, so exactly one row appears,
        ' with 21 in its third column.
        Assert.True(InsertDonation(donor, 1, today, 21, 1, 0, 0, 0, 0, today, 1, today, 1, 2, 0, 1, 1, mayID, 0))
        Assert.True(InsertDonation(donor, 1, today, 34, 1, 0, 0, 0, 0, today, 1, today, 1, 2, 0, 1, 1, juneID, 0))
        frm.cmbDonations.PerformClick()
        ' The Donations button opens a frmDonate. The last one among the open forms is the one
        ' just shown.
        Dim donations As frmDonate = Application.OpenForms.OfType(Of frmDonate)().Last()
        Assert.Equal(1, donations.lvDonation.Items.Count)
        Assert.Equal("21", donations.lvDonation.Items(0).SubItems(2).Text)
        donations.Dispose()

        frm.Button5.PerformClick()
        DeleteAndRestore(frm.lvBatches, frm.chkShowActive, frm.Button4, frm.lblDetails, "Mother's Day Batch Test", "Batch Deleted", "Batch Restored")
        ' After the restore, Delete goes by the list shown, not by the unticked Active box, just
        ' as it does on the accounts screen.
        SelectRow(frm.lvBatches, "Mother's Day Batch Test")
        frm.chkActive.Checked = False
        frm.Button4.PerformClick()
        Assert.Equal("Batch Deleted", frm.lblDetails.Text)
        Assert.False(Listed(frm.lvBatches, "Mother's Day Batch Test"))
        ' The default batch refuses both Delete and deactivation.
        SelectRow(frm.lvBatches, "Default Batch")
        frm.Button4.PerformClick()
        Assert.Equal("You can't delete the default Batch", frm.lblDetails.Text)
        frm.chkActive.Checked = False
        frm.Button3.PerformClick()
        Assert.Equal("You can't delete the default Batch", frm.lblDetails.Text)
        frm.Dispose()
        ' The database is shared: later donations must not take May Test's defaults.
        Db("UPDATE Batches SET BatchOpen = 0")
    End Sub

    <Fact>
    Public Sub DonorTitlesAddChangeDeleteRestoreAndTitleZeroStays()
        Dim frm As New frmDonorTitle
        frm.Show()
        frm.Button2.PerformClick()
        Assert.Equal("Name error!", frm.lblDetails.Text)
        For Each name As String In {"Dr. Test", "Prof. Test"}
            frm.txtName.Text = name
            frm.Button2.PerformClick()
            Assert.Equal("Donor Title Added", frm.lblDetails.Text)
        Next
        SelectRow(frm.lvDonorTitles, "Dr. Test")
        ' Renaming to a name with a quote is checked in the list straight after the update.
        frm.txtName.Text = "Ma'am Test"
        frm.Button3.PerformClick()
        Assert.Equal("Donor Title Updated", frm.lblDetails.Text)
        Assert.True(Listed(frm.lvDonorTitles, "Ma'am Test"))
        ' On this screen chkDeleted plays the Show Active part: DeleteAndRestore unticks it to
        ' reach the inactive rows and ticks it again to return.
        DeleteAndRestore(frm.lvDonorTitles, frm.chkDeleted, frm.Button4, frm.lblDetails, "Prof. Test", "Donor Title Deleted", "Donor Title Restored")

        ' The default title is the row listed as a single dash. It survives Delete and an update
        ' that unticks Active, and stays listed.
        SelectRow(frm.lvDonorTitles, "-")
        frm.Button4.PerformClick()
        Assert.Equal("You can't delete the default title", frm.lblDetails.Text)
        frm.chkActive.Checked = False
        frm.Button3.PerformClick()
        Assert.Equal("You can't delete the default title", frm.lblDetails.Text)
        Assert.True(Listed(frm.lvDonorTitles, "-"))
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub OccasionTypesKeepTheirFrequency()
        Dim frm As New frmOccasionsTypes
        frm.Show()
        frm.Button2.PerformClick()
        Assert.Equal("Name error!", frm.lblDetails.Text)
        ' rb1 to rb3 set a type's frequency. Each type must keep its own setting through
        ' reselection, an update, and delete with restore.
        frm.txtName.Text = "Anniversary Test"
        frm.rb3.Checked = True
        frm.Button2.PerformClick()
        frm.txtName.Text = "Mother's Day Test"
        frm.rb2.Checked = True
        frm.Button2.PerformClick()
        ' Only the second add's message is checked. The first add is proved by selecting its row
        ' below.
        Assert.Equal("Occasion Type Added", frm.lblDetails.Text)
        SelectRow(frm.lvOccasionTypes, "Anniversary Test")
        Assert.True(frm.rb3.Checked)
        ' The name and the frequency change in one update. Both are read back after Button5 and
        ' reselection.
        frm.txtName.Text = "Wedding Test"
        frm.rb1.Checked = True
        frm.Button3.PerformClick()
        Assert.Equal("Occasion Type Updated", frm.lblDetails.Text)
        frm.Button5.PerformClick()
        SelectRow(frm.lvOccasionTypes, "Wedding Test")
        Assert.True(frm.rb1.Checked)
        DeleteAndRestore(frm.lvOccasionTypes, frm.chkDeleted, frm.Button4, frm.lblDetails, "Mother's Day Test", "Occasion Type Deleted", "Occasion Type Restored")
        ' The restored row still carries the rb2 frequency it was added with.
        SelectRow(frm.lvOccasionTypes, "Mother's Day Test")
        Assert.True(frm.rb2.Checked)
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub FamilyRelationTypesAddChangeDeleteRestore()
        Dim frm As New frmFamilyRelationTypes
        frm.Show()
        frm.Button2.PerformClick()
        Assert.Equal("Name error!", frm.lblDetails.Text)
        For Each name As String In {"Sibling Test", "Wife's Cousin Test"}
            frm.txtName.Text = name
            frm.Button2.PerformClick()
            Assert.Equal("Family Relation Type Added", frm.lblDetails.Text)
        Next
        ' Renaming is checked in the list. The quoted name goes through delete and restore.
        SelectRow(frm.lvFamilyRelations, "Sibling Test")
        frm.txtName.Text = "Brother Test"
        frm.Button3.PerformClick()
        Assert.Equal("Family Relation Type Updated", frm.lblDetails.Text)
        Assert.True(Listed(frm.lvFamilyRelations, "Brother Test"))
        DeleteAndRestore(frm.lvFamilyRelations, frm.chkDeleted, frm.Button4, frm.lblDetails, "Wife's Cousin Test", "Family Relation Type Deleted", "Family Relation Type Restored")
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub DonorGroupsTakeDonorsAndDropTheTickedOnes()
        Dim anna As String = "Anna GroupTest", carl As String = "Carl GroupTest"
        ' Both donors exist before the form opens, so they are present in cmbDonors.
        NewDonor("Anna", "GroupTest")
        NewDonor("Carl", "GroupTest")
        Dim frm As New frmDonorGroups
        frm.Show()
        frm.Button2.PerformClick()
        Assert.Equal("Name error!", frm.lblDetails.Text)
        For Each name As String In {"Board Test", "Friends' Club Test"}
            frm.txtName.Text = name
            frm.Button2.PerformClick()
            Assert.Equal("Donor Group Added", frm.lblDetails.Text)
        Next
        SelectRow(frm.lvDonorGroups, "Board Test")
        ' Selecting a group enables the box of members.
        Assert.True(frm.grDonors.Enabled)
        ' Anna is added twice. The second add is refused with "Membership already exists", so two
        ' members remain.
        For Each donor As String In {anna, carl, anna}
            ' cmbDonors lists donors as "First Last" text, so IndexOf finds the donor to add by
            ' that text.
            frm.cmbDonors.SelectedIndex = frm.cmbDonors.Items.IndexOf(donor)
            frm.cmdAddDonor.PerformClick()
        Next
        Assert.Equal("Membership already exists", frm.lblDetails.Text)
        Assert.Equal(2, frm.lvDonors.Items.Count)
        For Each item As ListViewItem In frm.lvDonors.Items
            ' Only the member whose second column is Anna is ticked. Delete Selected removes the
            ' ticked rows and reports how many it removed.
            item.Checked = (item.SubItems(1).Text = "Anna")
        Next
        frm.cmdDeleteSelected.PerformClick()
        Assert.Equal("1 memberships deleted successfully!", frm.lblDetails.Text)
        Assert.Equal(1, frm.lvDonors.Items.Count)
        Assert.Equal("Carl", frm.lvDonors.Items(0).SubItems(1).Text)

        frm.txtDetails.Text = "Members of the board"
        frm.Button3.PerformClick()
        Assert.Equal("Donor Group Updated", frm.lblDetails.Text)
        DeleteAndRestore(frm.lvDonorGroups, frm.chkDeleted, frm.Button4, frm.lblDetails, "Friends' Club Test", "Donor Group Deleted", "Donor Group Restored")
        ' After the other group's delete and restore, reselecting Board shows its saved details
        ' and its one remaining member, so the membership is stored with the group.
        SelectRow(frm.lvDonorGroups, "Board Test")
        Assert.Equal("Members of the board", frm.txtDetails.Text)
        Assert.Equal(1, frm.lvDonors.Items.Count)
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub JournalPageTypesCheckThePriceAndKeepTypeOne()
        Dim frm As New frmJournalPageTypes
        frm.Show()
        frm.Button2.PerformClick()
        Assert.Equal("Name error!", frm.lblDetails.Text)
        frm.txtName.Text = "Half Test"
        ' Once the name is given, a price that is not a number is refused with its own message,
        ' and nothing is added.
        frm.txtPrice.Text = "abc"
        frm.Button2.PerformClick()
        Assert.Equal("Default Price incorrect!", frm.lblDetails.Text)
        frm.txtPrice.Text = "250"
        frm.Button2.PerformClick()
        Assert.Equal("Journal Page Type Added", frm.lblDetails.Text)
        frm.txtName.Text = "Founder's Page Test"
        ' A decimal price. The row is listed, since DeleteAndRestore later selects it.
        frm.txtPrice.Text = "125.5"
        frm.Button2.PerformClick()
        SelectRow(frm.lvTypes, "Half Test")
        frm.txtPrice.Text = "300"
        frm.Button3.PerformClick()
        Assert.Equal("Journal Page Type Updated", frm.lblDetails.Text)
        frm.Button5.PerformClick()
        SelectRow(frm.lvTypes, "Half Test")
        ' The price is compared as a number rather than as the box's text.
        Assert.Equal(300.0, CDbl(frm.txtPrice.Text))
        DeleteAndRestore(frm.lvTypes, frm.chkDeleted, frm.Button4, frm.lblDetails, "Founder's Page Test", "Journal Page Type Deleted", "Journal Page Type Restored")

        ' Full Page is the protected type, refusing both Delete and deactivation.
        SelectRow(frm.lvTypes, "Full Page")
        frm.Button4.PerformClick()
        Assert.Equal("You can't delete the default Journal Page Type", frm.lblDetails.Text)
        frm.chkActive.Checked = False
        frm.Button3.PerformClick()
        Assert.Equal("You can't delete the default Journal Page Type", frm.lblDetails.Text)
        frm.Dispose()
    End Sub
End Class
