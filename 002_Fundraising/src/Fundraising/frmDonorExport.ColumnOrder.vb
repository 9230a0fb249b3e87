' Lets the user choose which donor columns to export and in what order, then previews the export.
' Each of thirty-six combo boxes stands for one column. Its Tag holds the database column name,
' and its text holds either an output position or "-", which leaves the column out. Checking chk35
' or chk36 gives its combo a position from get_value, and picking a position calls verify on that
' combo. Button4_Click gets a SELECT list from get_columns, adds a WHERE clause for the donors in
' iDonor, fills a DataSet through ExportDonorsInfo and shows it in txtPreview as delimited text or
' XML.
Imports System.IO

Namespace fundraising
Partial Public Class frmDonorExport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ticking the box gives cmb35 a position from get_value. Clearing it writes "-", which never
    ''' equals any CStr(i) in get_columns, so the column drops out of the export.
    ''' </summary>
    Private Sub chk35_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk35.CheckedChanged
        If chk35.Checked Then
            cmb35.Text = get_value()
        Else
            cmb35.Text = "-"
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as chk35_CheckedChanged, applied to cmb36.
    ''' </summary>
    Private Sub chk36_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk36.CheckedChanged
        If chk36.Checked Then
            cmb36.Text = get_value()
        Else
            cmb36.Text = "-"
        End If
    End Sub

    ''' <summary>
    ''' The "-" guard skips verify when the column is switched off. Every cmb handler below follows
    ''' this pattern for its own combo.
    ''' </summary>
    Private Sub cmb1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb1.SelectedIndexChanged
        If cmb1.Text <> "-" Then verify(cmb1)
    End Sub

    Private Sub cmb2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb2.SelectedIndexChanged
        If cmb2.Text <> "-" Then verify(cmb2)
    End Sub

    Private Sub cmb3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb3.SelectedIndexChanged
        If cmb3.Text <> "-" Then verify(cmb3)
    End Sub

    Private Sub cmb4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb4.SelectedIndexChanged
        If cmb4.Text <> "-" Then verify(cmb4)
    End Sub

    Private Sub cmb5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb5.SelectedIndexChanged
        If cmb5.Text <> "-" Then verify(cmb5)
    End Sub

    Private Sub cmb6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb6.SelectedIndexChanged
        If cmb6.Text <> "-" Then verify(cmb6)
    End Sub

    Private Sub cmb7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb7.SelectedIndexChanged
        If cmb7.Text <> "-" Then verify(cmb7)
    End Sub

    Private Sub cmb8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb8.SelectedIndexChanged
        If cmb8.Text <> "-" Then verify(cmb8)
    End Sub

    Private Sub cmb9_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb9.SelectedIndexChanged
        If cmb9.Text <> "-" Then verify(cmb9)
    End Sub

    Private Sub cmb10_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb10.SelectedIndexChanged
        If cmb10.Text <> "-" Then verify(cmb10)
    End Sub

    Private Sub cmb11_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb11.SelectedIndexChanged
        If cmb11.Text <> "-" Then verify(cmb11)
    End Sub

    Private Sub cmb12_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb12.SelectedIndexChanged
        If cmb12.Text <> "-" Then verify(cmb12)
    End Sub

    Private Sub cmb13_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb13.SelectedIndexChanged
        If cmb13.Text <> "-" Then verify(cmb13)
    End Sub

    Private Sub cmb14_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb14.SelectedIndexChanged
        If cmb14.Text <> "-" Then verify(cmb14)
    End Sub

    Private Sub cmb15_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb15.SelectedIndexChanged
        If cmb15.Text <> "-" Then verify(cmb15)
    End Sub

    Private Sub cmb16_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb16.SelectedIndexChanged
        If cmb16.Text <> "-" Then verify(cmb16)
    End Sub

    Private Sub cmb17_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb17.SelectedIndexChanged
        If cmb17.Text <> "-" Then verify(cmb17)
    End Sub

    Private Sub cmb18_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb18.SelectedIndexChanged
        If cmb18.Text <> "-" Then verify(cmb18)
    End Sub

    Private Sub cmb19_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb19.SelectedIndexChanged
        If cmb19.Text <> "-" Then verify(cmb19)
    End Sub

    Private Sub cmb20_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb20.SelectedIndexChanged
        If cmb20.Text <> "-" Then verify(cmb20)
    End Sub

    Private Sub cmb21_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb21.SelectedIndexChanged
        If cmb21.Text <> "-" Then verify(cmb21)
    End Sub

    Private Sub cmb22_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb22.SelectedIndexChanged
        If cmb22.Text <> "-" Then verify(cmb22)
    End Sub

    Private Sub cmb23_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb23.SelectedIndexChanged
        If cmb23.Text <> "-" Then verify(cmb23)
    End Sub

    Private Sub cmb24_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb24.SelectedIndexChanged
        If cmb24.Text <> "-" Then verify(cmb24)
    End Sub

    Private Sub cmb25_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb25.SelectedIndexChanged
        If cmb25.Text <> "-" Then verify(cmb25)
    End Sub

    Private Sub cmb26_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb26.SelectedIndexChanged
        If cmb26.Text <> "-" Then verify(cmb26)
    End Sub

    Private Sub cmb27_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb27.SelectedIndexChanged
        If cmb27.Text <> "-" Then verify(cmb27)
    End Sub

    Private Sub cmb28_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb28.SelectedIndexChanged
        If cmb28.Text <> "-" Then verify(cmb28)
    End Sub

    Private Sub cmb29_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb29.SelectedIndexChanged
        If cmb29.Text <> "-" Then verify(cmb29)
    End Sub

    Private Sub cmb30_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb30.SelectedIndexChanged
        If cmb30.Text <> "-" Then verify(cmb30)
    End Sub

    Private Sub cmb31_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb31.SelectedIndexChanged
        If cmb31.Text <> "-" Then verify(cmb31)
    End Sub

    Private Sub cmb32_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb32.SelectedIndexChanged
        If cmb32.Text <> "-" Then verify(cmb32)
    End Sub

    Private Sub cmb33_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb33.SelectedIndexChanged
        If cmb33.Text <> "-" Then verify(cmb33)
    End Sub

    Private Sub cmb34_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb34.SelectedIndexChanged
        If cmb34.Text <> "-" Then verify(cmb34)
    End Sub

    Private Sub cmb35_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb35.SelectedIndexChanged
        If cmb35.Text <> "-" Then verify(cmb35)
    End Sub

    Private Sub cmb36_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb36.SelectedIndexChanged
        If cmb36.Text <> "-" Then verify(cmb36)
    End Sub

    ''' <summary>
    ''' Builds the SELECT column list from the Tags of the numbered combos, in ascending position
    ''' order. Example: cmb3 = "1" with Tag Name, cmb1 = "2" with Tag City, all others "-": i = 1
    ''' appends "Name, ", i = 2 appends "City, ", and the result is "SELECT Name, City".
    ''' </summary>
    Private Function get_columns() As String
        Dim temp As String = "SELECT "
        Dim i As Short
        ' The outer loop walks positions 1 to 36 rather than the combos, and that is what orders
        ' the columns by the user's numbers. A combo whose text is not one of those numbers is
        ' never appended. Two combos with the same number are both appended, in combo order.
        For i = 1 To 36
            If cmb1.Text = CStr(i) Then temp += cmb1.Tag + ", "
            If cmb2.Text = CStr(i) Then temp += cmb2.Tag + ", "
            If cmb3.Text = CStr(i) Then temp += cmb3.Tag + ", "
            If cmb4.Text = CStr(i) Then temp += cmb4.Tag + ", "
            If cmb5.Text = CStr(i) Then temp += cmb5.Tag + ", "
            If cmb6.Text = CStr(i) Then temp += cmb6.Tag + ", "
            If cmb7.Text = CStr(i) Then temp += cmb7.Tag + ", "
            If cmb8.Text = CStr(i) Then temp += cmb8.Tag + ", "
            If cmb9.Text = CStr(i) Then temp += cmb9.Tag + ", "
            If cmb10.Text = CStr(i) Then temp += cmb10.Tag + ", "
            If cmb11.Text = CStr(i) Then temp += cmb11.Tag + ", "
            If cmb12.Text = CStr(i) Then temp += cmb12.Tag + ", "
            If cmb13.Text = CStr(i) Then temp += cmb13.Tag + ", "
            If cmb14.Text = CStr(i) Then temp += cmb14.Tag + ", "
            If cmb15.Text = CStr(i) Then temp += cmb15.Tag + ", "
            If cmb16.Text = CStr(i) Then temp += cmb16.Tag + ", "
            If cmb17.Text = CStr(i) Then temp += cmb17.Tag + ", "
            If cmb18.Text = CStr(i) Then temp += cmb18.Tag + ", "
            If cmb19.Text = CStr(i) Then temp += cmb19.Tag + ", "
            If cmb20.Text = CStr(i) Then temp += cmb20.Tag + ", "
            If cmb21.Text = CStr(i) Then temp += cmb21.Tag + ", "
            If cmb22.Text = CStr(i) Then temp += cmb22.Tag + ", "
            If cmb23.Text = CStr(i) Then temp += cmb23.Tag + ", "
            If cmb24.Text = CStr(i) Then temp += cmb24.Tag + ", "
            If cmb25.Text = CStr(i) Then temp += cmb25.Tag + ", "
            If cmb26.Text = CStr(i) Then temp += cmb26.Tag + ", "
            If cmb27.Text = CStr(i) Then temp += cmb27.Tag + ", "
            If cmb28.Text = CStr(i) Then temp += cmb28.Tag + ", "
            If cmb29.Text = CStr(i) Then temp += cmb29.Tag + ", "
            If cmb30.Text = CStr(i) Then temp += cmb30.Tag + ", "
            If cmb31.Text = CStr(i) Then temp += cmb31.Tag + ", "
            If cmb32.Text = CStr(i) Then temp += cmb32.Tag + ", "
            If cmb33.Text = CStr(i) Then temp += cmb33.Tag + ", "
            If cmb34.Text = CStr(i) Then temp += cmb34.Tag + ", "
            If cmb35.Text = CStr(i) Then temp += cmb35.Tag + ", "
            If cmb36.Text = CStr(i) Then temp += cmb36.Tag + ", "
        Next i
        ' Strips the ", " left after the last appended column. It relies on at least one combo
        ' holding a position.
        Return temp.Remove(temp.Length - 2, 2)
    End Function

    ''' <summary>
    ''' Runs the export query for the selected donors and shows the result in txtPreview without
    ''' writing any file the user keeps.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim ds As New DataSet
        Dim value, sep, quote, y, line As String
        line = ""
        sep = cmbSeparator.Text
        ' The separator combo offers the word TAB, which is mapped to a real tab character. Any
        ' other entry is used as typed.
        If cmbSeparator.Text = "TAB" Then sep = vbTab
        quote = cmbQuote.Text
        ' A single space in the quote combo means string fields are written unquoted.
        If cmbQuote.Text = " " Then quote = ""

        y = get_columns()
        ' Chains one OR per donor, from iDonor(1) to iDonor(DonorsNo), so iDonor is read from
        ' index 1 and needs at least one entry. Example: DonorsNo = 3 with ids 7, 9, 12 gives "...
        ' WHERE DonorID = 7 OR DonorID = 9 OR DonorID = 12".
        y += " FROM Donors WHERE DonorID = " & iDonor(1)
        Dim i As Short
        For i = 2 To DonorsNo
            y += " OR DonorID = " & iDonor(i)
        Next i
        ' Only a True result from ExportDonorsInfo leads to a preview and enables Button2.
        ' Otherwise lblDetails reports the error and txtPreview is left as it was.
        If ExportDonorsInfo(ds, y) Then
            ' DataTable.WriteXml takes the owning DataSet's name as the XML root element, so this
            ' sets the root the XML branch writes.
            ds.DataSetName = "Donors_Table"
            Button2.Enabled = True
            ' RadioButton1 selects the delimited text layout. The other choice produces XML.
            If RadioButton1.Checked Then
                Dim j, k, l As Short
                ' The header line uses the same quoting rule as the data: only String columns have
                ' their names wrapped in the quote character.
                If chkFirstLine.Checked Then
                    For j = 0 To ds.Tables(0).Columns.Count - 1
                        If ds.Tables(0).Columns(j).DataType.Name = "String" Then
                            line += quote & ds.Tables(0).Columns(j).ColumnName & quote & sep
                        Else
                            line += ds.Tables(0).Columns(j).ColumnName & sep
                        End If
                    Next j
                    ' Removes exactly one character, the trailing separator, which matches
                    ' one-character separators such as a tab or a comma.
                    line = line.Remove(line.Length - 1, 1)
                    line += vbCrLf
                End If
                For k = 0 To ds.Tables(0).Rows.Count - 1
                    For l = 0 To ds.Tables(0).Columns.Count - 1
                        ' A non-NULL value is converted to text, and every quote and separator
                        ' character inside it is removed, so the content cannot close a quote or
                        ' split a field.
                        If Not IsDBNull(ds.Tables(0).Rows(k).Item(l)) Then
                            ' Example with separator "," and quote a double quote: a String value
                            ' Smith, J loses its comma and becomes "Smith J",. An Integer 50 that
                            ' follows becomes 50,. After the trailing comma is removed, the row
                            ' reads "Smith J",50.
                            value = Replace(ds.Tables(0).Rows(k).Item(l), quote, "")
                            value = Replace(value, sep, "")
                            ' Only String columns are quoted. Numbers, dates and other types are
                            ' written bare.
                            If ds.Tables(0).Columns(l).DataType.Name = "String" Then
                                line += quote & value & quote & sep
                            Else
                                line += value & sep
                            End If
                        Else
                            ' A NULL value is written as an empty field, so the fields after it
                            ' keep their columns.
                            line += sep
                        End If
                    Next l
                    ' Same trailing-separator removal as the header, done once per row before the
                    ' row's CR LF.
                    line = line.Remove(line.Length - 1, 1)
                    line += vbCrLf
                Next k
                ' Drops the CR LF after the last row.
                line = line.Remove(line.Length - 2, 2)

                ' The whole delimited text, header included, goes into the preview box at once.
                txtPreview.Text = line
            Else
                ' The XML branch goes through a file named partial in the application folder. Any
                ' leftover copy is deleted first so that the read-back holds only this run's
                ' output.
                If System.IO.File.Exists(Application.StartupPath & "\partial") Then System.IO.File.Delete(Application.StartupPath & "\partial")
                If chkSchema.Checked Then
                    ' WriteSchema puts the inline XSD ahead of the rows, so the preview shows
                    ' column types as well as data.
                    ds.Tables(0).WriteXml(Application.StartupPath & "\partial", XmlWriteMode.WriteSchema)
                Else
                    ds.Tables(0).WriteXml(Application.StartupPath & "\partial")
                End If
                ' The reader is closed before the file is deleted. On Windows, deleting a file
                ' that is still open for reading would fail.
                Dim sr As StreamReader = File.OpenText(Application.StartupPath & "\partial")
                line = sr.ReadToEnd()
                sr.Close()
                If System.IO.File.Exists(Application.StartupPath & "\partial") Then System.IO.File.Delete(Application.StartupPath & "\partial")

                txtPreview.Text = line
            End If
        Else
            lblDetails.Text = "Preview error!"
        End If
        ' Puts back the normal cursor after both the success and the error path.
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

End Class
End Namespace
