' The donor list and what it opens: details, export, import and the Outlook contacts.
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Reflection

Public Class DonorListTests
    Implements IDisposable

    Private ReadOnly main As Form
    Private ReadOnly folder As String

    Public Sub New()
        ' Every test starts from a fresh database with usrRights(1) on, which the delete test
        ' shows gates Delete and Restore, and with special donors visible.
        FreshDatabase()
        usrRights(1) = True
        SeeSpecialDonors = True
        main = New Form With {.IsMdiContainer = True}
        main.Show()
        ' Each test gets its own temp folder, named with a GUID so no two tests share export or
        ' import files; Dispose deletes it with everything in it.
        folder = Path.Combine(Path.GetTempPath(), "donorlist-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Dispose()
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>Adds a donor as the program's forms do (40 values for InsertDonor).</summary>
    Private Shared Sub AddDonor(ByVal first As String, ByVal last As String, Optional ByVal city As String = "", Optional ByVal dType As Integer = 0, Optional ByVal sex As Integer = 0, Optional ByVal special As Integer = 0)
        ' InsertDonor takes exactly 40 values. All start as empty strings, then the numeric and
        ' date slots are filled: first name goes to 0, last name to 2, sex to 4, dType to 5, city
        ' to 18 and the special flag to 29.
        Dim d(39) As Object
        For i As Integer = 0 To 39 : d(i) = "" : Next
        d(3) = 0 : d(4) = sex : d(5) = dType : d(6) = "2000/01/01" : d(7) = 0 : d(17) = 0
        d(0) = first : d(2) = last : d(18) = city
        d(22) = "2000/01/01" : d(23) = 1 : d(24) = "2000/01/01" : d(25) = 1
        d(27) = 1 : d(29) = special : d(30) = 0 : d(31) = 0 : d(32) = 0 : d(33) = 0
        Assert.True(InsertDonor(d))
    End Sub

    ''' <summary>
    ''' Runs any SELECT through ExportDonorsInfo, so the tests can read database columns the list
    ''' window does not show; the test fails if the query fails.
    ''' </summary>
    Private Shared Function Rows(ByVal sql As String) As DataRowCollection
        Dim ds As New DataSet
        Assert.True(ExportDonorsInfo(ds, sql))
        Return ds.Tables(0).Rows
    End Function

    Private Function OpenList() As frmDonorList
        Dim list As New frmDonorList
        list.MdiParent = main
        list.Show()
        Return list
    End Function

    ''' <summary>
    ''' Returns the first MDI child of type T, or Nothing when none is open.
    ''' </summary>
    Private Function Child(Of T As Form)() As T
        For Each f As Form In main.MdiChildren
            If TypeOf f Is T Then Return DirectCast(f, T)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Searches the target's type and then each base type for a non-public instance method with
    ''' that name whose one parameter is exactly e's type. It then invokes it, so the form or
    ''' control reacts as if the event had fired.
    ''' </summary>
    Private Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        Dim m As MethodInfo = Nothing
        Dim t As Type = target.GetType()
        While m Is Nothing
            m = t.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing)
            t = t.BaseType
        End While
        m.Invoke(target, New Object() {e})
    End Sub

    ''' <summary>
    ''' Each row reads as "first last", taken from sub-item 1 (first name) and sub-item 2 (last
    ''' name).
    ''' </summary>
    Private Shared Function Shown(ByVal lv As ListView) As List(Of String)
        Dim names As New List(Of String)
        For Each item As ListViewItem In lv.Items
            names.Add(item.SubItems(1).Text & " " & item.SubItems(2).Text)
        Next
        Return names
    End Function

    ''' <summary>
    ''' Selects the rows whose last name is in lastNames and deselects every other row, so an
    ''' earlier selection never carries over.
    ''' </summary>
    Private Shared Sub SelectRows(ByVal lv As ListView, ByVal ParamArray lastNames() As String)
        For Each item As ListViewItem In lv.Items
            item.Selected = Array.IndexOf(lastNames, item.SubItems(2).Text) >= 0
        Next
    End Sub

    <Fact>
    Public Sub DonorsButtonOpensTheListAndATypeOneUserGetsItAtSignIn()
        ' These are shared settings; the Finally block puts them back so later tests see the
        ' values they had before.
        Dim savedType As Short = usrType
        Dim savedVerify As Date = optLastVerifyDate
        Dim savedInterval As Short = optBackupInterval
        Dim frm As frmMain = Nothing
        Try
            ' All 16 rights are granted. A user of type 1 gets the donor list opened at sign-in,
            ' which the Single assertion checks.
            For i As Integer = 0 To 15 : usrRights(i) = True : Next
            usrType = 1
            optLastVerifyDate = Now
            optBackupInterval = 0
            frm = New frmMain
            Answering(DialogResult.No, Sub() frm.Show())
            Assert.Single(frm.MdiChildren.OfType(Of frmDonorList)())

            ' With usrType changed, the toolbar's donor button still opens a second list, and one
            ' of the two lists is kept on top.
            usrType = 2
            Raise(frm.ToolBar2, "OnButtonClick", New ToolBarButtonClickEventArgs(frm.tbDonor))
            Dim lists As frmDonorList() = frm.MdiChildren.OfType(Of frmDonorList)().ToArray()
            Assert.Equal(2, lists.Length)
            Assert.True(lists.Any(Function(l) l.TopMost))
        Finally
            usrType = savedType
            optLastVerifyDate = savedVerify
            optBackupInterval = savedInterval
            If frm IsNot Nothing Then frm.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ListFiltersSortsHidesSpecialDonorsAndRefreshesOnReturn()
        ' Four donors share the Lfx prefix. Sid is special, Anna alone has dType 2, and Anna and
        ' Mia have sex 1.
        AddDonor("Walt", "LfxMoss", "Oslo", 1, 0)
        AddDonor("Anna", "LfxKerr", "Bergen", 2, 1)
        AddDonor("Mia", "LfxO'Dell", "Oslo", 1, 1)
        AddDonor("Sid", "LfxSecret", "Oslo", 1, 0, 1)
        Dim list As frmDonorList = OpenList()
        ' Typing in the filter reloads the list at once. By default it matches the start of the
        ' last name and sorts by it, giving Kerr, Moss, O'Dell, Secret; the special donor's row,
        ' the fourth, is painted yellow.
        list.txtFilter.Text = "Lfx"
        Assert.Equal(New String() {"Anna LfxKerr", "Walt LfxMoss", "Mia LfxO'Dell", "Sid LfxSecret"}, Shown(list.lvDonors))
        Assert.Equal(Drawing.Color.Yellow, list.lvDonors.Items(3).BackColor)

        ' An apostrophe and a trailing * in the filter are taken as text and as a wildcard.
        list.txtFilter.Text = "LfxO'*"
        Assert.Equal(New String() {"Mia LfxO'Dell"}, Shown(list.lvDonors))

        ' The filter applies to the column sorted by.
        list.txtFilter.Text = ""
        ' Individual keeps the dType 1 donors, so Anna drops out, and sorted by first name the
        ' rest read Mia, Sid, Walt. Other donors may be listed too, hence the Lfx filter on the
        ' result.
        list.cmbFilterTitle.SelectedIndex = 2 ' Individual
        list.cmbOrderBy.SelectedIndex = 1 ' First Name
        Assert.Equal("First Name", list.lblSort.Text)
        Assert.Equal(New String() {"Mia LfxO'Dell", "Sid LfxSecret", "Walt LfxMoss"}, Shown(list.lvDonors).Where(Function(n) n.Contains("Lfx")).ToList())

        list.cmbFilterTitle.SelectedIndex = 0
        ' With City as the sort column, "Berg" matches Bergen and none of the Oslo donors.
        list.cmbOrderBy.SelectedIndex = 10 ' City
        list.txtFilter.Text = "Berg"
        Assert.Equal(New String() {"Anna LfxKerr"}, Shown(list.lvDonors))

        ' On the M/F column, "f" keeps Mia (sex 1) and drops Walt (sex 0).
        list.cmbOrderBy.SelectedIndex = 2 ' M/F
        list.txtFilter.Text = "f"
        Assert.Contains("Mia LfxO'Dell", Shown(list.lvDonors))
        Assert.DoesNotContain("Walt LfxMoss", Shown(list.lvDonors))

        list.cmbOrderBy.SelectedIndex = 0
        list.txtFilter.Text = "Lfx"
        ' With SeeSpecialDonors off, Sid is left out. The donor added meanwhile appears only after
        ' OnActivated reloads the list.
        SeeSpecialDonors = False
        AddDonor("Lena", "LfxLate")
        Raise(list, "OnActivated", EventArgs.Empty)
        Assert.Equal(New String() {"Anna LfxKerr", "Lena LfxLate", "Walt LfxMoss", "Mia LfxO'Dell"}, Shown(list.lvDonors))
    End Sub

    <Fact>
    Public Sub DeleteAndRestoreNeedTheDonorDeleteRight()
        AddDonor("Dan", "DrxGone")
        Dim list As frmDonorList = OpenList()
        list.txtFilter.Text = "Drx"
        ' The row's Tag holds the DonorID, which is used to check the database afterwards.
        Dim id As Integer = CInt(list.lvDonors.Items(0).Tag)

        ' Without usrRights(1), the click only shows a message and the row stays.
        usrRights(1) = False
        SelectRows(list.lvDonors, "DrxGone")
        list.Button3.PerformClick()
        Assert.Equal("You don't have permission!", list.lblDetails.Text)
        Assert.Single(list.lvDonors.Items)

        usrRights(1) = True
        ' Delete clears the Active flag instead of removing the row, so the donor leaves the
        ' active list but stays in Donors.
        list.Button3.PerformClick()
        Assert.Equal("Donor Deleted", list.lblDetails.Text)
        Assert.Empty(list.lvDonors.Items)
        Assert.False(CBool(Rows("SELECT Active FROM Donors WHERE DonorID = " & id)(0)(0)))

        ' Showing inactive donors turns the button into Restore, which sets Active back.
        list.chkShowActive.Checked = False
        Assert.Equal("Restore", list.Button3.Text)
        SelectRows(list.lvDonors, "DrxGone")
        list.Button3.PerformClick()
        Assert.Equal("Donor Restored", list.lblDetails.Text)
        Assert.True(CBool(Rows("SELECT Active FROM Donors WHERE DonorID = " & id)(0)(0)))
    End Sub

    <Fact>
    Public Sub AddAndDoubleClickOpenDonorDetails()
        AddDonor("Olga", "OdxOpen")
        Dim list As frmDonorList = OpenList()
        list.txtFilter.Text = "Odx"
        ' Button2 opens a blank details form: its DonorID is 0 and it is kept on top. Answering
        ' replies OK to any message box raised meanwhile.
        Answering(DialogResult.OK, Sub() list.Button2.PerformClick())
        Dim details As frmDonorDetails = Child(Of frmDonorDetails)()
        Assert.Equal(0, CInt(details.DonorID))
        Assert.True(details.TopMost)
        details.Dispose()

        SelectRows(list.lvDonors, "OdxOpen")
        ' Double-clicking the selected row opens details for the DonorID in that row's Tag.
        Answering(DialogResult.OK, Sub() Raise(list.lvDonors, "OnDoubleClick", EventArgs.Empty))
        details = Child(Of frmDonorDetails)()
        Assert.Equal(CInt(list.lvDonors.Items(0).Tag), CInt(details.DonorID))
    End Sub

    <Fact>
    Public Sub ExportWritesTheChosenDonorsAndColumnsAsTextCsvAndXml()
        AddDonor("Eva", "ExxAlpha", "Rome")
        ' The comma inside "Oslo, N" shows how each format treats the separator inside a value.
        AddDonor("Eli", "ExxBeta", "Oslo, N")
        AddDonor("Emma", "ExxGamma", "Lima")
        Dim list As frmDonorList = OpenList()
        list.txtFilter.Text = "Exx"
        ' Export with no rows selected only asks for a selection.
        list.Button4.PerformClick()
        Assert.Equal("Select the donors to export", list.lblDetails.Text)
        SelectRows(list.lvDonors, "ExxAlpha", "ExxBeta")
        list.Button4.PerformClick()
        Dim export As frmDonorExport = Child(Of frmDonorExport)()
        Assert.Equal(2, CInt(export.DonorsNo))

        ' Ticked in this order: Last Name, First Name, City, Active; then Active is moved to 1,
        ' which takes that number from Last Name.
        For Each c As Control In export.grbColumns.Controls
            ' Clearing every box first means only the four ticked below are exported.
            If TypeOf c Is CheckBox Then DirectCast(c, CheckBox).Checked = False
        Next
        export.chk3.Checked = True
        export.chk1.Checked = True
        export.chk21.Checked = True
        export.chk30.Checked = True
        Assert.Equal("4", export.cmb30.Text)
        export.cmb30.Text = "1"
        Assert.Equal("-", export.cmb3.Text)

        export.Button4.PerformClick()
        ' In the CSV, text columns and their headers are quoted while Active is not. The columns
        ' follow the order numbers, and the comma inside "Oslo, N" is dropped.
        Assert.Equal("Active,""FirstName"",""City""" & vbCrLf & "True,""Eva"",""Rome""" & vbCrLf & "True,""Eli"",""Oslo N""", export.txtPreview.Text)
        Dim csv As String = Path.Combine(folder, "donors.csv")
        export.txtFile.Text = csv
        ' Button2 writes the same output the preview showed to the path in txtFile.
        export.Button2.PerformClick()
        Assert.Equal("Donors exported succesfully", export.lblDetails.Text)
        Assert.Equal("Active,""FirstName"",""City""" & vbCrLf & "True,""Eva"",""Rome""" & vbCrLf & "True,""Eli"",""Oslo N""", File.ReadAllText(csv))

        ' With a space as the quote character, fields are unquoted; with a tab separator, the
        ' comma in the city is kept; with chkFirstLine off, there is no header row.
        export.cmbSeparator.Text = "TAB"
        export.cmbQuote.Text = " "
        export.chkFirstLine.Checked = False
        export.Button4.PerformClick()
        Dim txt As String = Path.Combine(folder, "donors.txt")
        export.txtFile.Text = txt
        export.Button2.PerformClick()
        Assert.Equal("True" & vbTab & "Eva" & vbTab & "Rome" & vbCrLf & "True" & vbTab & "Eli" & vbTab & "Oslo, N", File.ReadAllText(txt))

        ' XML uses the chosen columns, in their order, as element names and keeps the comma in the
        ' city.
        export.RadioButton2.Checked = True
        export.Button4.PerformClick()
        Dim xml As String = Path.Combine(folder, "donors.xml")
        export.txtFile.Text = xml
        export.Button2.PerformClick()
        Dim ds As New DataSet
        ds.ReadXml(xml)
        Assert.Equal(New String() {"Active", "FirstName", "City"}, ds.Tables(0).Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToArray())
        Assert.Equal("Oslo, N", ds.Tables(0).Rows(1)("City"))

        ' A NULL field keeps its place: the row still has as many fields as the header.
        Db("UPDATE Donors SET City = NULL WHERE LastName = 'ExxBeta'")
        ' Back to text output with the tab settings still in place, Eli's missing city leaves a
        ' trailing tab.
        export.RadioButton1.Checked = True
        export.Button4.PerformClick()
        Assert.Equal("True" & vbTab & "Eva" & vbTab & "Rome" & vbCrLf & "True" & vbTab & "Eli" & vbTab, export.txtPreview.Text)
    End Sub

    ''' <summary>
    ''' Selects the file column whose Tag equals column and the donor field whose text equals field;
    ''' cmdAdd then records the pair in lvRelations.
    ''' </summary>
    Private Shared Sub Map(ByVal import As frmDonorImport, ByVal column As Integer, ByVal field As String)
        For Each item As ListViewItem In import.lvColumnNo.Items
            item.Selected = CInt(item.Tag) = column
        Next
        For Each item As ListViewItem In import.lvColumnName.Items
            item.Selected = item.Text = field
        Next
        import.cmdAdd.PerformClick()
    End Sub

    <Fact>
    Public Sub ImportMapsFileColumnsToDonorsAndSkipsTheOnesThere()
        AddDonor("Ian", "ImxThere")
        Dim list As frmDonorList = OpenList()
        list.Button5.PerformClick()
        Dim import As frmDonorImport = Child(Of frmDonorImport)()
        ' sFile is private, so it is reached by reflection.
        Dim sFile As FieldInfo = GetType(frmDonorImport).GetField("sFile", BindingFlags.NonPublic Or BindingFlags.Instance)

        ' A file read by Browse; changing an option parses it again.
        sFile.SetValue(import, "city;first;last" & vbCrLf & "Rome;Ivo;ImxO'Hara" & vbCrLf & "Oslo;Ian;ImxThere" & vbCrLf & "Lima;Ida;ImxNew;extra")
        ' Choosing separator index 1 parses the text. The last line has a fourth field, so parsing
        ' reports "error!".
        import.cmbSeparator.SelectedIndex = 1
        Assert.Equal("error!", import.lblDetails.Text)
        sFile.SetValue(import, "city;first;last" & vbCrLf & "Rome;Ivo;ImxO'Hara" & vbCrLf & "Oslo;Ian;ImxThere" & vbCrLf & "Lima;Ida;ImxNew")
        ' Toggling chkFirstLine parses again. The header line is taken as names, leaving three
        ' file columns.
        import.chkFirstLine.Checked = False
        import.chkFirstLine.Checked = True
        Assert.Equal(3, import.lvColumnNo.Items.Count)
        ' File columns count from 0: column 1 is the first name, 2 the last name, 0 the city.
        ' lvRelations lists the pairs in the order they were added.
        Map(import, 1, "FirstName")
        Map(import, 2, "LastName")
        Map(import, 0, "City")
        Assert.Equal(New String() {"Column 1-FirstName", "Column 2-LastName", "Column 0-City"}, import.lvRelations.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())

        ' Ian ImxThere is already in Donors, so his line counts as failed and he is not added
        ' twice. Ivo and Ida are added, and the apostrophe in O'Hara reaches the database intact.
        Dim messages As List(Of String) = Answering(DialogResult.OK, Sub() import.Button2.PerformClick())
        Assert.Contains("2 donors added" & vbCrLf & "1 donors failed!", messages.Single())
        Assert.Equal("Rome", Rows("SELECT City FROM Donors WHERE LastName = 'ImxO''Hara'")(0)(0))
        Assert.Equal(1, Rows("SELECT * FROM Donors WHERE LastName = 'ImxThere'").Count)

        ' The same donors again, from an XML file: all are there already.
        Dim xml As String = Path.Combine(folder, "donors.xml")
        ' Each Donor element has children F and L, which become columns 0 and 1. Only Ina is not
        ' in Donors yet.
        File.WriteAllText(xml, "<Donors><Donor><F>Ivo</F><L>ImxO'Hara</L></Donor><Donor><F>Ida</F><L>ImxNew</L></Donor><Donor><F>Ina</F><L>ImxXml</L></Donor></Donors>")
        import.RadioButton2.Checked = True
        import.txtFile.Text = xml
        import.chkSchema.Checked = False
        Map(import, 0, "FirstName")
        Map(import, 1, "LastName")
        messages = Answering(DialogResult.OK, Sub() import.Button2.PerformClick())
        Assert.Contains("1 donors added" & vbCrLf & "2 donors failed!", messages.Single())
        Assert.Equal(1, Rows("SELECT * FROM Donors WHERE LastName = 'ImxO''Hara'").Count)
        ' After OnActivated reloads the list, it shows ImxThere, ImxO'Hara, ImxNew and ImxXml.
        Raise(list, "OnActivated", EventArgs.Empty)
        list.txtFilter.Text = "Imx"
        Assert.Equal(4, list.lvDonors.Items.Count)
    End Sub

    <Fact>
    Public Sub ImportTakesTheLineEndAfterTheLastLineForNoRecord()
        Dim list As frmDonorList = OpenList()
        list.Button5.PerformClick()
        Dim import As frmDonorImport = Child(Of frmDonorImport)()
        ' The text ends with a line break after the last record, and Bob's birth date field is
        ' empty.
        GetType(frmDonorImport).GetField("sFile", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(import, "first;last;born" & vbCrLf & "Ann;ImeA;1990/05/01" & vbCrLf & "Bob;ImeB;" & vbCrLf & "Cy;ImeC;1985/02/03" & vbCrLf)
        import.cmbSeparator.SelectedIndex = 1
        Map(import, 0, "FirstName")
        Map(import, 1, "LastName")
        Map(import, 2, "BirthDate")
        ' Three added and none failed: the final line break yields no fourth record.
        Dim messages As List(Of String) = Answering(DialogResult.OK, Sub() import.Button2.PerformClick())
        Assert.Contains("3 donors added" & vbCrLf & "0 donors failed!", messages.Single())
        Assert.Equal(3, Rows("SELECT * FROM Donors WHERE LastName LIKE 'Ime%'").Count)
        ' A row with no birth date gets today's, as a file with no BirthDate column does.
        Assert.Equal(Format(#5/1/1990#, modOptions.DateFormat), Rows("SELECT BirthDate FROM Donors WHERE LastName = 'ImeA'")(0)(0))
        Assert.Equal(Format(Date.Today, modOptions.DateFormat), Rows("SELECT BirthDate FROM Donors WHERE LastName = 'ImeB'")(0)(0))
    End Sub

    <Fact>
    Public Sub OutlookContactsFromTheNamedFileBecomeDonors()
        ' The environment variable names the contacts file that Button6 reads; its earlier value
        ' is restored in Finally.
        Dim saved As String = Environment.GetEnvironmentVariable("FUNDRAISING_OUTLOOK_CONTACTS")
        Try
            Dim list As frmDonorList = OpenList()
            ' A missing file gives the message yet still opens a frmOutlook child. It is disposed
            ' so that Child finds the next one.
            Environment.SetEnvironmentVariable("FUNDRAISING_OUTLOOK_CONTACTS", Path.Combine(folder, "none.csv"))
            Dim messages As List(Of String) = Answering(DialogResult.OK, Sub() list.Button6.PerformClick())
            Assert.Contains("You need Microsoft Outlook to import donors", messages.Single())
            Child(Of frmOutlook)().Dispose()

            Dim contacts As String = Path.Combine(folder, "contacts.csv")
            ' The quoted city keeps its comma and the blank line yields no contact, so three
            ' contacts are listed; Oda has no city.
            File.WriteAllText(contacts, "FirstName,LastName,Email1Address,HomeAddressCity" & vbCrLf & "Otto,OlxD'Arcy,otto@example.org,""Graz, AT""" & vbCrLf & vbCrLf & "Olaf,OlxBerg,,Linz" & vbCrLf & "Oda,OlxSkip,," & vbCrLf)
            Environment.SetEnvironmentVariable("FUNDRAISING_OUTLOOK_CONTACTS", contacts)
            list.Button6.PerformClick()
            Dim outlook As frmOutlook = Child(Of frmOutlook)()
            Assert.Equal(3, outlook.lv.Items.Count)
            ' Only checked contacts are added, so Oda is skipped and the count is 2.
            outlook.lv.Items(0).Checked = True
            outlook.lv.Items(1).Checked = True
            outlook.Button2.PerformClick()
            Assert.Equal("2 donors added succesfully!", outlook.lblDetails.Text)

            ' Email1Address and HomeAddressCity land in the Email and City columns.
            Dim row As DataRow = Rows("SELECT FirstName, Email, City FROM Donors WHERE LastName = 'OlxD''Arcy'")(0)
            Assert.Equal(New Object() {"Otto", "otto@example.org", "Graz, AT"}, row.ItemArray)
            Raise(list, "OnActivated", EventArgs.Empty)
            list.txtFilter.Text = "Olx"
            ' Sorted by last name, OlxBerg comes before OlxD'Arcy.
            Assert.Equal(New String() {"Olaf OlxBerg", "Otto OlxD'Arcy"}, Shown(list.lvDonors))
        Finally
            Environment.SetEnvironmentVariable("FUNDRAISING_OUTLOOK_CONTACTS", saved)
        End Try
    End Sub
End Class
