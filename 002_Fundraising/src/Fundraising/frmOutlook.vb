' Loads the contacts in Outlook's default Contacts folder into the list view and lets the user add
' the checked ones as donors. Loading the form runs get_contacts_outlook, and Button3 runs it
' again. Each load clears the list and fills one row per contact, with the fields as sub-items.
' Button2 reads the checked rows back by sub-item index and packs each into a 40-slot array for
' InsertDonor. It then reports how many were added.
Namespace fundraising
Public Class frmOutlook
    Inherits System.Windows.Forms.Form

    Private Sub frmOutlook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error raised during loading, including failure to create the Outlook application
        ' object, jumps to L0 and shows the import message.
        On Error GoTo L0
        ' Showing the form first lets the list and progress bar be seen while the contacts are
        ' read.
        Me.Show()
        get_contacts_outlook()
        Exit Sub
L0:
        MsgBox("You need Microsoft Outlook to import donors", MsgBoxStyle.Critical, "Import Error!")
    End Sub

    ''' <summary>
    ''' Clearing the list before filling it means repeated calls replace the rows rather than append
    ''' to them.
    ''' </summary>
    Sub get_contacts_outlook()
        Dim olApp As New Microsoft.Office.Interop.Outlook.ApplicationClass
        Dim olNS As Microsoft.Office.Interop.Outlook.NameSpace
        Dim olFolder As Microsoft.Office.Interop.Outlook.MAPIFolder
        Dim olItem As Microsoft.Office.Interop.Outlook.ContactItem
        Dim olItems As Microsoft.Office.Interop.Outlook.Items
        Dim itm As ListViewItem
        Dim i As Short

        ' The DoEvents calls between the COM steps let the form handle paint and input messages
        ' while Outlook responds.
        Application.DoEvents()

        'Use the MAPI namespace
        olNS = olApp.GetNamespace("MAPI")
        Application.DoEvents()
        'Point to the contacts folder
        olFolder = olNS.GetDefaultFolder(Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderContacts)
        Application.DoEvents()
        'Get all items from the folder
        olItems = olFolder.Items
        Application.DoEvents()

        Application.DoEvents()
        lv.Items.Clear()

        ' BeginUpdate holds off list redraws until EndUpdate, so rows are added without repainting
        ' each one.
        lv.BeginUpdate()
        i = 0

        olItem = olItems.GetFirst()
        Application.DoEvents()

        'Setup progress bar
        pb.Maximum = olItems.Count + 1
        pb.Minimum = 0
        pb.Value = 0
        pb.Visible = True

        While Not (olItem Is Nothing)
            i += 1
            ' The row's own text is empty, so contact fields start at sub-item index 1, the
            ' indexes Button2_Click reads back.
            itm = lv.Items.Add("")
            itm.SubItems.Add(olItem.FirstName)
            itm.SubItems.Add(olItem.MiddleName)
            itm.SubItems.Add(olItem.LastName)
            itm.SubItems.Add(olItem.Email1Address)
            itm.SubItems.Add(olItem.PrimaryTelephoneNumber)
            itm.SubItems.Add(olItem.HomeTelephoneNumber)
            itm.SubItems.Add(olItem.HomeAddress)
            itm.SubItems.Add(olItem.MailingAddress)
            itm.SubItems.Add(olItem.HomeAddressCity)
            itm.SubItems.Add(olItem.HomeAddressState)
            itm.SubItems.Add(olItem.HomeAddressPostalCode)
            itm.SubItems.Add(olItem.HomeAddressCountry)

            pb.Value = i
            olItem = olItems.GetNext()
        End While

        pb.Visible = False
        lv.EndUpdate()
        olApp = Nothing
        olItems = Nothing
        olItem = Nothing

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Me.Cursor = Cursors.WaitCursor
        ' count tallies successful inserts, and good turns False at the first failed insert and
        ' stays False.
        Dim count As Short = 0
        Dim good As Boolean = True

        For counter As Short = 0 To (lv.Items.Count - 1)
            If lv.Items.Item(counter).Checked Then
                Dim donor() As Object

                ' ReDim with 39 gives 40 slots, indexes 0 to 39, which InsertDonor receives by
                ' position.
                ReDim donor(39)
                ' InsertDonor doubles single quotes itself, so the names go as they are shown.
                donor(0) = lv.Items.Item(counter).SubItems(1).Text
                donor(1) = lv.Items.Item(counter).SubItems(2).Text
                donor(2) = lv.Items.Item(counter).SubItems(3).Text
                donor(3) = 0
                donor(4) = 0 '.o1
                donor(5) = 0 '.o2
                donor(6) = Format(Today, DateFormat) 'datelastdate
                donor(7) = 0
                donor(8) = "" 'pledged monthly date
                donor(9) = ""  'pledged monthly amount
                donor(10) = "" 'totalpledged
                ' Slots take columns out of display order: 11 and 12 get the primary and home
                ' phone numbers, 14 the email address, 15 and 16 the home and mailing addresses,
                ' and 18 to 21 the city, state, postal code and country.
                donor(11) = lv.Items.Item(counter).SubItems(5).Text
                donor(12) = lv.Items.Item(counter).SubItems(6).Text
                donor(13) = ""
                donor(14) = lv.Items.Item(counter).SubItems(4).Text
                donor(15) = lv.Items.Item(counter).SubItems(7).Text
                donor(16) = lv.Items.Item(counter).SubItems(8).Text
                donor(17) = 0
                donor(18) = lv.Items.Item(counter).SubItems(9).Text
                donor(19) = lv.Items.Item(counter).SubItems(10).Text
                donor(20) = lv.Items.Item(counter).SubItems(11).Text
                donor(21) = lv.Items.Item(counter).SubItems(12).Text
                donor(22) = Format(Date.Now, DateFormat)
                donor(23) = optUserID
                donor(24) = Format(Date.Now, DateFormat)
                donor(25) = optUserID
                donor(26) = ""
                donor(27) = 1
                donor(28) = ""
                donor(29) = 0
                donor(30) = 0
                donor(31) = 0
                donor(32) = 0
                donor(33) = 0
                donor(34) = ""
                donor(35) = ""
                donor(36) = ""
                donor(37) = ""
                donor(38) = ""
                donor(39) = ""
                Dim succes As Boolean = InsertDonor(donor)
                If succes Then
                    count += 1
                Else
                    good = False
                End If
            End If
        Next counter
        ' If any insert fails, the label shows only "Insert Error!", though the successful rows
        ' were still added. If no rows were checked, count is 0 and the label is cleared.
        If good = True Then
            If count = 0 Then
                lblDetails.Text = ""
            Else
                lblDetails.Text = CStr(count) & " donors added succesfully!"
            End If
        Else
            lblDetails.Text = "Insert Error!"
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Reloading clears the rows, so any checks made so far are lost.
        get_contacts_outlook()
    End Sub
End Class
End Namespace
