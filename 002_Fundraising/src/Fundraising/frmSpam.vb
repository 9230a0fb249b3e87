' Lists donors from a query built out of the form's filter controls, loads a letter template into
' txtMail, and emails or prints that letter to every checked donor. Generate_strSQL turns the
' active flag, type combo, sort combo and filter text into one SELECT, which each change handler
' passes to GetListOfDonorsSpam to refill lvDonors. The send and print buttons copy the template
' for each checked row and run BuildMail on it with the row's Tag. Sending goes through SendMail.
' Printing hands the text to PrintPage through strMailPrint. blnLoading is shared state that keeps
' handlers from reloading while the form sets itself up or shows dialogs.
Option Strict Off
Option Explicit On
Namespace fundraising
Public Class frmSpam
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' True while Load sets the combo boxes, and while sending or printing shows its dialogs. This
	''' stops their change events, and Activated, from reloading the list.
	''' </summary>
	Dim blnLoading As Boolean = False
	''' <summary>
	''' Letter ids filled by GetListOfLettersDrop and read at cbLetters.SelectedIndex, so entry i
	''' must belong to combo item i.
	''' </summary>
	Dim iLetters(10000) As Short
    ''' <summary>
    ''' The letter text for the donor being printed, set before each Print call because PrintPage
    ''' cannot take it as an argument.
    ''' </summary>
    Dim strMailPrint As String

    ''' <summary>
    ''' Runs on each activation, including the first show right after Load, so the lists load a
    ''' second time then. Sending is only enabled when blnMailOk is set.
    ''' </summary>
    Private Sub frmSpam_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If blnMailOk Then
            lblDetails.Text = ""
            Button1.Enabled = True
        Else
            lblDetails.Text = "Mail Server not specified!" & vbNewLine & "Some features are disabled!"
            Button1.Enabled = False
        End If
        If blnLoading = False Then
            GetListOfDonorsSpam(lvDonors, Generate_strSQL, chkEmail.Checked)
            GetListOfLettersDrop(cbLetters, iLetters, 1, -1)
        End If
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex raises the combo change events, and blnLoading keeps them from
    ''' querying, so the lists load exactly once here.
    ''' </summary>
    Private Sub frmSpam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        blnLoading = True
        cmbFilterTitle.SelectedIndex = 0
        cmbFilterTitle.Select()
        cmbOrderBy.SelectedIndex = 0
        cmbOrderBy.Select()
        lblDetails.Text = ""
        GetListOfDonorsSpam(lvDonors, Generate_strSQL, chkEmail.Checked)
        GetListOfLettersDrop(cbLetters, iLetters, 1, -1)
        blnLoading = False
    End Sub

    ''' <summary>
    ''' Builds the donor query from the controls. For example, active checked, type index 3 and sort
    ''' 0 with filter "Smi" gives "... Active = 1 AND dType = 2 AND LastName LIKE 'Smi%' ORDER BY
    ''' LastName".
    ''' </summary>
    Function Generate_strSQL() As String
        Dim strSQL As String = String.Empty
        Dim tmpstr As String = String.Empty
        Dim iType, iOrder, iLength As Integer

        ' CInt(True) is -1 in VB, so negating it gives 1 for a checked box and 0 for an unchecked
        ' one.
        If SeeSpecialDonors = True Then
            strSQL = "SELECT * FROM [Donors] WHERE Active = " & -CInt(chkShowActive.Checked)
        Else
            strSQL = "SELECT * FROM [Donors] WHERE SpecialDonor = 0 AND Active = " & -CInt(chkShowActive.Checked)
        End If
        ' Doubling single quotes keeps a name such as O'Brien from ending the SQL string literal
        ' early.
        Dim strFilter As String = Replace(txtFilter.Text, "'", "''")

        'TYPE
        If cmbFilterTitle.SelectedIndex > 0 Then
            ' Combo index 0 means no type filter, so index n filters on dType n-1.
            iType = cmbFilterTitle.SelectedIndex - 1
            strSQL = strSQL & " AND dType = " & iType
        End If

        'SORT
        Select Case cmbOrderBy.SelectedIndex
            ' Each text column follows the same steps: "?" becomes the SQL one-character wildcard
            ' "_" and "*" becomes "%". A trailing "%" is added only when none is present, so
            ' "Sm*th" stays "Sm%th" while "Smi" becomes the prefix match "Smi%".
            Case 0 'Last Name
                If txtFilter.Text <> "" Then
                    tmpstr = Replace(strFilter, "?", "_")
                    tmpstr = Replace(tmpstr, "*", "%")
                    iOrder = InStr(tmpstr, "%")
                    If iOrder = 0 Then tmpstr = tmpstr & "%"
                    strSQL = strSQL & " AND LastName LIKE '" & tmpstr & "'"
                End If
                strSQL = strSQL & " ORDER BY LastName"
            Case 1 'First Name
                If txtFilter.Text <> "" Then
                    tmpstr = Replace(strFilter, "?", "_")
                    tmpstr = Replace(tmpstr, "*", "%")
                    iOrder = InStr(tmpstr, "%")
                    If iOrder = 0 Then tmpstr = tmpstr & "%"
                    strSQL = strSQL & " AND FirstName LIKE '" & tmpstr & "'"
                End If
                strSQL = strSQL & " ORDER BY FirstName"
            Case 2 'M/F
                If txtFilter.Text <> "" Then
                    ' Only "m" or "f", in either case, adds a condition. Any other filter text
                    ' still sorts by Sex but filters nothing.
                    If txtFilter.Text.ToLower = "m" Then
                        strSQL = strSQL & " AND Sex = " & 0
                    End If
                    If txtFilter.Text.ToLower = "f" Then
                        strSQL = strSQL & " AND Sex = " & 1
                    End If
                End If
                strSQL = strSQL & " ORDER BY Sex"
            Case 3 'Company
                If txtFilter.Text <> "" Then
                    tmpstr = Replace(strFilter, "?", "_")
                    tmpstr = Replace(tmpstr, "*", "%")
                    iOrder = InStr(tmpstr, "%")
                    If iOrder = 0 Then tmpstr = tmpstr & "%"
                    strSQL = strSQL & " AND Company LIKE '" & tmpstr & "'"
                End If
                strSQL = strSQL & " ORDER BY Company"
            Case 4 'Email
                If txtFilter.Text <> "" Then
                    tmpstr = Replace(strFilter, "?", "_")
                    tmpstr = Replace(tmpstr, "*", "%")
                    iOrder = InStr(tmpstr, "%")
                    If iOrder = 0 Then tmpstr = tmpstr & "%"
                    strSQL = strSQL & " AND Email LIKE '" & tmpstr & "'"
                End If
                strSQL = strSQL & " ORDER BY Email"
            Case 5 'PhoneHome
                If txtFilter.Text <> "" Then
                    tmpstr = Replace(strFilter, "?", "_")
                    tmpstr = Replace(tmpstr, "*", "%")
                    iOrder = InStr(tmpstr, "%")
                    If iOrder = 0 Then tmpstr = tmpstr & "%"
                    strSQL = strSQL & " AND PhoneHome LIKE '" & tmpstr & "'"
                End If
                strSQL = strSQL & " ORDER BY PhoneHome"
            Case 6 'PhoneWork
                If txtFilter.Text <> "" Then
                    tmpstr = Replace(strFilter, "?", "_")
                    tmpstr = Replace(tmpstr, "*", "%")
                    iOrder = InStr(tmpstr, "%")
                    If iOrder = 0 Then tmpstr = tmpstr & "%"
                    strSQL = strSQL & " AND PhoneWork LIKE '" & tmpstr & "'"
                End If
                strSQL = strSQL & " ORDER BY PhoneWork"
            Case 7 'PhoneMobile
                If txtFilter.Text <> "" Then
                    tmpstr = Replace(strFilter, "?", "_")
                    tmpstr = Replace(tmpstr, "*", "%")
                    iOrder = InStr(tmpstr, "%")
                    If iOrder = 0 Then tmpstr = tmpstr & "%"
                    strSQL = strSQL & " AND PhoneMobile LIKE '" & tmpstr & "'"
                End If
                strSQL = strSQL & " ORDER BY PhoneMobile"
            Case 8 'Address 1
                If txtFilter.Text <> "" Then
                    tmpstr = Replace(strFilter, "?", "_")
                    tmpstr = Replace(tmpstr, "*", "%")
                    iOrder = InStr(tmpstr, "%")
                    If iOrder = 0 Then tmpstr = tmpstr & "%"
                    strSQL = strSQL & " AND Address1 LIKE '" & tmpstr & "'"
                End If
                strSQL = strSQL & " ORDER BY Address1"
            Case 9 'Address 2
                If txtFilter.Text <> "" Then
                    tmpstr = Replace(strFilter, "?", "_")
                    tmpstr = Replace(tmpstr, "*", "%")
                    iOrder = InStr(tmpstr, "%")
                    If iOrder = 0 Then tmpstr = tmpstr & "%"
                    strSQL = strSQL & " AND Address2 LIKE '" & tmpstr & "'"
                End If
                strSQL = strSQL & " ORDER BY Address2"
            Case 10 'City
                If txtFilter.Text <> "" Then
                    tmpstr = Replace(strFilter, "?", "_")
                    tmpstr = Replace(tmpstr, "*", "%")
                    iOrder = InStr(tmpstr, "%")
                    If iOrder = 0 Then tmpstr = tmpstr & "%"
                    strSQL = strSQL & " AND City LIKE '" & tmpstr & "'"
                End If
                strSQL = strSQL & " ORDER BY City"
            Case 11 'State
                If txtFilter.Text <> "" Then
                    tmpstr = Replace(strFilter, "?", "_")
                    tmpstr = Replace(tmpstr, "*", "%")
                    iOrder = InStr(tmpstr, "%")
                    If iOrder = 0 Then tmpstr = tmpstr & "%"
                    strSQL = strSQL & " AND State LIKE '" & tmpstr & "'"
                End If
                strSQL = strSQL & " ORDER BY State"
            Case 12 'Zip
                If txtFilter.Text <> "" Then
                    tmpstr = Replace(strFilter, "?", "_")
                    tmpstr = Replace(tmpstr, "*", "%")
                    iOrder = InStr(tmpstr, "%")
                    If iOrder = 0 Then tmpstr = tmpstr & "%"
                    strSQL = strSQL & " AND Zip LIKE '" & tmpstr & "'"
                End If
                strSQL = strSQL & " ORDER BY Zip"
            Case 13 'Country
                If txtFilter.Text <> "" Then
                    tmpstr = Replace(strFilter, "?", "_")
                    tmpstr = Replace(tmpstr, "*", "%")
                    iOrder = InStr(tmpstr, "%")
                    If iOrder = 0 Then tmpstr = tmpstr & "%"
                    strSQL = strSQL & " AND Country LIKE '" & tmpstr & "'"
                End If
                strSQL = strSQL & " ORDER BY Country"
        End Select

        ' An order index outside 0 to 13 adds neither a filter nor an ORDER BY clause.
        Return strSQL

    End Function

    ''' <summary>
    ''' Besides reloading, the button caption follows the active checkbox.
    ''' </summary>
    Private Sub chkShowActive_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowActive.CheckedChanged
        If blnLoading = False Then
            GetListOfDonorsSpam(lvDonors, Generate_strSQL, chkEmail.Checked)
            chkShowActive.Focus()
            If chkShowActive.Checked = True Then
                Button3.Text = "Delete"
            Else
                Button3.Text = "Restore"
            End If
        End If
    End Sub

    Private Sub txtFilter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
        If blnLoading = False Then
            GetListOfDonorsSpam(lvDonors, Generate_strSQL, chkEmail.Checked)
            txtFilter.Focus()
            ' Moves the caret to the end so typing continues after the list refresh.
            txtFilter.Select(txtFilter.Text.Length, 0)
        End If
    End Sub

    Private Sub cmbFilterTitle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFilterTitle.SelectedIndexChanged
        If blnLoading = False Then
            GetListOfDonorsSpam(lvDonors, Generate_strSQL, chkEmail.Checked)
            cmbFilterTitle.Focus()
        End If
    End Sub

    Private Sub cmbOrderBy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrderBy.SelectedIndexChanged
        ' Saves the caller's flag and restores it after the label update, so a change made during
        ' Load still skips the reload.
        Dim blnTMP As Boolean = blnLoading
        blnLoading = True
        Select Case cmbOrderBy.SelectedIndex
            Case 0 : lblSort.Text = "Last Name"
            Case 1 : lblSort.Text = "First Name"
            Case 2 : lblSort.Text = "M/F"
            Case 3 : lblSort.Text = "Company"
            Case 4 : lblSort.Text = "Email"
            Case 5 : lblSort.Text = "Phone Home"
            Case 6 : lblSort.Text = "Phone Work"
            Case 7 : lblSort.Text = "Phone Mobile"
            Case 8 : lblSort.Text = "Address 1"
            Case 9 : lblSort.Text = "Address 2"
            Case 10 : lblSort.Text = "City"
            Case 11 : lblSort.Text = "State"
            Case 12 : lblSort.Text = "Zip"
            ' Any index not listed, including -1, shows "Country".
            Case Else : lblSort.Text = "Country"
        End Select
        blnLoading = blnTMP
        If blnLoading = False Then
            GetListOfDonorsSpam(lvDonors, Generate_strSQL, chkEmail.Checked)
            cmbOrderBy.Focus()
        End If
    End Sub

    Private Sub chkEmail_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEmail.CheckedChanged
        ' This handler does not check blnLoading, so it reloads even during Load or while sending.
        GetListOfDonorsSpam(lvDonors, Generate_strSQL, chkEmail.Checked)
    End Sub

    Private Sub cbLetters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLetters.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        ' A "-" entry leaves txtMail and the details label unchanged.
        If cbLetters.Text <> "-" Then
            ' Passes the id matching the selected item along with txtMail.Text, and shows an error
            ' when GetLetterInfoText returns False.
            If GetLetterInfoText(iLetters(cbLetters.SelectedIndex), txtMail.Text) Then
                lblDetails.Text = ""
            Else : lblDetails.Text = "Error getting letter from database"
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Checks every donor row and ignores the button's Delete or Restore caption.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim iFind As Short
        For iFind = 0 To lvDonors.Items.Count - 1
            lvDonors.Items(iFind).Checked = True
        Next
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim iFind As Short
        For iFind = 0 To lvDonors.Items.Count - 1
            lvDonors.Items(iFind).Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Sends the template to each checked donor that has an email address, counting the successes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim strTMP As String = String.Empty
        Dim iTmp As Short = 0
        blnLoading = True
        If lvDonors.Items.Count > 0 Then
            Dim item As ListViewItem
            For Each item In lvDonors.Items
                If item.Checked = True Then
                    strTMP = txtMail.Text
                    ' Each donor gets a fresh copy of the template, because BuildMail is given
                    ' strTMP for that row.
                    BuildMail(strTMP, item.Tag, 0, 0, 0)
                    ' Sub-item 6 holds the address, and rows with an empty one are skipped without
                    ' being counted. Sub-items 1 and 2 are joined with a space to form the
                    ' recipient name.
                    If item.SubItems(6).Text <> "" Then
                        If SendMail("", item.SubItems(1).Text & " " & item.SubItems(2).Text, item.SubItems(6).Text, strTMP) Then
                            iTmp += 1
                        Else
                            ' The first failed send stops the loop, so later rows are not tried
                            ' and no sent count is shown.
                            GoTo MessNotSent
                        End If
                    End If
                End If
            Next
        End If
        ' Wording depends on the count: 0 gives "No Emails Sent!", 1 gives "1 Email Sent!", 3
        ' gives "3 Emails Sent!".
        If iTmp = 0 Then
            MsgBox("No Emails Sent!", , )
        ElseIf iTmp = 1 Then
            MsgBox("1 Email Sent!", , )
        Else
            MsgBox(iTmp & " Emails Sent!", , )
        End If
        blnLoading = False
        Exit Sub
MessNotSent:
        MsgBox("Mail Not Sent!", , )
        ' Resets the cursor after a failed send.
        Me.Cursor = Cursors.Arrow
        blnLoading = False
    End Sub

    ''' <summary>
    ''' Returns True when Send reports "OK". Any exception returns False and resets the cursor.
    ''' </summary>
    Function SendMail(ByVal txtSubject As String, ByVal txtTo As String, ByVal txtToEmail As String, ByVal txtBody As String) As Boolean
        ' Kept outside the Try so the Catch can dispose a client that was created before the
        ' failure.
        Dim mySMTP As clsSMTP = Nothing
        Try
            Dim bRetVal As Boolean
            Dim strReturn As String
            Me.Cursor = Cursors.WaitCursor
            mySMTP = New clsSMTP
            mySMTP.SenderName = optSenderName
            mySMTP.Sender = optSenderEmail
            ' An empty display name and an empty subject are handled separately. The subject falls
            ' back to "No Subject", which is what Button1 always gets since it passes "".
            If txtTo = "" Then
                mySMTP.RecipientName = ""
            Else : mySMTP.RecipientName = txtTo
            End If
            Dim ex As New Exception
            mySMTP.Recipient = txtToEmail
            mySMTP.Server = optMailServer
            ' The port is fixed at 25, and the server and sender come from optMailServer and the
            ' opt sender values.
            mySMTP.Port = 25
            If txtSubject = "" Then
                mySMTP.Subject = "No Subject"
            Else : mySMTP.Subject = txtSubject
            End If
            mySMTP.Body = txtBody
            strReturn = mySMTP.Send()
            mySMTP.Dispose()
            mySMTP = Nothing
            Me.Cursor = Cursors.Arrow
            ' Any reply from Send other than exactly "OK" counts as a failure.
            Return strReturn = "OK"
        Catch ex As Exception
            If Not mySMTP Is Nothing Then mySMTP.Dispose()
            Me.Cursor = Cursors.Arrow
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shows the print dialog once, then prints one document per checked donor with the settings
    ''' chosen there.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        blnLoading = True
        Try
            If PrintDialog1.ShowDialog = DialogResult.OK Then
                If lvDonors.Items.Count > 0 Then
                    Dim item As ListViewItem
                    For Each item In lvDonors.Items
                        If item.Checked = True Then
                            ' Fills the field before Print, because the PrintPage handler reads
                            ' strMailPrint while Print runs.
                            strMailPrint = txtMail.Text
                            BuildMail(strMailPrint, item.Tag, 0, 0, 0)
                            ' Print raises PrintPage repeatedly until HasMorePages is False, then
                            ' moves on to the next donor.
                            PrintDocument1.Print()
                        End If
                    Next
                End If
            End If
        Finally
            blnLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Prints one page of strMailPrint as plain text. nPrintStart is Static, so it keeps the
    ''' character offset from one page to the next within the same document.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' get text to print 
        Static nPrintStart As Integer

        ' The HTML editor control turns the letter's markup into plain text through InnerHtml and
        ' InnerText.
        Dim oHTML As New Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl()
        oHTML.InnerHtml = strMailPrint

        Dim sPrintText As String = oHTML.InnerText
        oHTML.Dispose()
        ' get font to use
        Dim myfont As New Font("Verdana", 14)
        ' two temporaries
        Dim height As Integer
        Dim temp As Integer
        ' and values we need
        Dim printerHeight As Integer
        Dim printerWidth As Integer
        Dim left As Integer
        Dim top As Integer
        With PrintDocument1.DefaultPageSettings
            ' PaperSize and Margins use hundredths of an inch. For example, 1100 tall with 100
            ' margins top and bottom leaves 900 printable.
            printerHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom
            printerWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            left = .Margins.Left
            top = .Margins.Top
        End With

        ' if landscape is true reverse both height and width 
        If PrintDocument1.DefaultPageSettings.Landscape Then
            ' Swaps the dimensions so the printable area follows the page orientation.
            temp = printerHeight
            printerHeight = printerWidth
            printerWidth = temp
        End If
        ' determine how many lines can be printed per page 
        ' based on the height of the font
        Dim nNumLines As Integer = CType(printerHeight / myfont.Height, Integer)
        ' The MeasureString call below overwrites nNumLines with the number of characters that fit
        ' and height with the lines filled. With LineLimit, only whole lines count.
        Dim layoutRectangle As New RectangleF(left, top, printerWidth, printerHeight)

        ' just hooey to get StringFormat with flags for MeasureString 
        Dim fmtDummy As New StringFormat(StringFormatFlags.LineLimit)

        ' determine how many lines can be printed 
        e.Graphics.MeasureString(Mid(sPrintText, nPrintStart + 1), myfont, New SizeF(printerWidth, printerHeight), fmtDummy, nNumLines, height)

        ' print it
        e.Graphics.DrawString _
            (Mid(sPrintText, nPrintStart + 1), _
            myfont, _
            Brushes.Black, _
            layoutRectangle, _
            fmtDummy)
        myfont.Dispose()
        fmtDummy.Dispose()

        ' increase next character to print to one past what we printed 
        nPrintStart += nNumLines

        ' see if there is more to print and notify the print controller  
        If (nPrintStart < CInt(sPrintText.Length)) Then
            ' Advancing nPrintStart by the characters that fit makes the next page start with the
            ' first character not yet drawn. Mid is 1-based, hence the +1 used above.
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' Resets the offset so the next donor's document starts at its first character.
            nPrintStart = 0
        End If

    End Sub
End Class
End Namespace
