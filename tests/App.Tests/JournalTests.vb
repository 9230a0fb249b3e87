' Journal > View: the page list (frmJournalList) and a page (frmJournalDetails) with its donors,
' whose amounts become pledges, and its honorees.
Imports System.Linq

Public Class JournalTests
    Public Sub New()
        ' Every test starts from a fresh database, with special donors shown and optUserID set to
        ' 1.
        FreshDatabase()
        SeeSpecialDonors = True
        optUserID = 1
    End Sub

    ''' <summary>
    ''' Runs the action that opens a page, then returns the frmJournalDetails opened last among all
    ''' open forms, MDI child or not.
    ''' </summary>
    Private Shared Function OpenPage(ByVal open As Action) As frmJournalDetails
        open()
        Return Application.OpenForms.OfType(Of frmJournalDetails)().Last()
    End Function

    Private Shared Sub DoubleClick(ByVal c As Control)
        ' OnDoubleClick is declared on Control itself, so it is found there and invoked as if the
        ' user had double-clicked.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    Private Shared Function Pledge(ByVal id As Short) As DataRow
        Dim ds As New DataSet
        ' Returns the first row GetPledgeInfo gives for the pledge id; the test fails if the
        ' lookup fails.
        Assert.True(GetPledgeInfo(ds, id))
        Return ds.Tables(0).Rows(0)
    End Function

    <Fact>
    Public Sub APageWithDonorsAndHonoreesIsAddedChangedDeletedAndRestored()
        ListScreensTests.NewDonor("Anna", "JournalTest")
        ListScreensTests.NewDonor("Carl", "JournalTest")
        Dim main As New Form With {.IsMdiContainer = True}
        main.Show()
        Dim list As New frmJournalList With {.MdiParent = main}
        list.Show()
        Dim page As frmJournalDetails = OpenPage(Sub() list.Button2.PerformClick())
        ' A new page shows Add on Button3 and keeps Button4 (Delete) disabled until it is saved.
        ' Button5 then resets the fields, which clears the draft text.
        Assert.Equal("Add", page.Button3.Text)
        Assert.False(page.Button4.Enabled)
        page.txtMisc.Text = "draft"
        page.Button5.PerformClick()
        Assert.Equal("", page.txtMisc.Text)

        ' A donor needs a saved page.
        page.TabControl1.SelectedTab = page.TabPage2
        page.txtAmount.Text = "40"
        ' Adding a donor to an unsaved page shows exactly one message and adds nothing.
        Dim seen = Answering(DialogResult.OK, Sub() page.cmdAddDonor.PerformClick())
        Assert.Single(seen)
        Assert.Contains("Add a journal first!", seen(0))

        page.cmbCampaign.SelectedIndex = page.cmbCampaign.Items.IndexOf("Default Campaign")
        page.txtMisc.Text = "Back page Test"
        ' Saving with a campaign chosen turns Add into Update and sets JournalID.
        page.Button3.PerformClick()
        Assert.Equal("Journal Added", page.lblDetails.Text)
        Assert.Equal("Update", page.Button3.Text)
        Dim id As Short = page.JournalID

        ' Each donor's amount becomes a pledge on the page's campaign and currency.
        page.cmbDonors.SelectedIndex = page.cmbDonors.Items.IndexOf("Carl JournalTest")
        ' An empty amount is refused with a message in the label.
        page.txtAmount.Text = ""
        page.cmdAddDonor.PerformClick()
        Assert.Equal("Please add the amount", page.lblDetails.Text)
        page.txtAmount.Text = "12.50"
        page.cmdAddDonor.PerformClick()
        Assert.Equal("Donor added!", page.lblDetails.Text)
        ' Read right after each add, GetPledgeLastID gives the pledge that add created.
        Dim carlPledge As Short = GetPledgeLastID()
        page.cmbDonors.SelectedIndex = page.cmbDonors.Items.IndexOf("Anna JournalTest")
        page.txtAmount.Text = "30"
        page.cmdAddDonor.PerformClick()
        Dim annaPledge As Short = GetPledgeLastID()
        ' The page value is the sum of its donors' amounts: 12.50 + 30 = 42.5.
        Assert.Equal("42.5", page.txtValue.Text)
        Assert.Equal(2, page.lvDonors.Items.Count)
        Assert.Equal(30.0, CDbl(Pledge(annaPledge).Item("Value")))
        Assert.Equal(CInt(id), CInt(Pledge(annaPledge).Item("idJournal")))
        Assert.Equal("JournalTest", CStr(Pledge(annaPledge).Item("LastName")))
        Assert.Equal(12.5, CDbl(Pledge(carlPledge).Item("Value")))

        ' Delete Donor takes the amount off the page and deletes the donor's pledge.
        Assert.Single(Answering(DialogResult.OK, Sub() page.cmdDeleteSelected.PerformClick()))
        ' Carl, added first, is row 0. Deleting him lowers the total to 42.5 - 12.5 = 30 and marks
        ' his pledge Deleted, while Anna's stays Active.
        page.lvDonors.Items(0).Selected = True
        page.cmdDeleteSelected.PerformClick()
        Assert.Equal("Donor Deleted", page.lblDetails.Text)
        Assert.Equal("30", page.txtValue.Text)
        Assert.Single(page.lvDonors.Items)
        Assert.Equal("Anna", page.lvDonors.Items(0).Text)
        Assert.Equal("Deleted", GetPledgeStatus(CShort(Pledge(carlPledge).Item("Status"))))
        Assert.Equal("Active", GetPledgeStatus(CShort(Pledge(annaPledge).Item("Status"))))

        page.TabControl1.SelectedTab = page.TabPage3
        ' An honoree needs a first name. After two adds, deleting the first leaves one.
        page.cmbAddHonoree.PerformClick()
        Assert.Equal("Please enter Honoree First Name!", page.lblDetails.Text)
        For Each name As String In {"Ruth", "Sam"}
            page.txtHonoreeFirstName.Text = name
            page.txtHonoreeLastName.Text = "HonorTest"
            page.cmbAddHonoree.PerformClick()
        Next
        Assert.Equal("Honoree Added!", page.lblDetails.Text)
        page.lvHonorees.Items(0).Selected = True
        page.cmbDeleteHonoree.PerformClick()
        Assert.Equal("Honoree Deleted", page.lblDetails.Text)
        Assert.Single(page.lvHonorees.Items)

        ' Back on the list after closing the page, the list is reloaded.
        page.Close()
        ' OnActivated reloads the list, where sub-item 2 of the page's row shows its value, 30.
        GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, New Object() {EventArgs.Empty})
        Dim row As ListViewItem = list.lvJournals.Items.Cast(Of ListViewItem)().Single(Function(i) CShort(i.Tag) = id)
        Assert.Equal("30", row.SubItems(2).Text)

        ' Opened again, the page shows what was saved, and an update keeps it.
        row.Selected = True
        ' Double-clicking the selected row opens that page with its saved values.
        page = OpenPage(Sub() DoubleClick(list.lvJournals))
        page.Activate()
        page.TabControl1.SelectedTab = page.TabPage1
        Assert.Equal("Back page Test", page.txtMisc.Text)
        Assert.True(page.chkActive.Checked)
        page.txtMisc.Text = "not saved"
        ' On a saved page, Button5 brings back the stored text instead of clearing it, dropping
        ' the unsaved edit.
        page.Button5.PerformClick()
        Assert.Equal("Back page Test", page.txtMisc.Text)
        page.txtMisc.Text = "Back page, color Test"
        ' Update stores the new text, comma included, and the page's date reads today in the
        ' program's date format.
        page.Button3.PerformClick()
        Assert.Equal("Journal Updated", page.lblDetails.Text)
        Dim ds As New DataSet
        Assert.True(GetJournalInfo(ds, id))
        Assert.Equal("Back page, color Test", CStr(ds.Tables(0).Rows(0).Item("JournalDetails")))
        Assert.Equal(Format(Date.Today, modOptions.DateFormat), CStr(ds.Tables(0).Rows(0).Item("JournalDate")))

        ' The page's Delete and Restore.
        Assert.Equal("Delete", page.Button4.Text)
        ' Button4 toggles: Delete clears chkActive and relabels itself Restore, and the next click
        ' restores the page.
        page.Button4.PerformClick()
        Assert.Equal("Journal Deleted", page.lblDetails.Text)
        Assert.Equal("Restore", page.Button4.Text)
        Assert.False(page.chkActive.Checked)
        page.Button4.PerformClick()
        Assert.Equal("Journal Restored", page.lblDetails.Text)
        page.Close()

        ' The list's Delete and Restore: the restored page is listed as active again.
        list.lvJournals.Items.Cast(Of ListViewItem)().Single(Function(i) CShort(i.Tag) = id).Selected = True
        ' While only active pages are shown, the deleted page drops from the list. Unchecking
        ' chkShowActive lists it so it can be selected and restored, and it shows among active
        ' pages again.
        list.Button3.PerformClick()
        Assert.Equal("Journal Deleted", list.lblDetails.Text)
        Assert.DoesNotContain(list.lvJournals.Items.Cast(Of ListViewItem)(), Function(i) CShort(i.Tag) = id)
        list.chkShowActive.Checked = False
        list.lvJournals.Items.Cast(Of ListViewItem)().Single(Function(i) CShort(i.Tag) = id).Selected = True
        list.Button3.PerformClick()
        Assert.Equal("Journal Restored", list.lblDetails.Text)
        list.chkShowActive.Checked = True
        Assert.Contains(list.lvJournals.Items.Cast(Of ListViewItem)(), Function(i) CShort(i.Tag) = id)
        main.Dispose()
    End Sub

    <Fact>
    Public Sub ALetterForAJournalPledgeNamesThePage()
        Dim donor As Short = ListScreensTests.NewDonor("Letter", "JournalTest")
        Dim today As String = Format(Date.Today, modOptions.DateFormat)
        ' The page and a pledge tied to it are inserted directly, with the page id passed as the
        ' pledge's last argument.
        Assert.True(InsertJournal(1, 1, 1, 75, today, 0, 1, "Inside cover"))
        Dim id As Short = GetJournalId()
        Assert.True(InsertPledges(1, donor, today, 75, 1, 1, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, id))
        Dim body As String = "%JournalPageType for %JournalValue %JournalCurrency on %JournalDate: %JournalOtherInfo"
        ' BuildMail rewrites body in place without showing any message box, filling each %Journal
        ' placeholder from the page: its type, value, currency, date and the text given as other
        ' info.
        Assert.Empty(Answering(DialogResult.OK, Sub() BuildMail(body, donor, 1, GetPledgeLastID(), 0)))
        Assert.Equal("Full Page for 75 USD on " & today & ": Inside cover", body)
    End Sub
    <Fact>
    Public Sub ThePageKeepsCommunicationsWithTheSelectedDonor()
        Dim donor As Short = ListScreensTests.NewDonor("Talk", "JournalTest")
        Dim today As String = Format(Date.Today, modOptions.DateFormat)
        Assert.True(InsertJournal(1, 1, 1, 0, today, 0, 1, "Talks Test"))
        Dim id As Short = GetJournalId()
        Assert.True(InsertPledges(1, donor, today, 20, 1, 1, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 0, id))
        ' The donor is put on the page directly, with the pledge just inserted and the same
        ' amount.
        Assert.True(JournalAddDonor(donor, id, 20, GetPledgeLastID(), 20))
        Dim page As New frmJournalDetails With {.JournalID = id}
        page.Show()
        page.TabControl1.SelectedTab = page.TabPage4
        ' With no donor selected on the Donors tab, New Communication only warns.
        Dim seen = Answering(DialogResult.OK, Sub() page.cmdNewCommunication.PerformClick())
        Assert.Contains("Select a Donor first!", seen.Single())

        page.TabControl1.SelectedTab = page.TabPage2
        page.lvDonors.Items(0).Selected = True
        page.TabControl1.SelectedTab = page.TabPage4
        ' Dialog runs the callback once frmCommunications opens. The form gets the selected
        ' donor's id, and type index 2 is listed as Phone.
        Dialog(Of frmCommunications)(
            Sub(d)
                Assert.Equal(donor, d.DonorID)
                d.cmbType.SelectedIndex = 2
                d.txtResponse.Text = "Wants the back page"
                d.Button2.PerformClick()
            End Sub, Sub() page.cmdNewCommunication.PerformClick())
        Assert.Equal("Phone", page.lvCommunications.Items.Cast(Of ListViewItem)().Single().SubItems(1).Text)
        page.lvCommunications.Items(0).Selected = True
        ' Double-clicking the selected communication opens it for editing; the changed response
        ' shows in sub-item 4.
        Dialog(Of frmCommunications)(
            Sub(d)
                d.txtResponse.Text = "Took the back page"
                d.Button2.PerformClick()
            End Sub, Sub() DoubleClick(page.lvCommunications))
        Assert.Equal("Took the back page", page.lvCommunications.Items(0).SubItems(4).Text)
        page.lvCommunications.Items(0).Selected = True
        ' Delete removes the selected communication from the list.
        page.cmdDeleteCommunication.PerformClick()
        Assert.Equal("Communication Deleted", page.lblDetails.Text)
        Assert.Empty(page.lvCommunications.Items)
        page.Close()
    End Sub
End Class
