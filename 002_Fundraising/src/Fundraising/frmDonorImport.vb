' Lets the user load a delimited text file or an XML file into a grid, map its numbered columns to
' donor fields, and import each row as a donor. Either builder fills the shared DataSet `ds`,
' renames its columns to Col_n, and lists one "Column n" item per column, tagged with the column
' number. Each pairing moves one column item and one field name into lvRelations as "Column
' n-Field", tagged with the column number. The import reads the mapping back from lvRelations for
' every field of every row. Rebuilding the grid clears all mappings, so columns must be mapped
' after the final reload.
Imports System.IO
Namespace fundraising
Public Class frmDonorImport

    ''' <summary>
    ''' Dialog filter for the chosen file type. It stays empty until one of the two file-type radio
    ''' buttons raises CheckedChanged.
    ''' </summary>
    Dim filter As String
    ''' <summary>
    ''' Whole text of the last opened file. Only the delimited-text builder parses it; the XML
    ''' builder reopens the file from its path instead.
    ''' </summary>
    Dim sFile As String
    Dim ok As Boolean = False
    ''' <summary>
    ''' True while Load sets the initial combo indexes, so the SelectedIndexChanged handlers skip
    ''' rebuilding with no file loaded.
    ''' </summary>
    Dim loading As Boolean
    ''' <summary>
    ''' Holds the loaded grid data. Only Tables(0) is used by the mapping and the import.
    ''' </summary>
    Dim ds As New DataSet

    Private Sub frmDonorImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loading = True
        ' Setting these indexes raises SelectedIndexChanged; `loading` is already True, so no
        ' rebuild runs.
        cmbSeparator.SelectedIndex = 0
        cmbQuote.SelectedIndex = 0
        clear_columns()
        loading = False
        lblDetails.Text = ""
    End Sub

    ''' <summary>
    ''' Switching file type only swaps the option panels and filter and clears the path; the grid
    ''' and the mappings stay until the next file is loaded.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        grbTxtCsv.Visible = True
        grbXML.Visible = False
        filter = "txt Files|*.txt|csv Files|*.csv"
        txtFile.Text = ""
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        grbTxtCsv.Visible = False
        grbXML.Visible = True
        filter = "XML Files|*.xml"
        txtFile.Text = ""
    End Sub

    ''' <summary>
    ''' Resets the target field list to the full set. The import looks fields up by these exact
    ''' strings, so a spelling here must match the get_column calls in the import.
    ''' </summary>
    Private Sub fill_lvColumnName()

        lvColumnName.BeginUpdate()
        With lvColumnName.Items
            .Clear()
            .Add("FirstName")
            .Add("MiddleInital")
            .Add("LastName")
            .Add("NickName")
            .Add("dTitle")
            .Add("Sex")
            .Add("dType")
            .Add("BirthDate")
            .Add("dMaritalStatus")
            .Add("JobTitle")
            .Add("Company")
            .Add("SSN")
            .Add("Misc")
            .Add("PhoneHome")
            .Add("PhoneWork")
            .Add("PhoneMobile")
            .Add("Email")
            .Add("Address1")
            .Add("Address2")
            .Add("BadAddress")
            .Add("City")
            .Add("State")
            .Add("Zip")
            .Add("Country")
            .Add("SpecialDonor")
            .Add("Active")
            .Add("nocall")
            .Add("nomail")
            .Add("noexchange")
            .Add("deceased")
            .Add("cDonorID")

        End With
        lvColumnName.EndUpdate()
    End Sub
    ''' <summary>
    ''' Puts both pick lists back to their starting state and drops every mapping. Builders call
    ''' this first, because mappings made against an older table would point at the wrong columns.
    ''' </summary>
    Private Sub clear_columns()
        fill_lvColumnName()
        lvColumnNo.Items.Clear()
        lvRelations.Items.Clear()
    End Sub

    ''' <summary>
    ''' Parses sFile into a one-table DataSet whose column count comes from the first line. A later
    ''' line with more fields than that raises an index error, which is caught and shown as
    ''' "error!". Shorter lines leave their trailing cells DBNull.
    ''' </summary>
    Private Sub build_ds_csv()

        Cursor = Cursors.WaitCursor

        Dim separator As String = cmbSeparator.Text

        ' set the tab to actual tab....
        If cmbSeparator.Text = "TAB" Then
            separator = Chr(9)
        End If

        ' A single-space choice means no quote character. Any other choice is removed everywhere
        ' inside each field, after the separator split, so quotes never group a separator into one
        ' field.
        Dim delim As String = cmbQuote.Text
        If cmbQuote.Text = " " Then
            delim = ""
        End If

        Try
            ' Records are split on CR LF only. A file with bare LF line endings becomes a single
            ' record. The CR LF after the last line ends that line and starts no record.
            Dim records As String() = Split(If(sFile.EndsWith(vbCrLf), sFile.Substring(0, sFile.Length - 2), sFile), vbCrLf)
            ' row is Int16, so a file with more than 32767 lines overflows and ends in the error
            ' branch.
            Dim row As Int16
            For Each record In records
                ' The first line only creates the table and its columns. Its values become row 0
                ' only when the header box is unchecked.
                If row = 0 Then

                    ' clear the dataset
                    ds.Tables.Clear()

                    ' create table
                    ds.Tables.Add()

                    ' clear the column listviews
                    clear_columns()

                    lvColumnNo.BeginUpdate()
                    Dim fields() As String = Split(record, separator)

                    'add a column to the dataset for every column
                    Dim col As Int16 = 0
                    Dim dc As DataColumn
                    Dim field As String
                    ' Without a header, the first line is data, so its row is added before the
                    ' column loop fills it cell by cell.
                    If Not chkFirstLine.Checked Then
                        ds.Tables(0).Rows.Add()
                    End If

                    For Each field In fields

                        dc = New DataColumn
                        ' Columns are renamed to Col_n, so header text never becomes a column
                        ' name. The mapping and the import refer to columns by position only.
                        dc.ColumnName = "Col_" & col
                        ds.Tables(0).Columns.Add(dc)


                        ' add to the list of column numbers
                        Dim lvi As New ListViewItem
                        lvi.Text = "Column " & col
                        lvi.ForeColor = Color.Black
                        ' The tag holds the real column number. The list's own index drifts once
                        ' items are removed and re-added by the map and unmap buttons.
                        lvi.Tag = col
                        lvColumnNo.Items.Add(lvi)

                        If Not chkFirstLine.Checked Then
                            ds.Tables(0).Rows(0).Item(col) = If(delim = "", field, field.Replace(delim, ""))
                        End If

                        col += CType(1, Int16)

                    Next

                    lvColumnNo.EndUpdate()

                Else

                    Dim fields() As String = Split(record, separator)
                    Dim col As Int16 = 0
                    ds.Tables(0).Rows.Add()
                    For Each field In fields

                        If chkFirstLine.Checked Then
                            ds.Tables(0).Rows(row - 1).Item(col) = If(delim = "", field, field.Replace(delim, ""))
                        Else
                            ds.Tables(0).Rows(row).Item(col) = If(delim = "", field, field.Replace(delim, ""))
                        End If

                        col += 1
                    Next

                End If

                row += 1

            Next

            ' Stops the grid from showing a blank new-row line, so the grid shows only parsed
            ' rows.
            ds.Tables(0).DefaultView.AllowNew = False

            dg.DataSource = ds.Tables(0)

            ok = True
            lblDetails.Text = ""

        Catch ex As Exception

            ' Binding to the table-less DataSet empties the grid. ds.Tables(0) no longer exists
            ' until a successful reload.
            lblDetails.Text = "error!"
            ok = False
            ds.Tables.Clear()
            dg.DataSource = ds
        End Try

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reads the XML from the path in txtFile, optionally with an inline schema. It then handles
    ''' the first resulting table like the text builder does: Col_n names and one tagged column item
    ''' per column. If the XML yields no table, Tables(0) throws and the error branch runs.
    ''' </summary>
    Private Sub build_ds_xml()

        Cursor = Cursors.WaitCursor

        Try
            clear_columns()

            ' clear the dataset
            ds.Tables.Clear()

            Dim settings As New System.Xml.XmlReaderSettings
            ' Prohibiting DTDs and clearing the resolver stops the reader from processing DTDs or
            ' fetching external resources while parsing.
            settings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
            settings.XmlResolver = Nothing
            Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(txtFile.Text, settings)
                If chkSchema.Checked Then
                    ds.ReadXml(reader, XmlReadMode.ReadSchema)
                Else
                    ds.ReadXml(reader)
                End If
            End Using

            lvColumnNo.BeginUpdate()

            Dim col As Int16
            ' With zero columns the range is 0 To -1, so the loop does not run.
            For col = 0 To CType(ds.Tables(0).Columns.Count - CType(1, Int16), Int16)
                ds.Tables(0).Columns(col).ColumnName = "Col_" & col

                ' add to the list of column numbers
                Dim lvi As New ListViewItem
                lvi.Text = "Column " & col
                lvi.ForeColor = Color.Black
                lvi.Tag = col
                lvColumnNo.Items.Add(lvi)
            Next

            lvColumnNo.EndUpdate()

            ds.Tables(0).DefaultView.AllowNew = False

            dg.DataSource = ds.Tables(0)

            lblDetails.Text = ""

        Catch ex As Exception

            lblDetails.Text = "error!"
            ds.Tables.Clear()
            dg.DataSource = ds
        End Try

        Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Opens a file, keeps its full text in sFile, and rebuilds the grid with the builder for the
    ''' selected file type.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        With FileDialog
            .Filter = filter
            .FilterIndex = 2

            If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If

            ' The file is read as text in every mode. The XML builder ignores sFile and reads the
            ' same file again by name.
            Dim sr As StreamReader = File.OpenText(.FileName)

            txtFile.Text = .FileName
            txtFile.Select(txtFile.Text.Length, 0)

            sFile = sr.ReadToEnd()
            sr.Dispose()

        End With

        If RadioButton1.Checked Then
            build_ds_csv()
        Else
            build_ds_xml()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each option change reparses the current file with the text builder, which also wipes any
    ''' mappings made so far.
    ''' </summary>
    Private Sub cmbSeparator_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSeparator.SelectedIndexChanged
        If Not loading Then
            build_ds_csv()
        End If
    End Sub

    Private Sub cmbQuote_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbQuote.SelectedIndexChanged
        If Not loading Then
            build_ds_csv()
        End If
    End Sub

    Private Sub chkFirstLine_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFirstLine.CheckedChanged
        If Not loading Then
            build_ds_csv()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the XML so the schema setting applies. Like the other option handlers, this discards
    ''' the mappings.
    ''' </summary>
    Private Sub chkSchema_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSchema.CheckedChanged
        If Not loading Then
            build_ds_xml()
        End If
    End Sub

    Private Sub lvColumnNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvColumnNo.SelectedIndexChanged
        If lvColumnNo.SelectedItems.Count > 0 Then
            txtColumnNo.Text = lvColumnNo.SelectedItems(0).Text
            ' Stores the item's position in the list, not its column number. The map button turns
            ' the position back into the column number through the item's tag.
            txtColumnNo.Tag = lvColumnNo.SelectedItems(0).Index
            If txtColumnName.Text <> "" Then
                ' The map button turns on only after both a column and a field have been picked,
                ' whichever is picked first.
                cmdAdd.Enabled = True
            End If
        End If
    End Sub

    Private Sub lvColumnName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvColumnName.SelectedIndexChanged
        If lvColumnName.SelectedItems.Count > 0 Then
            txtColumnName.Text = lvColumnName.SelectedItems(0).Text
            txtColumnName.Tag = lvColumnName.SelectedItems(0).Index
            If txtColumnNo.Text <> "" Then
                cmdAdd.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Makes one mapping. The relation text is "Column n-Field" and its tag is the column number.
    ''' Both picked items leave their lists, so each column and each field can be mapped at most
    ''' once.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        'Delete the item from the two lists

        'try to add a new relation
        Dim lvi As New ListViewItem
        lvi.Text = txtColumnNo.Text & "-" & txtColumnName.Text
        lvi.Tag = lvColumnNo.Items(CInt(txtColumnNo.Tag)).Tag
        lvRelations.Items.Add(lvi)

        Dim Col As Int16 = CType(lvColumnNo.Items(CInt(txtColumnNo.Tag)).Tag, Int16)

        ' Renames the grid column so its header shows the mapping, e.g. column 3 mapped to Email
        ' becomes "Col_3-Email".
        ds.Tables(0).Columns(Col).ColumnName = "Col_" & Col & "-" & txtColumnName.Text

        ' Removes by the stored list positions. This relies on neither list changing between the
        ' pick and the click.
        lvColumnNo.Items.RemoveAt(CInt(txtColumnNo.Tag))
        lvColumnName.Items.RemoveAt(CInt(txtColumnName.Tag))

        txtColumnName.Text = ""
        txtColumnNo.Text = ""
        cmdAdd.Enabled = False

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        If lvRelations.SelectedItems.Count = 0 Then
            lblDetails.Text = "Select relations to delete"
            Exit Sub
        End If

        'Add the item back to the column lists
        Dim lvi1 As ListViewItem
        ' Each relation text is split on "-" to rebuild the column item ("Column n") and the field
        ' name. This works because none of the field names contain "-".
        For Each lvi1 In lvRelations.SelectedItems
            Dim lvi2 As New ListViewItem
            Dim temp() As String = lvi1.Text.Split("-"c)
            lvi2.Text = temp(0)
            lvi2.Tag = lvi1.Tag()
            ' Restores the plain Col_n name that the builders gave the column.
            ds.Tables(0).Columns(CInt(lvi1.Tag)).ColumnName = "Col_" & lvi1.Tag
            lvColumnNo.Items.Add(lvi2)
            ' Restored items are appended at the end of their lists, so their original order is
            ' not kept.
            lvColumnName.Items.Add(temp(1))
        Next

        'Delete the items from relations
        Dim i As Int16
        ' Removing an item shrinks SelectedItems, so the loop runs from the last selected item
        ' down to index 0 to keep the remaining indexes valid.
        For i = CType(lvRelations.SelectedItems.Count - 1, Int16) To 0 Step -1
            lvRelations.Items.Remove(lvRelations.SelectedItems(i))
        Next

    End Sub

    Private Function check_FirstName() As Boolean
        'Returns true if the user has selected a column for FirstName
        check_FirstName = False
        Dim lvi1 As ListViewItem
        For Each lvi1 In lvRelations.Items
            Dim temp() As String = lvi1.Text.Split("-"c)
            If temp(1) = "FirstName" Then
                'found it!
                check_FirstName = True
            End If
        Next

    End Function

    Private Function check_LastName() As Boolean
        'Returns true if the user has selected a column for LastName
        check_LastName = False
        Dim lvi1 As ListViewItem
        For Each lvi1 In lvRelations.Items
            Dim temp() As String = lvi1.Text.Split("-"c)
            If temp(1) = "LastName" Then
                'found it!
                check_LastName = True
            End If
        Next

    End Function
    ''' <summary>
    ''' Scans the mappings for the field name and returns the mapped column's number from the
    ''' relation tag. Each field can be mapped only once, so the first match is the only one.
    ''' </summary>
    Private Function get_column(ByVal col As String) As Int16
        'return the column number for the field, -1 if it wasn't found

        Dim lvi1 As ListViewItem
        For Each lvi1 In lvRelations.Items
            Dim temp() As String = lvi1.Text.Split("-"c)
            If temp(1) = col Then
                'found it!
                Return CShort(lvi1.Tag)
            End If
        Next

        Return -1

    End Function

    ''' <summary>
    ''' Both name fields must be mapped before any row is read. get_column then returns a real
    ''' column for them, never -1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'import donors
        Cursor = Cursors.WaitCursor

        If Not check_FirstName() Then
            lblDetails.Text = "You must select a column for FirstName"
            Cursor = Cursors.Default
            Exit Sub
        End If

        If Not check_LastName() Then
            lblDetails.Text = "You must select a column for LastName"
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' fields has 41 slots, 0 to 40. Array.Clear resets them all to Nothing before each row, so
        ' no value carries over from the previous donor.
        Dim fields(40) As Object
        Dim ok As Boolean = True
        Dim success As Short = 0
        Dim failed As Short = 0
        Dim i As Int16
        For i = 0 To CType(ds.Tables(0).Rows.Count - 1, Int16)
            'Clear the array
            Array.Clear(fields, 0, fields.Length)

            ' Each field is looked up with a fresh scan of the mappings for every row.
            fields(0) = ds.Tables(0).Rows(i).Item(get_column("FirstName"))
            If IsDBNull(fields(0)) Then
                fields(0) = "-"
            End If
            ' Both DBNull and an empty string become "-", so a missing first or last name is
            ' stored as "-" rather than rejecting the row.
            If fields(0) = "" Then
                fields(0) = "-"
            End If

            If get_column("MiddleInital") <> -1 Then
                fields(1) = ds.Tables(0).Rows(i).Item(get_column("MiddleInital"))
            Else
                fields(1) = ""
            End If

            fields(2) = ds.Tables(0).Rows(i).Item(get_column("LastName"))
            If IsDBNull(fields(2)) Then
                fields(2) = "-"
            End If
            If fields(2) = "" Then
                fields(2) = "-"
            End If

            ' Unmapped numeric-coded fields default to 0, unmapped text fields to "". A mapped but
            ' DBNull cell is passed through as DBNull, except for dTitle.
            If get_column("dTitle") <> -1 Then
                fields(3) = ds.Tables(0).Rows(i).Item(get_column("dTitle"))
            Else
                fields(3) = 0
            End If
            ' DBNull.ToString gives "", so a mapped dTitle cell that is empty or DBNull also
            ' becomes "0".
            If fields(3).ToString = "" Then
                fields(3) = "0"
            End If

            If get_column("Sex") <> -1 Then
                fields(4) = ds.Tables(0).Rows(i).Item(get_column("Sex"))
            Else
                fields(4) = 0
            End If

            If get_column("dType") <> -1 Then
                fields(5) = ds.Tables(0).Rows(i).Item(get_column("dType"))
            Else
                fields(5) = 0
            End If

            If get_column("BirthDate") <> -1 AndAlso IsDate(ds.Tables(0).Rows(i).Item(get_column("BirthDate"))) Then
                ' With no BirthDate column, or no date in the row, today's date is stored.
                fields(6) = Format(CType(ds.Tables(0).Rows(i).Item(get_column("BirthDate")), Date), modOptions.DateFormat)
            Else
                fields(6) = Format(Now.Date, modOptions.DateFormat)
            End If

            If get_column("dMaritalStatus") <> -1 Then
                fields(7) = ds.Tables(0).Rows(i).Item(get_column("dMaritalStatus"))
            Else
                fields(7) = 0
            End If

            If get_column("JobTitle") <> -1 Then
                fields(8) = ds.Tables(0).Rows(i).Item(get_column("JobTitle"))
            Else
                fields(8) = ""
            End If

            If get_column("Company") <> -1 Then
                fields(9) = ds.Tables(0).Rows(i).Item(get_column("Company"))
            Else
                fields(9) = ""
            End If

            If get_column("SSN") <> -1 Then
                fields(10) = ds.Tables(0).Rows(i).Item(get_column("SSN"))
            Else
                fields(10) = ""
            End If

            If get_column("PhoneHome") <> -1 Then
                fields(11) = ds.Tables(0).Rows(i).Item(get_column("PhoneHome"))
            Else
                fields(11) = ""
            End If

            If get_column("PhoneWork") <> -1 Then
                fields(12) = ds.Tables(0).Rows(i).Item(get_column("PhoneWork"))
            Else
                fields(12) = ""
            End If

            If get_column("PhoneMobile") <> -1 Then
                fields(13) = ds.Tables(0).Rows(i).Item(get_column("PhoneMobile"))
            Else
                fields(13) = ""
            End If

            If get_column("Email") <> -1 Then
                fields(14) = ds.Tables(0).Rows(i).Item(get_column("Email"))
            Else
                fields(14) = ""
            End If

            If get_column("Address1") <> -1 Then
                fields(15) = ds.Tables(0).Rows(i).Item(get_column("Address1"))
            Else
                fields(15) = ""
            End If

            If get_column("Address2") <> -1 Then
                fields(16) = ds.Tables(0).Rows(i).Item(get_column("Address2"))
            Else
                fields(16) = ""
            End If

            If get_column("BadAddress") <> -1 Then
                fields(17) = ds.Tables(0).Rows(i).Item(get_column("BadAddress"))
            Else
                fields(17) = 0
            End If

            If get_column("City") <> -1 Then
                fields(18) = ds.Tables(0).Rows(i).Item(get_column("City"))
            Else
                fields(18) = ""
            End If

            If get_column("State") <> -1 Then
                fields(19) = ds.Tables(0).Rows(i).Item(get_column("State"))
            Else
                fields(19) = ""
            End If

            If get_column("Zip") <> -1 Then
                fields(20) = ds.Tables(0).Rows(i).Item(get_column("Zip"))
            Else
                fields(20) = ""
            End If

            If get_column("Country") <> -1 Then
                fields(21) = ds.Tables(0).Rows(i).Item(get_column("Country"))
            Else
                fields(21) = ""
            End If

            ' Slots 22 to 25 never come from the file: two hold today's date in
            ' modOptions.DateFormat, and two hold optUserID.
            fields(22) = Format(Now.Date, modOptions.DateFormat)
            fields(23) = optUserID
            fields(24) = Format(Now.Date, modOptions.DateFormat)
            fields(25) = optUserID

            If get_column("Misc") <> -1 Then
                fields(26) = ds.Tables(0).Rows(i).Item(get_column("Misc"))
            Else
                fields(26) = ""
            End If

            If get_column("Active") <> -1 Then
                fields(27) = ds.Tables(0).Rows(i).Item(get_column("Active"))
            Else
                ' An unmapped Active column imports the donor with 1, while every other flag
                ' defaults to 0.
                fields(27) = 1
            End If

            If get_column("NickName") <> -1 Then
                fields(28) = ds.Tables(0).Rows(i).Item(get_column("NickName"))
            Else
                fields(28) = ""
            End If

            If get_column("SpecialDonor") <> -1 Then
                fields(29) = ds.Tables(0).Rows(i).Item(get_column("SpecialDonor"))
            Else
                fields(29) = 0
            End If

            If get_column("nocall") <> -1 Then
                fields(30) = ds.Tables(0).Rows(i).Item(get_column("nocall"))
            Else
                fields(30) = 0
            End If

            If get_column("nomail") <> -1 Then
                fields(31) = ds.Tables(0).Rows(i).Item(get_column("nomail"))
            Else
                fields(31) = 0
            End If

            If get_column("noexchange") <> -1 Then
                fields(32) = ds.Tables(0).Rows(i).Item(get_column("noexchange"))
            Else
                fields(32) = 0
            End If

            If get_column("deceased") <> -1 Then
                fields(33) = ds.Tables(0).Rows(i).Item(get_column("deceased"))
            Else
                fields(33) = 0
            End If

            If get_column("cDonorID") <> -1 Then
                fields(34) = ds.Tables(0).Rows(i).Item(get_column("cDonorID"))
            Else
                fields(34) = ""
            End If

            ' Slots 35 to 39 are always imported as empty strings.
            fields(35) = "" 'added tag
            fields(36) = "" 'bulk
            fields(37) = "" 'record type
            fields(38) = "" 'import
            fields(39) = "" 'DV_ID



            'Check values are ok
            Dim ok1 As Boolean = True
            'FirstName and lastName cannot be null
            If fields(0).ToString = "" Then
                ok1 = False
            Else
                If InStr("_", fields(0).ToString) Or InStr("%", fields(0).ToString) Then
                    ok1 = False
                Else
                    If fields(0).ToString = "" Then
                        ok1 = False
                    Else
                        If InStr("_", fields(2).ToString) Or InStr("%", fields(2).ToString) Then
                            ok1 = False
                        Else
                            ' DonorExists doubles single quotes itself, as InsertDonor does.
                            If DonorExists(fields(0).ToString, fields(2).ToString) Then
                                ok1 = False
                            End If
                        End If
                    End If
                End If
            End If

            ' A donor that exists already, a rejected name, and a False result from InsertDonor
            ' all count as failed and write a console line with the names.
            If ok1 Then
                'This donor not in db already, so add them

                If InsertDonor(fields) Then
                    success += CType(1, Short)
                Else
                    failed += CType(1, Short)
                    Console.WriteLine(fields(40) & " " & fields(0) & " " & fields(2))
                End If

            Else
                failed += CType(1, Short)
                Console.WriteLine(fields(40) & " " & fields(0) & " " & fields(2))
            End If




        Next

        ' Only the totals are shown. Which rows failed can be seen only in the console output.
        MsgBox(success & " donors added" & vbCrLf & failed & " donors failed!")

        Cursor = Cursors.Default

    End Sub

End Class
End Namespace
