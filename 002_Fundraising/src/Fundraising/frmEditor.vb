Option Explicit On 

Imports System.IO
Imports System.Reflection
Imports Microsoft.ConsultingServices

Namespace fundraising
Partial Public Class frmEditor
    ''' <summary>
    ''' Holds the form's state: 1 means no letter is loaded, so the form is ready to add a new one.
    ''' Any other value (the code uses 2) means a letter chosen in lvLetters is open for update or
    ''' delete. SetMode is the only place it is assigned.
    ''' </summary>
    Dim mode As Short
    ''' <summary>
    ''' Taken from the Tag of the selected lvLetters item, and then used by the update and delete
    ''' handlers. The filter handlers set it to -1. SetMode(1) does not reset it.
    ''' </summary>
    Dim LetterID As Short

    Private workingDirectory As String = String.Empty

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    '' Background
    Private Sub bBackground_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bBackground.Click
        Dim color As System.Drawing.Color
        Dim dialog As New ColorDialog

        ' The colour is applied only when the dialog returns OK. The dialog is disposed and focus
        ' returns to the editor on either outcome.
        If dialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            color = dialog.Color
            htmlEditorControl.BodyBackColor = color
        End If
        dialog.Dispose()

        htmlEditorControl.Focus()
    End Sub

    ''Foreground/Text Color
    Private Sub bForeground_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bForeground.Click
        Dim color As System.Drawing.Color
        Dim dialog As New ColorDialog

        ' Same pattern as the background handler, but this sets the body's text colour.
        If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            color = dialog.Color
            htmlEditorControl.BodyForeColor = color
        End If
        dialog.Dispose()

        htmlEditorControl.Focus()
    End Sub

    ''Edit Html
    Private Sub bEditHTML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bEditHTML.Click
        htmlEditorControl.HtmlContentsEdit()
        htmlEditorControl.Focus()
    End Sub

    ''ViewHtml
    Private Sub bViewHtml_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bViewHtml.Click
        htmlEditorControl.HtmlContentsView()
        htmlEditorControl.Focus()
    End Sub

    '' Stylesheet
    Private Sub bStyle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bStyle.Click
        ' A runtime error anywhere below jumps to L0, which shows only a generic message. In that
        ' case focus is not returned to the editor.
        On Error GoTo L0

        ' The path is the application base directory with the file name appended directly, then
        ' normalised by GetFullPath. If the file is missing, the user only gets a warning and
        ' nothing is linked.
        Dim styleSheetFile As String = System.IO.Path.GetFullPath(System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "default.css")

        If System.IO.File.Exists(styleSheetFile) Then
            htmlEditorControl.LinkStyleSheet(styleSheetFile)
            MessageBox.Show(Me, styleSheetFile, "Style Sheet Linked", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(Me, styleSheetFile, "Style Sheet Not Found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        htmlEditorControl.Focus()

        Exit Sub
L0:
        MsgBox("error!")
    End Sub

    '' ScriptBlock
    Private Sub bScript_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bScript.Click
        ' Link to default JavaScript Source block file
        Dim scriptFile As String = System.IO.Path.GetFullPath(System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "default.js")
        ' Unlike the stylesheet handler, this one has no On Error, so an exception from these
        ' calls leaves the handler unhandled.
        If System.IO.File.Exists(scriptFile) Then
            htmlEditorControl.LinkScriptSource(scriptFile)
            MessageBox.Show(Me, scriptFile, "Script Source Linked", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(Me, scriptFile, "Script Source Not Found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        htmlEditorControl.Focus()
    End Sub

    '' get's text from a resource file.
    Private Function GetResourceText(ByVal filename As String) As String
        ' Builds the manifest resource name from the form type's namespace plus the file name: for
        ' namespace N and "a.htm" it reads "N.a.htm". If no such resource exists, the stream is
        ' Nothing and the StreamReader constructor throws ArgumentNullException.
        Dim ret As String = String.Empty
        Dim asm As [Assembly] = [Assembly].GetExecutingAssembly()
        Dim resname As String = Me.GetType().Namespace + "." + filename
        Dim s As Stream = asm.GetManifestResourceStream(resname)
        Dim sr As StreamReader = New StreamReader(s)
        ret = sr.ReadToEnd()
        sr.Close()
        s.Close()
        Return ret
    End Function

    '' set heading
    Private Sub bHeading_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bHeading.Click
        Dim heading As HtmlEditor.HtmlHeadingType
        ' SelectedIndex is -1 when nothing is selected, which gives 0, so no heading is inserted.
        ' The first list entry gives level 1.
        Dim headingLevel As Integer = (listHeadings.SelectedIndex + 1)
        If headingLevel > 0 Then
            ' The integer is converted straight to the enum, so the order of listHeadings must
            ' match the enum's values starting at 1.
            heading = headingLevel
            htmlEditorControl.InsertHeading(heading)
        End If
        htmlEditorControl.Focus()
    End Sub

    '' Formatted
    Private Sub bFormatted_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bFormatted.Click
        htmlEditorControl.InsertFormattedBlock()
    End Sub

    ''Normal
    Private Sub bNormal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bNormal.Click
        htmlEditorControl.InsertNormalBlock()
    End Sub

    '' InsertHtml
    Private Sub bInsertHtml_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bInsertHtml.Click
        htmlEditorControl.InsertHtmlPrompt()
        htmlEditorControl.Focus()
    End Sub

    '' InsertText
    Private Sub bPaste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bPaste.Click
        htmlEditorControl.InsertTextPrompt()
        htmlEditorControl.Focus()
    End Sub

    Private Sub htmlEditorControl_HtmlNavigation(ByVal sender As Object, ByVal e As Microsoft.ConsultingServices.HtmlEditor.HtmlNavigationEventArgs) Handles htmlEditorControl.HtmlNavigation
        ' Explicitly lets every navigation inside the editor go ahead.
        e.Cancel = False
    End Sub

    Private Sub lvVarTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvVarTypes.SelectedIndexChanged
        ' Rebuilds the placeholder list each time the category selection changes. Each item's Text
        ' is the label shown to the user, and its Tag is the %-token that a double-click inserts.
        Dim lviadd As ListViewItem
        lvVarValues.Items.Clear()
        If lvVarTypes.SelectedItems.Count > 0 Then
            ' Cases are chosen by item position, not by text. The order of lvVarTypes items must
            ' therefore match these case numbers. With no selection, the list simply stays empty.
            Select Case lvVarTypes.SelectedItems(0).Index
                Case 0 ' Donors
                    lviadd = lvVarValues.Items.Add("First Name")
                    lviadd.Tag = "%DonorFirstName"
                    lviadd = lvVarValues.Items.Add("Middle Initial")
                    lviadd.Tag = "%DonorMiddleInital"
                    lviadd = lvVarValues.Items.Add("Last Name")
                    lviadd.Tag = "%DonorLastName"
                    lviadd = lvVarValues.Items.Add("Nickname")
                    lviadd.Tag = "%DonorNickname"
                    lviadd = lvVarValues.Items.Add("Title")
                    lviadd.Tag = "%DonorTitle"
                    lviadd = lvVarValues.Items.Add("Type")
                    lviadd.Tag = "%DonorType"
                    lviadd = lvVarValues.Items.Add("Job Title")
                    lviadd.Tag = "%DonorJobTitle"
                    lviadd = lvVarValues.Items.Add("Comapany")
                    lviadd.Tag = "%DonorCompany"
                    lviadd = lvVarValues.Items.Add("Email")
                    lviadd.Tag = "%DonorEmail"
                    lviadd = lvVarValues.Items.Add("Other Info")
                    lviadd.Tag = "%DonorOtherInfo"
                    lviadd = lvVarValues.Items.Add("Hebrew First Name")
                    lviadd.Tag = "%DonorHebrewFirstName"
                    lviadd = lvVarValues.Items.Add("Hebrew Middle Initial")
                    lviadd.Tag = "%DonorHebrewMiddleInital"
                    lviadd = lvVarValues.Items.Add("Hebrew Last Name")
                    lviadd.Tag = "%DonorHebrewLastName"
                    lviadd = lvVarValues.Items.Add("Hebrew Nickname")
                    lviadd.Tag = "%DonorHebrewNickname"
                Case 1 ' Campaigns
                    lviadd = lvVarValues.Items.Add("Name")
                    lviadd.Tag = "%CampaignName"
                    lviadd = lvVarValues.Items.Add("Details")
                    lviadd.Tag = "%CampaignDetails"
                    lviadd = lvVarValues.Items.Add("Aditional Text")
                    lviadd.Tag = "%CampaignAditionalText"
                Case 2 'Donations
                    lviadd = lvVarValues.Items.Add("Value")
                    lviadd.Tag = "%DonationValue"
                    lviadd = lvVarValues.Items.Add("Currency")
                    lviadd.Tag = "%DonationCurrency"
                    lviadd = lvVarValues.Items.Add("Date")
                    lviadd.Tag = "%DonationDate"
                    lviadd = lvVarValues.Items.Add("Added By")
                    lviadd.Tag = "%DonationAddedBy"
                Case 3 'Pledges
                    lviadd = lvVarValues.Items.Add("Value")
                    lviadd.Tag = "%PledgeValue"
                    lviadd = lvVarValues.Items.Add("Currency")
                    lviadd.Tag = "%PledgeCurrency"
                    lviadd = lvVarValues.Items.Add("Date")
                    lviadd.Tag = "%PledgeDate"
                    lviadd = lvVarValues.Items.Add("Status")
                    lviadd.Tag = "%PledgeStatus"
                ' This case is reachable only when Load has appended the Journal category; that
                ' entry must end up at position 4.
                Case 4
                    lviadd = lvVarValues.Items.Add("Page Type")
                    lviadd.Tag = "%JournalPageType"
                    lviadd = lvVarValues.Items.Add("Value")
                    lviadd.Tag = "%JournalValue"
                    lviadd = lvVarValues.Items.Add("Currency")
                    lviadd.Tag = "%JournalCurrency"
                    lviadd = lvVarValues.Items.Add("Date")
                    lviadd.Tag = "%JournalDate"
                    lviadd = lvVarValues.Items.Add("Other Info")
                    lviadd.Tag = "%JournalOtherInfo"
            End Select
        End If
    End Sub

    Private Sub lvVarValues_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvVarValues.DoubleClick
        If lvVarValues.SelectedItems.Count > 0 Then
            ' Replaces the editor's current selection with the token, for example
            ' "%DonationValue". Nothing happens when no item is selected.
            htmlEditorControl.SelectedText = CStr(lvVarValues.SelectedItems(0).Tag)
        End If
    End Sub

    Private Sub frmEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' optJournal is tested as a Boolean. The journal entries are appended at the end, so they
        ' take the highest index in each list.
        If optJournal Then
            cmbType.Items.Add("Journal Page")
            cmbFilterType.Items.Add("Journal Page")
            lvVarTypes.Items.Add("Journal")
        End If
        ' Setting the index and clearing the filter text can fire the filter handlers, which also
        ' call SetMode(1). The final SetMode(1) makes sure the form starts in mode 1 either way.
        cmbFilterType.SelectedIndex = 0
        cmbFilterType.Select()
        txtFilterName.Text = ""
        SetMode(1)
    End Sub

    ''' <summary>
    ''' Builds the query for lvLetters from the two filter controls. Filter index 0 means all types,
    ''' and index n maps to Type n-1, which lines up with the cmbType index that the add handler
    ''' stores. In the name filter, ? becomes _ and * becomes %.
    ''' </summary>
    Public Function Generate_strSQL() As String
        Dim strSQL As String
        Dim strTmpFilterName As String
        Dim strFilterName As String
        strSQL = "SELECT LetterID, Name, Type, Description FROM [Letters]"
        strTmpFilterName = ""

        ' Single quotes are doubled so the text fits inside the quoted LIKE literal, for example
        ' O'Neil becomes O''Neil.
        strFilterName = Replace(txtFilterName.Text, "'", "''")
        If cmbFilterType.SelectedIndex > 0 Then
            strSQL = strSQL + " WHERE Type = " + CStr(cmbFilterType.SelectedIndex - 1)
            If strFilterName <> "" Then
                strTmpFilterName = Replace(strFilterName, "?", "_")
                strTmpFilterName = Replace(strTmpFilterName, "*", "%")
                ' InStr returns 0 when no % is present. Any % typed by the user, or produced from
                ' *, turns off the automatic wildcard.
                If InStr(strTmpFilterName, "%") = 0 Then
                    ' With a type chosen, "Ann" matches anywhere in the name ('%Ann%'). With
                    ' filter index 2 and "Ann*", the query ends "WHERE Type = 1 AND Name LIKE
                    ' 'Ann%'".
                    strTmpFilterName = "%" + strTmpFilterName + "%"
                End If
                strSQL = strSQL + " AND Name LIKE '" + strTmpFilterName + "'"
            End If
        Else
            If strFilterName <> "" Then
                strTmpFilterName = Replace(strFilterName, "?", "_")
                strTmpFilterName = Replace(strTmpFilterName, "*", "%")
                If InStr(strTmpFilterName, "%") = 0 Then
                    ' With no type chosen, only a trailing wildcard is added, so "Ann" becomes
                    ' 'Ann%' and matches names that begin with it.
                    strTmpFilterName = strTmpFilterName + "%"
                End If
                strSQL = strSQL + " WHERE Name LIKE '" + strTmpFilterName + "'"
            End If
        End If

        Return strSQL
    End Function

    ''' <summary>
    ''' Mode 1 clears the editor fields and reloads the list with -1 as the third argument. It
    ''' enables Button2 (add) and disables Button3 and Button4, the buttons whose handlers update
    ''' and delete using LetterID. Any other mode leaves the fields and the list untouched and
    ''' reverses which buttons are enabled.
    ''' </summary>
    Public Sub SetMode(ByVal intMode As Short)
        mode = intMode
        If mode = 1 Then
            ClearAll()
            GetListOfLetters(lvLetters, Generate_strSQL, -1)
            Me.Button2.Enabled = True
            Me.Button4.Enabled = False
            Me.Button3.Enabled = False
        Else
            Me.Button2.Enabled = False
            Me.Button4.Enabled = True
            Me.Button3.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Setting cmbType.SelectedIndex to 0 requires the combo to contain at least one item. It also
    ''' blanks lblDetails, which is why callers set their status text after calling SetMode(1).
    ''' </summary>
    Private Sub ClearAll()
        Me.lblDetails.Text = ""
        Me.txtName.Text = ""
        Me.cmbType.SelectedIndex = 0
        Me.txtDescription.Text = ""
        Me.htmlEditorControl.InnerHtml = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        If Me.txtName.Text = "" Then
            Me.lblDetails.Text = "Name error!"
        Else
            ' A VB array declared with bound 3 has four slots, filled with name, type index,
            ' description and full document HTML.
            Dim Letter(3) As Object
            Letter(0) = Me.txtName.Text
            Letter(1) = Me.cmbType.SelectedIndex
            Letter(2) = Me.txtDescription.Text
            Letter(3) = Me.htmlEditorControl.DocumentHtml
            If InsertLetter(Letter) Then
                ' SetMode(1) runs before the message is set, because ClearAll would otherwise wipe
                ' the "Letter Added" text.
                Me.SetMode(1)
                Me.lblDetails.Text = "Letter Added"
            Else
                Me.lblDetails.Text = "Add Error!"
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Cursors.WaitCursor
        If Me.txtName.Text = "" Then
            Me.lblDetails.Text = "Name error!"
        Else
            ' On success, the list is reloaded with the current LetterID as the third argument.
            ' SetMode(2) then keeps the edited fields on screen without reloading again.
            If UpdateLetter(Me.LetterID, Me.txtName.Text, Me.cmbType.SelectedIndex, Me.txtDescription.Text, Me.htmlEditorControl.DocumentHtml) Then
                GetListOfLetters(Me.lvLetters, Generate_strSQL, Me.LetterID)
                Me.SetMode(2)
                Me.lblDetails.Text = "Letter Updated"
            Else
                Me.lblDetails.Text = "Update Error!"
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Cursor = Cursors.WaitCursor
        ' Deletes the letter last chosen in lvLetters. This button is enabled only in mode 2,
        ' after a letter has been selected.
        If DeleteLetter(Me.LetterID) Then
            Me.SetMode(1)
            Me.lblDetails.Text = "Letter Deleted"
        Else
            Me.lblDetails.Text = "Delete Error"
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Drops whatever is in the fields and returns to an empty form with a freshly loaded list.
        Me.SetMode(1)
    End Sub

    Private Sub lvLetters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvLetters.SelectedIndexChanged
        If Me.lvLetters.SelectedItems.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' CShort only accepts -32768 to 32767; a larger Tag value throws OverflowException
            ' here.
            Me.LetterID = CShort(Me.lvLetters.SelectedItems(0).Tag)
            ' The controls themselves are passed in to be filled. If the call fails, the form
            ' falls back to mode 1 with cleared fields.
            If GetLetterInfo(Me.LetterID, Me.txtName, Me.cmbType, Me.txtDescription, Me.htmlEditorControl) Then
                Me.lblDetails.Text = ""
                Me.SetMode(2)
            Else
                Me.SetMode(1)
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub txtFilterName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilterName.TextChanged
        ' Every keystroke discards the current letter and reloads the list through
        ' Generate_strSQL. Focus and the caret are then put back at the end of the text so typing
        ' can continue.
        Me.LetterID = -1
        Me.SetMode(1)
        Me.txtFilterName.Focus()
        Me.txtFilterName.Select(Me.txtFilterName.Text.Length, 0)
    End Sub

    Private Sub cmbFilterType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFilterType.SelectedIndexChanged
        ' Changing the type filter resets the form the same way. Focus is then returned to the
        ' combo.
        Me.LetterID = -1
        Me.SetMode(1)
        Me.cmbFilterType.Focus()
    End Sub

End Class
End Namespace
