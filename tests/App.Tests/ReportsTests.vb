' Reports: the donors, campaigns and donations entered, shown in frmReports.
Public Class ReportsTests
    ''' <summary>
    ''' Enters one donor, campaign and donation, opens frmReports answering any box with OK, and
    ''' checks through Shown that each report in cmbReport lists what was entered.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
    End Sub

    ''' <summary>
    ''' Setting the index swaps the grid's content; the named column is then read as strings, one
    ''' per grid row.
    ''' </summary>
    Private Function Shown(ByVal frm As frmReports, ByVal report As Integer, ByVal column As String) As List(Of String)
        frm.cmbReport.SelectedIndex = report
        Dim values As New List(Of String)
        For Each row As DataGridViewRow In frm.dgReport.Rows
            values.Add(CStr(row.Cells(column).Value))
        Next
        Return values
    End Function

    <Fact>
    Public Sub EachReportShowsTheRowsEntered()
        Dim donor As Short = AddDonor("Rita", "Reportson", "rita@example.org")
        Assert.True(InsertCmp("Report Drive", "", "", "", 1))
        Assert.True(InsertDonation(donor, 1, "2024/03/05", "42.5", 1, 0, 0, 0, 0, "2024/03/05", 1, "2024/03/05", 1, 0, 0, 1, 1, 1, 0))

        Dim frm As New frmReports
        Dim messages As List(Of String) = Answering(DialogResult.OK, Sub() frm.Show())
        Assert.Empty(messages)
        Assert.Contains("Reportson", Shown(frm, 0, "LastName"))
        Assert.Contains("Report Drive", Shown(frm, 1, "CmpName"))
        Dim values As List(Of String) = Shown(frm, 2, "Value")
        Assert.Contains("42.5", values)
        Assert.Contains("2024/03/05", Shown(frm, 2, "aDate"))
        Assert.False(frm.dgReport.Columns("Date").Visible, "the server's Date column, empty here")
        ' The row count label follows the report chosen last, the donations.
        Assert.Equal(values.Count & " rows", frm.lblDetails.Text)
        frm.Close()
    End Sub
End Class
