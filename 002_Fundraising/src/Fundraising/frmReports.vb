Option Explicit On

Namespace fundraising
Partial Public Class frmReports

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ' The report data: Cmp, Currency, Donors and Payments, as GetReport2 reads them.
    Private dsReport As New SQLServerDataSet

    Private Sub frmReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Dim ds As DataSet = dsReport
        GetReport2(ds)
        cmbReport.SelectedIndex = 0
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the chosen report: the donors, the campaigns or the donations.
    ''' </summary>
    Private Sub cmbReport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReport.SelectedIndexChanged
        Dim table As DataTable
        Select Case cmbReport.SelectedIndex
            Case 0 : table = dsReport.Donors
            Case 1 : table = dsReport.Cmp
            Case Else : table = dsReport.Payments
        End Select
        dgReport.DataSource = table
        ' The typed tables name a few columns as the server does (Payments' Date, upsize_ts); the
        ' local database fills its own (aDate) instead, so columns left empty are not shown.
        For Each col As DataGridViewColumn In dgReport.Columns
            col.Visible = table.Rows.Count = 0 OrElse table.Select("[" & col.DataPropertyName & "] IS NOT NULL").Length > 0
        Next
        lblDetails.Text = table.Rows.Count & " rows"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
End Namespace
