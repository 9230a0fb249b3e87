' The letter editor, the mailbox and the advertisements: letters, the mail queue, clsSMTP.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Module MailTestData
    ''' <summary>Adds an active donor as frmDonorDetails does and returns its id.</summary>
    Public Function AddDonor(ByVal first As String, ByVal last As String, ByVal email As String) As Short
        ' The email is the fifteenth argument. The mail tests read it back as the recipient
        ' address.
        Assert.True(InsertDonor(first, "", last, 1, 0, 1, "1970/01/01", 0, "", "", "", "", "", "", email, "", "", 0, "", "", "", "", _
            "2024/01/01", 1, "2024/01/01", 1, "", 1, "", 0, 0, 0, 0, 0, "", "", "", "", "", ""))
        ' The id is found again by first and last name.
        Return GetDonorId(first, last)
    End Function
End Module

''' <summary>A small SMTP listener on 127.0.0.1:25 that keeps what each client sends.</summary>
Public Class SmtpListener
    Implements IDisposable
    Private ReadOnly listener As TcpListener
    Private ReadOnly worker As Thread
    ''' <summary>
    ''' Holds one string per finished connection, with every line the client sent, each followed by
    ''' a newline. It is filled on the worker thread, so every access takes a lock on it.
    ''' </summary>
    Public ReadOnly Sessions As New List(Of String)

    Public Sub New()
        ' Port 25 on the loopback address is where mail goes once the test constructor sets
        ' optMailServer to 127.0.0.1.
        listener = New TcpListener(IPAddress.Loopback, 25)
        listener.Start()
        worker = New Thread(AddressOf Serve)
        ' A background thread, so a listener still blocked in AcceptTcpClient does not keep the
        ' process alive.
        worker.IsBackground = True
        worker.Start()
    End Sub

    Private Sub Serve()
        ' Serves one client at a time. It greets with 220, answers DATA with 354, QUIT with 221
        ' before closing, and any other command with 250. In data mode only the line holding a
        ' lone period gets a reply. Stopping the listener breaks the blocked accept with one of
        ' the caught exceptions, which ends the thread without an unhandled error.
        Try
            Do
                Using client As TcpClient = listener.AcceptTcpClient()
                    Dim stream As NetworkStream = client.GetStream()
                    Dim reader As New IO.StreamReader(stream, System.Text.Encoding.GetEncoding(28591))
                    Dim got As New System.Text.StringBuilder
                    ' Each reply gets CRLF appended and is written straight to the stream as
                    ' ASCII.
                    Dim reply = Sub(s As String)
                                    Dim b As Byte() = System.Text.Encoding.ASCII.GetBytes(s & vbCrLf)
                                    stream.Write(b, 0, b.Length)
                                End Sub
                    reply("220 test")
                    Dim inData As Boolean = False
                    Do
                        Dim line As String = reader.ReadLine()
                        ' Nothing is returned when the client closes without QUIT. The lines
                        ' received so far are still recorded as a session.
                        If line Is Nothing Then Exit Do
                        got.AppendLine(line)
                        If inData Then
                            ' Only a line that is exactly one period ends the message. A doubled
                            ' period, as the advertisement test sends, stays in data mode.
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
        Catch ex As IO.IOException
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    ''' <summary>Waits until n sessions have ended.</summary>
    Public Function Received(ByVal n As Integer) As List(Of String)
        ' Polls every 20 ms for up to ten seconds and pumps the UI message loop meanwhile. After
        ' the deadline it returns whatever it has, which may be fewer than n sessions, so callers
        ' check the count.
        Dim until As Date = Date.Now.AddSeconds(10)
        While Sessions.Count < n AndAlso Date.Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        ' Returns a copy so the caller's list cannot change while the worker adds sessions.
        SyncLock Sessions
            Return New List(Of String)(Sessions)
        End SyncLock
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping makes the pending accept throw, which ends Serve. Recorded sessions stay
        ' readable.
        listener.Stop()
    End Sub
End Class

''' <summary>A CUPS scheduler of the test's own with one printer, FilePrinter, that writes each job
''' to a file (job-N.ps) in Folder; this process talks to it through CUPS_SERVER. It runs until the
''' process ends, as Mono keeps the printer it has seen.</summary>
Public Class FilePrinter
    Implements IDisposable
    Public ReadOnly Folder As String
    Private ReadOnly root As String
    Private ReadOnly cupsd As Process

    ''' <summary>
    ''' A single scheduler per process, started on first use, shared by later tests, and disposed
    ''' when the process exits.
    ''' </summary>
    Private Shared running As FilePrinter

    ''' <summary>The printer, with no jobs printed yet.</summary>
    Public Shared Function Started() As FilePrinter
        If running Is Nothing Then
            running = New FilePrinter
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() running.Dispose()
        End If
        ' Jobs from earlier tests are deleted, so Printed counts only the current test's files.
        For Each f As String In IO.Directory.GetFiles(running.Folder)
            IO.File.Delete(f)
        Next
        Return running
    End Function

    Private Sub New()
        ' The process id in the folder name keeps separate test processes apart. A leftover folder
        ' with the same name is removed first.
        root = IO.Path.Combine(IO.Path.GetTempPath(), "fundraising-cups-" & Process.GetCurrentProcess().Id)
        Folder = IO.Path.Combine(root, "out")
        If IO.Directory.Exists(root) Then IO.Directory.Delete(root, True)
        For Each d As String In {"etc", "spool/tmp", "cache", "state", "log", "bin/backend", "out"}
            IO.Directory.CreateDirectory(IO.Path.Combine(root, d))
        Next
        ' ServerBin points at root/bin, so the system CUPS daemon helpers are linked in, while the
        ' backend comes from root/bin/backend.
        Run("ln", "-s /usr/lib/cups/daemon " & root & "/bin/daemon")
        ' The folder is opened to every user, so the backend can write jobs there whatever user
        ' the scheduler runs it as.
        Run("chmod", "777 " & Folder)
        ' When CUPS runs the backend with no arguments, it is asking which devices exist, and the
        ' script exits. For a job, the sixth argument, if present, is the file to print; otherwise
        ' the data arrives on stdin. The output goes to the folder named in DEVICE_URI after the
        ' tofile: prefix, as job-<job id>.ps.
        Write("bin/backend/tofile", "#!/bin/sh" & vbLf & "[ $# -eq 0 ] && exit 0" & vbLf & _
              "if [ -n ""$6"" ]; then cat ""$6""; else cat; fi > ""${DEVICE_URI#tofile:}/job-$1.ps""" & vbLf)
        Run("chmod", "755 " & root & "/bin/backend/tofile")
        ' The scheduler listens only on a Unix socket inside root and allows every request on it.
        Write("etc/cupsd.conf", "Listen " & root & "/cups.sock" & vbLf & "<Location />" & vbLf & "Order allow,deny" & vbLf & "Allow all" & vbLf & "</Location>" & vbLf)
        Write("etc/cups-files.conf", "ServerRoot " & root & "/etc" & vbLf & "ServerBin " & root & "/bin" & vbLf & "RequestRoot " & root & "/spool" & vbLf & _
              "TempDir " & root & "/spool/tmp" & vbLf & "CacheDir " & root & "/cache" & vbLf & "StateDir " & root & "/state" & vbLf & _
              "ErrorLog " & root & "/log/error_log" & vbLf & "AccessLog " & root & "/log/access_log" & vbLf & "PageLog " & root & "/log/page_log" & vbLf)
        ' FilePrinter is the default printer, idle and accepting jobs, with its device URI sending
        ' output to Folder.
        Write("etc/printers.conf", "<DefaultPrinter FilePrinter>" & vbLf & "DeviceURI tofile:" & Folder & vbLf & "State Idle" & vbLf & "Accepting Yes" & vbLf & "</DefaultPrinter>" & vbLf)
        ' -f keeps cupsd in the foreground, so the started process is the scheduler itself and can
        ' be killed. -c and -s name the two configuration files.
        Dim info As New ProcessStartInfo("cupsd", "-f -c " & root & "/etc/cupsd.conf -s " & root & "/etc/cups-files.conf")
        info.UseShellExecute = False
        cupsd = Process.Start(info)
        ' Waits up to ten seconds for the socket to appear, then points CUPS_SERVER at it so this
        ' process's CUPS requests reach this scheduler.
        Dim until As Date = Date.Now.AddSeconds(10)
        While Not IO.File.Exists(root & "/cups.sock") AndAlso Date.Now < until
            Thread.Sleep(50)
        End While
        Environment.SetEnvironmentVariable("CUPS_SERVER", root & "/cups.sock")
    End Sub

    Private Sub Write(ByVal name As String, ByVal text As String)
        IO.File.WriteAllText(IO.Path.Combine(root, name), text)
    End Sub

    Private Shared Sub Run(ByVal file As String, ByVal args As String)
        Dim info As New ProcessStartInfo(file, args)
        info.UseShellExecute = False
        Process.Start(info).WaitForExit()
    End Sub

    ''' <summary>Waits for n printed jobs and returns their text, read with Ghostscript.</summary>
    Public Function Printed(ByVal n As Integer) As List(Of String)
        ' Waits up to 15 seconds for n job files, then 300 ms more so the last job can finish
        ' writing. Ghostscript's txtwrite device turns each file into text on stdout. Every file
        ' present is returned, which may be fewer than n after the timeout.
        Dim until As Date = Date.Now.AddSeconds(15)
        While IO.Directory.GetFiles(Folder).Length < n AndAlso Date.Now < until
            Thread.Sleep(100)
        End While
        Thread.Sleep(300)
        Dim texts As New List(Of String)
        For Each f As String In IO.Directory.GetFiles(Folder)
            Dim info As New ProcessStartInfo("gs", "-q -dNOPAUSE -dBATCH -sDEVICE=txtwrite -sOutputFile=- " & f)
            info.UseShellExecute = False
            info.RedirectStandardOutput = True
            Dim gs As Process = Process.Start(info)
            ' Standard output is read to the end before waiting, so a full pipe cannot stall gs.
            texts.Add(gs.StandardOutput.ReadToEnd())
            gs.WaitForExit()
        Next
        Return texts
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clears CUPS_SERVER, kills the scheduler if it is still running, waits for it to exit,
        ' and only then deletes its folder.
        Environment.SetEnvironmentVariable("CUPS_SERVER", Nothing)
        If Not cupsd.HasExited Then cupsd.Kill()
        cupsd.WaitForExit()
        IO.Directory.Delete(root, True)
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
        ' Searches child controls at every depth and takes the first match. With no match,
        ' indexing the empty array throws.
        Return CType(frm.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub DoubleClick(ByVal c As Control)
        ' OnDoubleClick is protected on Control, so it is invoked through reflection to raise
        ' DoubleClick as a user's double-click would.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    Private Shared Function Rows(ByVal sql As String) As DataRowCollection
        Dim ds As DataSet = Nothing
        ' GetReport fills the DataSet from the SQL into a table named Rows. A False return fails
        ' the test.
        Assert.True(GetReport(ds, sql, "Rows"))
        Return ds.Tables(0).Rows
    End Function

    Private Shared Function LetterId(ByVal name As String) As Short
        ' Quotes in the name are doubled, so a name such as Editor's Thanks fits in the SQL
        ' literal. It throws if no letter has the name.
        Return CShort(Rows("SELECT LetterID FROM Letters WHERE Name = '" & Replace(name, "'", "''") & "'")(0)(0))
    End Function

    Private Shared Function Item(ByVal lv As ListView, ByVal column As Integer, ByVal text As String) As ListViewItem
        For Each i As ListViewItem In lv.Items
            ' Returns the first row whose given column has exactly this text, or Nothing.
            If i.SubItems(column).Text = text Then Return i
        Next
        Return Nothing
    End Function

    ' A pledge's mail may carry the same id as a payment's: look among the thank-you mails.
    Private Shared Function ThankYou(ByVal lv As ListView, ByVal payment As String) As ListViewItem
        ' Column 1 holds the letter type and column 2 the id that is compared with the payment.
        For Each i As ListViewItem In lv.Items
            If i.SubItems(1).Text = "Thank You" AndAlso i.SubItems(2).Text = payment Then Return i
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub LetterTemplateIsWrittenChangedAndDeletedInTheEditor()
        Dim frm As New frmEditor
        frm.Show()
        Dim editor As Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl = Find(Of Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl)(frm, "htmlEditorControl")
        ' The editor's first child is the TextBox that typing goes through. The caret is put at
        ' its end before the merge field is inserted.
        Dim box As TextBox = CType(editor.Controls(0), TextBox)

        ' A thank-you letter with a merge field double-clicked in at the caret.
        frm.txtName.Text = "Editor's Thanks"
        frm.cmbType.SelectedIndex = 0
        frm.txtDescription.Text = "for donors"
        editor.InnerHtml = "Thanks<br>"
        box.AppendText("Dear ")
        box.Select(box.TextLength, 0)
        ' Tab 2 holds the merge-field lists. The first type with its first value yields
        ' %DonorFirstName, which a double-click inserts at the caret.
        Find(Of TabControl)(frm, "TabControl1").SelectedIndex = 2
        frm.lvVarTypes.Items(0).Selected = True
        frm.lvVarValues.Items(0).Selected = True
        DoubleClick(frm.lvVarValues)
        Assert.Equal("Thanks<br>Dear %DonorFirstName", editor.InnerHtml)
        frm.Button2.PerformClick()
        Assert.Equal("Letter Added", frm.lblDetails.Text)
        Dim id As Short = LetterId("Editor's Thanks")

        ' Chosen from the list, changed and saved.
        Item(frm.lvLetters, 0, "Editor's Thanks").Selected = True
        ' Selecting the letter reloads its description and its HTML, including the inserted field.
        Assert.Equal("for donors", frm.txtDescription.Text)
        Assert.Equal("Thanks<br>Dear %DonorFirstName", editor.InnerHtml)
        frm.txtDescription.Text = "for all donors"
        ' The comma typed into the box must reach the LetterText saved by Button3.
        box.AppendText(",")
        frm.Button3.PerformClick()
        Assert.Equal("Letter Updated", frm.lblDetails.Text)
        Dim row As DataRow = Rows("SELECT * FROM Letters WHERE LetterID = " & id)(0)
        Assert.Equal("for all donors", row("Description"))
        Assert.Contains("Thanks<br>Dear %DonorFirstName,", CStr(row("LetterText")))
        ' Type 0 is what cmbType index 0 saves.
        Assert.Equal(0, CInt(row("Type")))

        ' Another letter is deleted; Cancel leaves a chosen letter as it was.
        Assert.True(InsertLetter("Editor Other", 5, "", "<p>x</p>"))
        frm.Button5.PerformClick()
        Item(frm.lvLetters, 0, "Editor Other").Selected = True
        ' A letter stored with type 5 shows as cmbType index 5, so the list index and the stored
        ' type match.
        Assert.Equal(5, frm.cmbType.SelectedIndex)
        frm.Button4.PerformClick()
        Assert.Equal("Letter Deleted", frm.lblDetails.Text)
        Assert.Equal(0, Rows("SELECT * FROM Letters WHERE Name = 'Editor Other'").Count)
        Assert.Null(Item(frm.lvLetters, 0, "Editor Other"))
        Item(frm.lvLetters, 0, "Editor's Thanks").Selected = True
        ' Button5 clears the boxes without saving the changed name. The database still holds
        ' exactly one row under the old name.
        frm.txtName.Text = "Changed"
        frm.Button5.PerformClick()
        Assert.Equal("", frm.txtName.Text)
        Assert.Equal(1, Rows("SELECT * FROM Letters WHERE Name = 'Editor''s Thanks'").Count)
        frm.Close()
    End Sub

    ''' <summary>
    ''' Creates the Mailbox Thanks letter once per database. It then adds a donor whose email is
    ''' built from the lower-cased first name, and inserts a donation naming that letter. The
    ''' mailbox lists that donation as a queued thank-you. The function returns the payment id as
    ''' text, the value the mailbox shows in column 2.
    ''' </summary>
    Private Function QueueThankYou(ByVal first As String, ByVal last As String, ByVal value As String) As String
        If Rows("SELECT * FROM Letters WHERE Name = 'Mailbox Thanks'").Count = 0 Then
            Assert.True(InsertLetter("Mailbox Thanks", 0, "", "<html><head></head><body><p>Thank you %DonorFirstName %DonorLastName for %DonationValue %DonationCurrency.</p></body></html>"))
        End If
        Dim donor As Short = AddDonor(first, last, LCase(first) & "@example.org")
        Assert.True(InsertDonation(donor, 1, Format(Date.Today, modOptions.DateFormat), value, 1, 0, 1, LetterId("Mailbox Thanks"), 0, "2024/01/01", 1, "2024/01/01", 1, 0, 0, 1, 1, 1, 0))
        ' The donor is new, so the first payment row found for it is the one just inserted.
        Return CStr(Rows("SELECT ID FROM Payments WHERE DonorID = " & donor)(0)(0))
    End Function

    <Fact>
    Public Sub DonationThankYouIsSentFromTheMailbox()
        Dim payment As String = QueueThankYou("Mona", "Mailer", "25")

        ' The listener starts before frmMail so the send finds a server. Using stops it at the
        ' end.
        Using smtp As New SmtpListener
            Dim frm As New frmMail
            frm.Show()
            Dim queued As ListViewItem = ThankYou(frm.lvMail, payment)
            Assert.Equal("Thank You", queued.SubItems(1).Text)
            queued.Selected = True
            Assert.Equal("mona@example.org", frm.txtTo.Text)
            Assert.Equal("Mona Mailer", frm.txtDonor.Text)
            Assert.Equal("Mailbox Thanks", frm.txtSubject.Text)
            ' The body shown is the letter's text with the merge fields filled from the donor and
            ' the payment.
            Assert.Equal("Thank you Mona Mailer for 25 USD.", frm.txtMail.Text)
            ' Answering returns the texts of the dialogs it confirmed with OK. A successful send
            ' must raise none.
            Assert.Empty(Answering(DialogResult.OK, Sub() frm.Button2.PerformClick()))
            Assert.Equal("Mail Sent", frm.lblDetails.Text)

            ' Exactly one SMTP session must arrive. Its log holds the envelope commands and
            ' headers as sent.
            Dim got As String = smtp.Received(1).Single()
            Assert.Contains("MAIL FROM: office@example.org", got)
            Assert.Contains("RCPT TO: mona@example.org", got)
            Assert.Contains("To:Mona Mailer <mona@example.org>", got)
            Assert.Contains("Subject:Mailbox Thanks", got)
            Assert.Contains("<p>Thank you Mona Mailer for 25 USD.</p>", got)

            ' Once sent, the mail leaves the queued list. With rb2 the sent mail is listed,
            ' showing the address and subject.
            Assert.Null(ThankYou(frm.lvMail, payment))
            frm.rb2.Checked = True
            Dim sent As ListViewItem = ThankYou(frm.lvMail, payment)
            Assert.Equal("mona@example.org", sent.SubItems(3).Text)
            Assert.Equal("Mailbox Thanks", sent.SubItems(4).Text)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MailThatCannotBeSentStaysQueuedAndCanBeDeleted()
        Dim payment As String = QueueThankYou("Nora", "Nolistener", "30")
        Dim frm As New frmMail
        frm.Show()
        ThankYou(frm.lvMail, payment).Selected = True
        Dim told As List(Of String) = Answering(DialogResult.OK, Sub() frm.Button2.PerformClick())
        Assert.Single(told)
        Assert.Contains("Mail Not Sent!", told(0))
        Assert.NotNull(ThankYou(frm.lvMail, payment))
        ' The failed mail keeps Sent at 0 in its Mail row, found by the payment id.
        Assert.Equal(0, CInt(Rows("SELECT Sent FROM Mail WHERE idLetter = " & payment)(0)(0)))

        ' With no mail server set, sending is off.
        blnMailOk = False
        ' Button5 reloads. With blnMailOk False, selecting the mail leaves the send button
        ' disabled.
        frm.Button5.PerformClick()
        ThankYou(frm.lvMail, payment).Selected = True
        Assert.False(frm.Button2.Enabled)

        ' Delete removes the mail's row, the one with letter type 0 and this payment id.
        frm.Button4.PerformClick()
        Assert.Equal("Mail Deleted", frm.lblDetails.Text)
        Assert.Null(ThankYou(frm.lvMail, payment))
        Assert.Equal(0, Rows("SELECT * FROM Mail WHERE idLetterType = 0 AND idLetter = " & payment).Count)
        frm.Close()
    End Sub

    <Fact>
    Public Sub AdvertisementIsMailedAndPrintedForTwoChosenDonors()
        ' A line of a single period in the body is sent doubled, so it does not end the mail.
        Assert.True(InsertLetter("Spam Gala", 1, "", "<html><head></head><body><p>Hello %DonorFirstName %DonorLastName, come to our gala.</p>" & vbCrLf & "." & vbCrLf & "<p>Bring a friend.</p></body></html>"))
        ' Three donors share a last name, so the filter below lists exactly them.
        AddDonor("Sam", "Spamtester", "sam@example.org")
        AddDonor("Sue", "Spamtester", "sue@example.org")
        AddDonor("Sid", "Spamtester", "sid@example.org")
        ' Started also clears jobs left over from earlier tests.
        Dim printer As FilePrinter = FilePrinter.Started()
        Using smtp As New SmtpListener
            Dim frm As New frmSpam
            frm.Show()
            frm.txtFilter.Text = "Spamtester"
            Assert.Equal(3, frm.lvDonors.Items.Count)
            ' Choosing the letter by its text loads its body into txtMail with the merge fields
            ' still unfilled.
            frm.cbLetters.Text = "Spam Gala"
            Assert.Contains("%DonorFirstName", frm.txtMail.Text)
            ' Only two of the three donors are ticked, so mail and printing must skip the third.
            Item(frm.lvDonors, 1, "Sam").Checked = True
            Item(frm.lvDonors, 1, "Sue").Checked = True

            ' Sending ends with a single summary dialog whose text ends with the count of mails
            ' sent.
            Assert.EndsWith(": 2 Emails Sent!", Answering(DialogResult.OK, Sub() frm.Button1.PerformClick()).Single())
            Dim got As List(Of String) = smtp.Received(2)
            Assert.Equal(2, got.Count)
            Assert.Contains(got, Function(m) m.Contains("RCPT TO: sam@example.org") And m.Contains("To:Sam Spamtester <sam@example.org>") And m.Contains("Hello Sam Spamtester, come to our gala."))
            Assert.Contains(got, Function(m) m.Contains("RCPT TO: sue@example.org") And m.Contains("Hello Sue Spamtester, come"))
            ' The listener's log rejoins lines with the platform newline, LF here. Each mail must
            ' end with the doubled period line, the rest of the body, a blank line, the lone
            ' period that ends DATA, and then QUIT.
            Assert.All(got, Sub(m) Assert.Contains(vbLf & ".." & vbLf & "<p>Bring a friend.</p></body></html>" & vbLf & vbLf & "." & vbLf & "QUIT", m))

            ' Printed on the printer of the print dialog, one letter a donor.
            Dim confirmPrint As New System.Windows.Forms.Timer()
            confirmPrint.Interval = 100
            ' Button4's click blocks while the print dialog is open. A WinForms timer still ticks
            ' on the UI thread during that time, finds the visible window titled Print, and closes
            ' it with OK.
            AddHandler confirmPrint.Tick, Sub()
                                        For Each f As Form In Application.OpenForms
                                            If f.Text = "Print" AndAlso f.Visible Then f.DialogResult = DialogResult.OK : Exit For
                                        Next
                                    End Sub
            confirmPrint.Start()
            frm.Button4.PerformClick()
            confirmPrint.Stop()
            ' Two jobs, one letter per ticked donor, each with its merge fields filled.
            Dim printed As List(Of String) = printer.Printed(2)
            Assert.Equal(2, printed.Count)
            Assert.Contains(printed, Function(t) t.Contains("Hello Sam Spamtester, come to our gala."))
            Assert.Contains(printed, Function(t) t.Contains("Hello Sue Spamtester, come to our gala."))
            frm.Close()
        End Using

        ' With no server listening, nothing is counted as sent.
        Dim frm2 As New frmSpam
        ' The listener was disposed with the Using block, so this one-donor send must report Mail
        ' Not Sent.
        frm2.Show()
        frm2.txtFilter.Text = "Spamtester"
        frm2.cbLetters.Text = "Spam Gala"
        Item(frm2.lvDonors, 1, "Sid").Checked = True
        Assert.EndsWith(": Mail Not Sent!", Answering(DialogResult.OK, Sub() frm2.Button1.PerformClick()).Single())
        frm2.Close()
    End Sub
End Class
