' The letter editor, the mailbox and the advertisements: letters, the mail queue, clsSMTP.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Module MailTestData
    ''' <summary>Adds an active donor as frmDonorDetails does and returns its id.</summary>
    Public Function AddDonor(ByVal first As String, ByVal last As String, ByVal email As String) As Short
        Assert.True(InsertDonor(first, "", last, 1, 0, 1, "1970/01/01", 0, "", "", "", "", "", "", email, "", "", 0, "", "", "", "", _
            "2024/01/01", 1, "2024/01/01", 1, "", 1, "", 0, 0, 0, 0, 0, "", "", "", "", "", ""))
        Return GetDonorId(first, last)
    End Function
End Module

''' <summary>A small SMTP listener on 127.0.0.1:25 that keeps what each client sends.</summary>
Public Class SmtpListener
    Implements IDisposable
    Private ReadOnly listener As TcpListener
    Private ReadOnly worker As Thread
    Public ReadOnly Sessions As New List(Of String)

    Public Sub New()
        listener = New TcpListener(IPAddress.Loopback, 25)
        listener.Start()
        worker = New Thread(AddressOf Serve)
        worker.IsBackground = True
        worker.Start()
    End Sub

    Private Sub Serve()
        Try
            Do
                Using client As TcpClient = listener.AcceptTcpClient()
                    Dim stream As NetworkStream = client.GetStream()
                    Dim reader As New IO.StreamReader(stream, System.Text.Encoding.GetEncoding(28591))
                    Dim got As New System.Text.StringBuilder
                    Dim reply = Sub(s As String)
                                    Dim b As Byte() = System.Text.Encoding.ASCII.GetBytes(s & vbCrLf)
                                    stream.Write(b, 0, b.Length)
                                End Sub
                    reply("220 test")
                    Dim inData As Boolean = False
                    Do
                        Dim line As String = reader.ReadLine()
                        If line Is Nothing Then Exit Do
                        got.AppendLine(line)
                        If inData Then
                            If line = "." Then inData = False : reply("250 queued")
                        ElseIf line.StartsWith("DATA") Then
                            inData = True : reply("354 go on")
                        ElseIf line.StartsWith("QUIT") Then
                            reply("221 bye") : Exit Do
                        Else
                            reply("250 ok")
                        End If
                    Loop
                    SyncLock Sessions
                        Sessions.Add(got.ToString())
                    End SyncLock
                End Using
            Loop
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    ''' <summary>Waits until n sessions have ended.</summary>
    Public Function Received(ByVal n As Integer) As List(Of String)
        Dim until As Date = Date.Now.AddSeconds(10)
        While Sessions.Count < n AndAlso Date.Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        SyncLock Sessions
            Return New List(Of String)(Sessions)
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Stop()
    End Sub
End Class

Public Class MailTests
    Public Sub New()
        FreshDatabase()
        optSenderName = "Fund Office"
        optSenderEmail = "office@example.org"
        optMailServer = "127.0.0.1"
        blnMailOk = True
    End Sub

    Private Shared Function Find(Of T As Control)(ByVal frm As Form, ByVal name As String) As T
        Return CType(frm.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub DoubleClick(ByVal c As Control)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    Private Shared Function Rows(ByVal sql As String) As DataRowCollection
        Dim ds As DataSet = Nothing
        Assert.True(GetReport(ds, sql, "Rows"))
        Return ds.Tables(0).Rows
    End Function

    Private Shared Function LetterId(ByVal name As String) As Short
        Return CShort(Rows("SELECT LetterID FROM Letters WHERE Name = '" & Replace(name, "'", "''") & "'")(0)(0))
    End Function

    Private Shared Function Item(ByVal lv As ListView, ByVal column As Integer, ByVal text As String) As ListViewItem
        For Each i As ListViewItem In lv.Items
            If i.SubItems(column).Text = text Then Return i
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub LetterTemplateIsWrittenChangedAndDeletedInTheEditor()
        Dim frm As New frmEditor
        frm.Show()
        Dim editor As Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl = Find(Of Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl)(frm, "htmlEditorControl")
        Dim box As TextBox = CType(editor.Controls(0), TextBox)

        ' A thank-you letter: a heading, then a merge field double-clicked in at the caret.
        frm.txtName.Text = "Editor's Thanks"
        frm.cmbType.SelectedIndex = 0
        frm.txtDescription.Text = "for donors"
        editor.InnerHtml = "Thanks"
        box.SelectAll()
        Find(Of TabControl)(frm, "TabControl1").SelectedIndex = 1
        Find(Of ComboBox)(frm, "listHeadings").SelectedIndex = 1
        Find(Of Button)(frm, "bHeading").PerformClick()
        box.AppendText("Dear ")
        box.Select(box.TextLength, 0)
        Find(Of TabControl)(frm, "TabControl1").SelectedIndex = 2
        frm.lvVarTypes.Items(0).Selected = True
        frm.lvVarValues.Items(0).Selected = True
        DoubleClick(frm.lvVarValues)
        Assert.Equal("<h2>Thanks</h2>Dear %DonorFirstName", editor.InnerHtml)
        frm.Button2.PerformClick()
        Assert.Equal("Letter Added", frm.lblDetails.Text)
        Dim id As Short = LetterId("Editor's Thanks")

        ' Chosen from the list, changed and saved.
        Item(frm.lvLetters, 0, "Editor's Thanks").Selected = True
        Assert.Equal("for donors", frm.txtDescription.Text)
        Assert.Equal("<h2>Thanks</h2>Dear %DonorFirstName", editor.InnerHtml)
        frm.txtDescription.Text = "for all donors"
        box.AppendText(",")
        frm.Button3.PerformClick()
        Assert.Equal("Letter Updated", frm.lblDetails.Text)
        Dim row As DataRow = Rows("SELECT * FROM Letters WHERE LetterID = " & id)(0)
        Assert.Equal("for all donors", row("Description"))
        Assert.Contains("<h2>Thanks</h2>Dear %DonorFirstName,", CStr(row("LetterText")))
        Assert.Equal(0, CInt(row("Type")))

        ' Another letter is deleted; Cancel leaves a chosen letter as it was.
        Assert.True(InsertLetter("Editor Other", 5, "", "<p>x</p>"))
        frm.Button5.PerformClick()
        Item(frm.lvLetters, 0, "Editor Other").Selected = True
        Assert.Equal(5, frm.cmbType.SelectedIndex)
        frm.Button4.PerformClick()
        Assert.Equal("Letter Deleted", frm.lblDetails.Text)
        Assert.Equal(0, Rows("SELECT * FROM Letters WHERE Name = 'Editor Other'").Count)
        Assert.Null(Item(frm.lvLetters, 0, "Editor Other"))
        Item(frm.lvLetters, 0, "Editor's Thanks").Selected = True
        frm.txtName.Text = "Changed"
        frm.Button5.PerformClick()
        Assert.Equal("", frm.txtName.Text)
        Assert.Equal(1, Rows("SELECT * FROM Letters WHERE Name = 'Editor''s Thanks'").Count)
        frm.Close()
    End Sub

    Private Function QueueThankYou(ByVal first As String, ByVal last As String, ByVal value As String) As String
        Dim donor As Short = AddDonor(first, last, LCase(first) & "@example.org")
        Assert.True(InsertDonation(donor, 1, Format(Date.Today, modOptions.DateFormat), value, 1, 0, 1, LetterId("Mailbox Thanks"), 0, "2024/01/01", 1, "2024/01/01", 1, 0, 0, 1, 1, 1, 0))
        Return CStr(Rows("SELECT ID FROM Payments WHERE DonorID = " & donor)(0)(0))
    End Function

    <Fact>
    Public Sub DonationThankYouIsSentFromTheMailbox()
        If Rows("SELECT * FROM Letters WHERE Name = 'Mailbox Thanks'").Count = 0 Then
            Assert.True(InsertLetter("Mailbox Thanks", 0, "", "<html><head></head><body><p>Thank you %DonorFirstName %DonorLastName for %DonationValue %DonationCurrency.</p></body></html>"))
        End If
        Dim payment As String = QueueThankYou("Mona", "Mailer", "25")

        Using smtp As New SmtpListener
            Dim frm As New frmMail
            frm.Show()
            Dim queued As ListViewItem = Item(frm.lvMail, 2, payment)
            Assert.Equal("Thank You", queued.SubItems(1).Text)
            queued.Selected = True
            Assert.Equal("mona@example.org", frm.txtTo.Text)
            Assert.Equal("Mona Mailer", frm.txtDonor.Text)
            Assert.Equal("Mailbox Thanks", frm.txtSubject.Text)
            Assert.Equal("Thank you Mona Mailer for 25 USD.", frm.txtMail.Text)
            Assert.Empty(Answering(DialogResult.OK, Sub() frm.Button2.PerformClick()))
            Assert.Equal("Mail Sent", frm.lblDetails.Text)

            Dim got As String = smtp.Received(1).Single()
            Assert.Contains("MAIL FROM: office@example.org", got)
            Assert.Contains("RCPT TO: mona@example.org", got)
            Assert.Contains("To:Mona Mailer <mona@example.org>", got)
            Assert.Contains("Subject:Mailbox Thanks", got)
            Assert.Contains("<p>Thank you Mona Mailer for 25 USD.</p>", got)

            Assert.Null(Item(frm.lvMail, 2, payment))
            frm.rb2.Checked = True
            Dim sent As ListViewItem = Item(frm.lvMail, 2, payment)
            Assert.Equal("mona@example.org", sent.SubItems(3).Text)
            Assert.Equal("Mailbox Thanks", sent.SubItems(4).Text)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MailThatCannotBeSentStaysQueuedAndCanBeDeleted()
        If Rows("SELECT * FROM Letters WHERE Name = 'Mailbox Thanks'").Count = 0 Then
            Assert.True(InsertLetter("Mailbox Thanks", 0, "", "<p>Thank you %DonorFirstName</p>"))
        End If
        Dim payment As String = QueueThankYou("Nora", "Nolistener", "30")
        Dim frm As New frmMail
        frm.Show()
        Item(frm.lvMail, 2, payment).Selected = True
        Dim told As List(Of String) = Answering(DialogResult.OK, Sub() frm.Button2.PerformClick())
        Assert.Single(told)
        Assert.Contains("Mail Not Sent!", told(0))
        Assert.NotNull(Item(frm.lvMail, 2, payment))
        Assert.Equal(0, CInt(Rows("SELECT Sent FROM Mail WHERE idLetter = " & payment)(0)(0)))

        ' With no mail server set, sending is off.
        blnMailOk = False
        frm.Button5.PerformClick()
        Item(frm.lvMail, 2, payment).Selected = True
        Assert.False(frm.Button2.Enabled)

        frm.Button4.PerformClick()
        Assert.Equal("Mail Deleted", frm.lblDetails.Text)
        Assert.Null(Item(frm.lvMail, 2, payment))
        Assert.Equal(0, Rows("SELECT * FROM Mail WHERE idLetterType = 0 AND idLetter = " & payment).Count)
        frm.Close()
    End Sub
End Class
