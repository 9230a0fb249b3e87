' A quote typed on a screen is stored once: the screens hand the text on as typed and the
' modDatabase helpers escape it for the SQL.
Public Class EscapeTests
    Public Sub New()
        FreshDatabase()
        SignInAsAdmin()
    End Sub

    Private Sub Add(ByVal f As Form, ByVal name As String, ByVal added As String)
        f.Show()
        CType(f.Controls.Find("txtName", True)(0), TextBox).Text = name
        CType(f.Controls.Find("Button2", True)(0), Button).PerformClick()
        Assert.Equal(added, f.Controls.Find("lblDetails", True)(0).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub QuotesAreStoredAsTyped()
        Add(New frmCmp, "Kid's Fund 7", "Campaign Added")
        Add(New frmOrganizations, "St. Mary's 7", "Organization Added")
        Add(New frmAccounts, "Children's Account 7", "Account Added")
        Add(New frmBatches, "Mother's Day Batch 7", "Batch Added")
        Add(New frmDonorTitle, "Ma'am 7", "Donor Title Added")
        Add(New frmOccasionsTypes, "Mother's Day 7", "Occasion Type Added")
        Add(New frmFamilyRelationTypes, "Wife's Brother 7", "Family Relation Type Added")
        Add(New frmDonorGroups, "Friends' Club 7", "Donor Group Added")
        Dim pages As New frmJournalPageTypes
        pages.Show()
        pages.txtPrice.Text = "10"
        Add(pages, "Founder's Page 7", "Journal Page Type Added")
        Assert.Equal("Kid's Fund 7|St. Mary's 7|Children's Account 7|Mother's Day Batch 7|Ma'am 7|Mother's Day 7|Wife's Brother 7|Friends' Club 7|Founder's Page 7", _
                     Db("SELECT (SELECT CmpName FROM Cmp WHERE CmpName LIKE 'Kid%7'), (SELECT OrgName FROM Organizations WHERE OrgName LIKE 'St. Mary%7'), " & _
                        "(SELECT AccountName FROM Accounts WHERE AccountName LIKE 'Children%7'), (SELECT BatchName FROM Batches WHERE BatchName LIKE 'Mother%7'), " & _
                        "(SELECT TitleName FROM Donors_Title WHERE TitleName LIKE 'Ma%7'), (SELECT name FROM Donors_Occasions_Types WHERE name LIKE 'Mother%7'), " & _
                        "(SELECT name FROM Donors_Family_Relations_Types WHERE name LIKE 'Wife%7'), (SELECT GroupName FROM Donors_Groups WHERE GroupName LIKE 'Friends%7'), " & _
                        "(SELECT PageTypeName FROM Journal_PageTypes WHERE PageTypeName LIKE 'Founder%7')"))
    End Sub
End Class
