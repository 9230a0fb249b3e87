Option Explicit On

Namespace fundraising
Partial Public Class frmMail

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' 1 while the list is shown with nothing chosen, 2 once a mail is loaded; see SetMode.
    ''' </summary>
    Private mode As Short
    ''' <summary>
    ''' -1 after ClearAll means no mail is chosen; otherwise it holds the Tag of the selected list
    ''' item.
    ''' </summary>
    Private IDMail As Short
    ''' <summary>
    ''' These identify the letter behind the mail. GetMailItem fills them, and UpdateMail and
    ''' DeleteMail use them.
    ''' </summary>
    Private idLetter As Short
    Private idLetterType As Short
    ''' <summary>
    ''' The chosen mail's fields are kept here, not read back from the text boxes, so sending uses
    ''' the original HTML body rather than the plain text on screen.
    ''' </summary>
    Private strTo As String = String.Empty
    Private strSubject As String = String.Empty
    Private strDonor As String = String.Empty
    Private strMail As String = String.Empty
    Private aDate As Date

    Private Sub frmMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lists the queued mails (rb1_CheckedChanged).
        rb1.Checked = True
    End Sub

    ''' <summary>
    ''' Mode 1 lists the queued (or sent) mails; mode 2 shows the chosen one. Sending needs a mail
    ''' server, as in frmSpam.
    ''' </summary>
    Public Sub SetMode(ByVal intMode As Short)
        mode = intMode

        If mode = 1 Then
            ClearAll()
            ' rb2.Checked is passed on, so the list holds sent mails when rb2 is chosen and queued
            ' ones otherwise. The buttons stay off until a mail is picked.
            GetListOfMail(lvMail, rb2.Checked)
            Button2.Enabled = False
            Button4.Enabled = False
        Else
            ' Send is enabled only for queued mails (rb1) and only with a mail server set. Delete
            ' is enabled for both lists.
            Button2.Enabled = rb1.Checked And blnMailOk
            Button4.Enabled = True
        End If
    End Sub

    Private Sub ClearAll()
        If blnMailOk Then
            lblDetails.Text = ""
        Else
            lblDetails.Text = "Mail Server not specified!" & vbNewLine & "Some features are disabled!"
        End If
        ' Marks that no mail is chosen.
        IDMail = -1
        txtDonor.Text = ""
        txtTo.Text = ""
        txtSubject.Text = ""
        txtDate.Text = ""
        txtMail.Text = ""
    End Sub

    Private Sub rb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged, rb2.CheckedChanged
        ' Both radio buttons share this handler, and CheckedChanged also fires on the one being
        ' unticked. Testing Checked means the list reloads once per switch.
        If sender.Checked Then SetMode(1)
    End Sub

    Private Sub lvMail_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvMail.SelectedIndexChanged
        ' Exactly one selection loads a mail. A ListView fires this event on deselection too, and
        ' that pass, with a count of 0, does nothing.
        If lvMail.SelectedItems.Count = 1 Then
            Me.Cursor = Cursors.WaitCursor
            IDMail = lvMail.SelectedItems(0).Tag
            ' Reset before every lookup. An empty strTo later blocks sending.
            strTo = "" : strSubject = "" : strDonor = "" : strMail = ""
            GetMailItem(IDMail, strTo, strSubject, strDonor, aDate, strMail, idLetter, idLetterType)

            txtDonor.Text = strDonor
            txtTo.Text = strTo
            txtSubject.Text = strSubject
            ' DateFormat is used here and again when the date is written back by UpdateMail.
            txtDate.Text = Format(aDate, DateFormat)
            ' The letter is HTML; its text is shown as frmSpam prints it.
            Dim oHTML As New Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl()
            oHTML.InnerHtml = strMail
            txtMail.Text = oHTML.InnerText
            oHTML.Dispose()

            ' Mode 2 enables the buttons without clearing the fields just filled.
            SetMode(2)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sends the chosen mail and marks it sent. A mail that is not sent stays queued.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim strReturn As String
        ' A donor with no address skips SMTP and goes down the same not-sent path as a failed
        ' send.
        If strTo = "" Then
            strReturn = "The donor has no e-mail address."
        Else
            strReturn = SendMail(strSubject, strDonor, strTo, strMail)
        End If

        ' Only the exact string "OK" counts as sent.
        If strReturn = "OK" Then
            ' Status 1 is written along with the mail's stored fields. On success SetMode(1)
            ' reloads the list, so the sent mail drops out of the queued list.
            If UpdateMail(idLetter, idLetterType, IDMail, 1, strMail, strSubject, Format(aDate, DateFormat), strTo) Then
                SetMode(1)
                lblDetails.Text = "Mail Sent"
            Else
                lblDetails.Text = "Update Error!"
            End If
        Else
            lblDetails.Text = "Mail Not Sent!"
            ' Only the text before the first line feed of the error is shown.
            MsgBox("Mail Not Sent!" & vbCrLf & Split(strReturn, vbLf)(0), MsgBoxStyle.Exclamation, "Mailbox")
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Deletes by letter id and letter type, not by IDMail.
        If DeleteMail(idLetter, idLetterType) Then
            SetMode(1)
            lblDetails.Text = "Mail Deleted"
        Else
            lblDetails.Text = "Delete Error!"
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        SetMode(1)
    End Sub

    ''' <summary>
    ''' Sends one mail through clsSMTP to the server of the Mail Settings, on port 25, and returns
    ''' "OK" or what went wrong.
    ''' </summary>
    Function SendMail(ByVal txtSubject As String, ByVal txtTo As String, ByVal txtToEmail As String, ByVal txtBody As String) As String
        Dim mySMTP As clsSMTP
        Dim strReturn As String
        ' The wait cursor covers the whole blocking Send call.
        Me.Cursor = Cursors.WaitCursor
        mySMTP = New clsSMTP
        mySMTP.SenderName = optSenderName
        mySMTP.Sender = optSenderEmail
        mySMTP.RecipientName = txtTo
        mySMTP.Recipient = txtToEmail
        ' The server and sender come from the saved mail settings, and the port is always 25.
        mySMTP.Server = optMailServer
        mySMTP.Port = 25
        mySMTP.Subject = txtSubject
        mySMTP.Body = txtBody
        strReturn = mySMTP.Send()
        mySMTP.Dispose()
        Me.Cursor = Cursors.Default
        Return strReturn
    End Function

End Class
End Namespace
