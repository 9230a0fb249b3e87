Option Explicit On

Imports System.Diagnostics
Imports System.Net.Sockets
Imports System.IO

Namespace fundraising
''' <summary>
''' Sends one HTML e-mail over a raw SMTP conversation on a TcpClient, with optional Cc and Bcc
''' recipients and file attachments sent as base64 MIME parts. Callers set server, port, addresses,
''' subject and body through the properties, add recipients and attachments, then call Send. Send
''' connects, walks HELO, MAIL FROM, RCPT TO and DATA, and checks each reply code before writing
''' headers, body and attachments and ending with QUIT. Every write goes through SendText and every
''' reply through GetResponse, both on the networkStream opened in Send. Send closes and drops the
''' TcpClient, so a second Send on the same instance needs Clear first, which also resets every
''' property.
''' </summary>
Public Class clsSMTP

    ''' <summary>
    ''' One Cc or Bcc address with an optional display name; bBlind marks Bcc entries, which get a
    ''' RCPT TO but no Cc header line.
    ''' </summary>
    Private Structure TRecipient
        Dim strEMail As String
        Dim strName As String
        Dim bBlind As Boolean
    End Structure

    ''' <summary>
    ''' Wraps an attachment path so it can be stored in and enumerated from m_colAttach.
    ''' </summary>
    Private Structure MyFileName
        Dim FileName As String
    End Structure

    Private m_sSender As String
    ''' <summary>
    ''' Envelope sender used in MAIL FROM; Send fills it from m_sSender when it is empty.
    ''' </summary>
    Private m_sUser As String
    Private m_sSenderName As String
    Private m_sRecipient As String
    Private m_sRecipientName As String
    Private m_sServer As String
    ''' <summary>
    ''' Init sets -1 to mean unset, and Send refuses to connect while it is negative.
    ''' </summary>
    Private m_iPort As Integer
    Private m_sSubject As String
    Private m_sBody As String
    ''' <summary>
    ''' Seconds GetResponse waits for reply data; Init sets 30.
    ''' </summary>
    Private m_iTimeOut As Integer
    ''' <summary>
    ''' Cc and Bcc entries from Add_cc and Add_Bcc, kept in the order they were added.
    ''' </summary>
    Private m_colCC As Microsoft.VisualBasic.Collection
    ''' <summary>
    ''' Entries from m_colCC that the server accepted with 250 during RCPT TO; only these can
    ''' produce Cc header lines.
    ''' </summary>
    Private m_colCC_OK As Microsoft.VisualBasic.Collection
    Private m_colAttach As Microsoft.VisualBasic.Collection
    ''' <summary>
    ''' Init creates the TcpClient and CloseCon closes it and drops it; networkStream is set only in
    ''' Send, after Connect.
    ''' </summary>
    Private tcpClient As TcpClient
    Private networkStream As NetworkStream

    Public Property Timeout() As Integer
        Get
            Return m_iTimeOut
        End Get
        Set(ByVal Value As Integer)
            m_iTimeOut = Value
        End Set
    End Property

    Public Property User() As String
        Get
            Return m_sUser
        End Get
        Set(ByVal Value As String)
            m_sUser = Value
        End Set
    End Property

    Public Property Subject() As String
        Get
            Return m_sSubject
        End Get
        Set(ByVal Value As String)
            m_sSubject = Value
        End Set
    End Property

    Public Property Body() As String
        Get
            Return m_sBody
        End Get
        Set(ByVal Value As String)
            m_sBody = Value
        End Set
    End Property

    Public Property Sender() As String
        Get
            Return m_sSender
        End Get
        Set(ByVal Value As String)
            m_sSender = Value
        End Set
    End Property

    Public Property SenderName() As String
        Get
            Return m_sSenderName
        End Get
        Set(ByVal Value As String)
            m_sSenderName = Value
        End Set
    End Property

    Public Property Recipient() As String
        Get
            Return m_sRecipient
        End Get
        Set(ByVal Value As String)
            m_sRecipient = Value
        End Set
    End Property

    Public Property RecipientName() As String
        Get
            Return m_sRecipientName
        End Get
        Set(ByVal Value As String)
            m_sRecipientName = Value
        End Set
    End Property

    Public Property Server() As String
        Get
            Return m_sServer
        End Get
        Set(ByVal Value As String)
            m_sServer = Value
        End Set
    End Property

    Public Property Port() As Integer
        Get
            Return m_iPort
        End Get
        Set(ByVal Value As Integer)
            m_iPort = Value
        End Set
    End Property

    ''' <summary>
    ''' Resets every message setting to its default, closes any current connection, and creates a
    ''' new unconnected TcpClient and empty collections. The constructor and Clear both call it.
    ''' </summary>
    Private Sub Init()

        m_sBody = ""
        m_sSubject = ""
        m_sSender = ""
        m_sSenderName = ""
        m_sRecipient = ""
        m_sRecipientName = ""
        m_sServer = ""
        m_iPort = -1
        m_iTimeOut = 30
        ' This closes a previous connection before the new client replaces it; on first
        ' construction tcpClient is Nothing, so CloseCon does nothing.
        CloseCon()

        tcpClient = New TcpClient()
        m_colCC = New Microsoft.VisualBasic.Collection
        m_colCC_OK = New Microsoft.VisualBasic.Collection
        m_colAttach = New Microsoft.VisualBasic.Collection

    End Sub

    ''' <summary>
    ''' Turns each character into one byte through Asc. A character whose Asc value does not fit a
    ''' Byte throws, and the function then returns False. For example, "HELO x" plus CRLF becomes 8
    ''' bytes.
    ''' </summary>
    Private Function ExtendedASCIIEncode(ByVal strMsg As String, ByRef arrByte As Byte()) As Boolean

        Dim i As Integer

        Try
            ' Empty input gives ReDim arrByte(-1), a zero-length array; the loop does not run and
            ' True is returned.
            ReDim arrByte(strMsg.Length - 1)

            For i = 0 To strMsg.Length - 1
                arrByte(i) = Asc(strMsg.Substring(i, 1))
            Next
            Return True
        Catch ex As Exception
            ' i is the index that failed, so the first i bytes are kept; when i is 0 the array
            ' keeps its allocated size.
            If i > 0 Then ReDim Preserve arrByte(i - 1)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Writes the text to networkStream in one call; callers supply the CRLF line endings that SMTP
    ''' needs.
    ''' </summary>
    Private Sub SendText(ByVal strMsg As String)

        Dim output As Byte()

        If Not ExtendedASCIIEncode(strMsg, output) Then
            ' The raised error surfaces as an exception, which Send's Catch turns into its return
            ' text.
            Err.Raise(-2147221503, "SendText", "Error with Byte-Array!")
            Exit Sub
        End If

        networkStream.Write(output, 0, output.Length)

    End Sub

    ''' <summary>
    ''' Polls networkStream until data arrives or m_iTimeOut seconds pass, then does one Read of at
    ''' most ReceiveBufferSize bytes and decodes it as ASCII. On timeout it returns the literal
    ''' "TIMEOUT!", whose first three characters match no SMTP code, so every reply check in Send
    ''' fails.
    ''' </summary>
    Private Function GetResponse() As String
        'input comes from server

        Dim timeStarted As Double
        Dim timeStopped As Double
        Dim timeElapsed As Double
        Dim result(tcpClient.ReceiveBufferSize) As Byte
        Dim s As String

        ' Times are seconds held as Double (Ticks divided by TicksPerSecond), so with the default
        ' of 30 the wait ends once the difference passes 30.0.
        timeStarted = Now().Ticks / TimeSpan.TicksPerSecond
        Do Until networkStream.DataAvailable
            timeStopped = Now().Ticks / TimeSpan.TicksPerSecond
            timeElapsed = timeStopped - timeStarted

            ' DoEvents keeps the application's message loop pumping during this busy wait.
            Application.DoEvents()
            If timeElapsed > m_iTimeOut Then
                Return "TIMEOUT!"
            End If
        Loop

        If networkStream.DataAvailable Then
            ' Read returns the number of bytes actually received, and only those are decoded; for
            ' example, a 34-byte greeting gives a 34-character string.
            s = System.Text.ASCIIEncoding.ASCII.GetString(result, 0, networkStream.Read(result, 0, tcpClient.ReceiveBufferSize))
            Return s
        Else
            Return "TIMEOUT!"
        End If

    End Function

    Private Sub CloseCon()

        If Not (tcpClient Is Nothing) Then
            tcpClient.Close()
        End If
        tcpClient = Nothing

    End Sub

    ''' <summary>
    ''' Dir$ returns the matching file name or an empty string, so an existing file, or a pattern
    ''' that matches one, gives True.
    ''' </summary>
    Private Function IsFile(ByVal strPath As String) As Boolean

        If (Dir$(strPath) <> "") Then
            IsFile = True
        Else
            IsFile = False
        End If

    End Function

    ''' <summary>
    ''' Strips everything up to and including the last backslash. For example, "C:\data\report.html"
    ''' loses "C:\" and then "data\" and leaves "report.html"; a path with no backslash is returned
    ''' unchanged.
    ''' </summary>
    Private Function FileNameFromPath(ByVal MyPath As String) As String

        Dim mLocation As Integer
        Dim Bare_FileName As String = String.Empty
        Dim Remaining As String = MyPath

        'STRIPOUT UP TO LAST \ FROM PATHSTRING:
        Do
            mLocation = InStr(Remaining, "\")
            If mLocation = 0 Then
                Exit Do
            End If
            Bare_FileName += Left$(Remaining, mLocation)
            Remaining = Right$(Remaining, Len(Remaining) - mLocation)
        Loop

        FileNameFromPath = Remaining

    End Function

    ''' <summary>
    ''' Builds one attachment part: the boundary line, MIME headers that name the file by FileDesc,
    ''' a blank line, then the file contents from fBase64. The boundary text has to match the
    ''' "Message_Content" boundary declared in Send's multipart Content-type header.
    ''' </summary>
    Private Function MIME_Encode(ByVal FileName As String, ByVal FileDesc As String) As String

        Dim s As String = ""

        s = s & "--Message_Content" & vbCrLf
        s = s & "MIME-Version: 1.0" & vbCrLf

        s = s & "Content-Type: text/html; charset=iso-8859-1; name=""" & FileDesc & """" & vbCrLf
        s = s & "Content-Description: """ & "MIME Encoded User Files: contact " & Me.Sender & " """ & vbCrLf
        s = s & "Content-Disposition: attachment; filename=""" & FileDesc & """" & vbCrLf

        ' The blank line ends the part headers; Convert.ToBase64String then supplies the data as a
        ' single line without breaks.
        s = s & "Content-Transfer-Encoding: base64" & vbCrLf & vbCrLf

        s = s & fBase64(FileName) & vbCrLf & vbCrLf

        MIME_Encode = s

    End Function

    ''' <summary>
    ''' Reads the whole file into memory and returns it as base64. The Finally closes the file even
    ''' when the read throws, and a missing file throws from OpenRead into Send's Catch.
    ''' </summary>
    Private Function fBase64(ByVal s As String) As String

        Dim msBinary As System.IO.FileStream
        Dim a_byte() As Byte

        msBinary = System.IO.File.OpenRead(s)

        Try
            ' The file has to fit in an Integer-sized array, since CInt throws for longer lengths.
            ReDim a_byte(CInt(msBinary.Length) - 1)
            msBinary.Read(a_byte, 0, CInt(msBinary.Length))
        Finally
            msBinary.Close()
        End Try

        fBase64 = Convert.ToBase64String(a_byte)

    End Function

    ''' <summary>
    ''' Formats the local time as day name, day, month name, year, time and UTC offset. The
    ''' invariant culture keeps English day and month names, and the "zzz" offset "+01:00" becomes
    ''' "+0100".
    ''' </summary>
    Private Function RfcDate() As String

        Dim dNow As Date = Now()
        Return dNow.ToString("ddd, dd MMM yyyy HH:mm:ss ", System.Globalization.CultureInfo.InvariantCulture) & dNow.ToString("zzz", System.Globalization.CultureInfo.InvariantCulture).Replace(":", "")

    End Function

    ''' <summary>
    ''' Doubles a dot at the start of any line, so a body line cannot be read as the lone "." that
    ''' ends DATA; for example, "a" &amp; vbCrLf &amp; ".x" becomes "a" &amp; vbCrLf &amp; "..x".
    ''' The first line needs its own check because no line feed comes before it.
    ''' </summary>
    Private Function DotStuff(ByVal strText As String) As String

        If Left$(strText, 1) = "." Then strText = "." & strText
        Return Replace(strText, vbLf & ".", vbLf & "..")

    End Function

    Public Sub Test()

        Debug.Write("Test")

    End Sub

    Public Sub New()

        Init()

    End Sub

    ''' <summary>
    ''' Closes the connection and empties and releases both Cc lists, with On Error Resume Next
    ''' silencing any failure. Send cannot run afterwards until Clear rebuilds m_colCC.
    ''' </summary>
    Public Sub Dispose()

        On Error Resume Next

        CloseCon()

        If Not (m_colCC Is Nothing) Then
            Do Until m_colCC.Count <= 0
                m_colCC.Remove(1)
            Loop
        End If

        If Not (m_colCC_OK Is Nothing) Then
            Do Until m_colCC_OK.Count <= 0
                m_colCC_OK.Remove(1)
            Loop
        End If

        m_colCC = Nothing
        m_colCC_OK = Nothing

    End Sub

    Public Sub Clear()

        Init()

    End Sub

    ''' <summary>
    ''' Stores a Cc entry without validation; duplicates are kept, and each gets its own RCPT TO.
    ''' The result is False only when adding to the collection throws.
    ''' </summary>
    Public Function Add_cc(ByVal strCC_EMail As String, Optional ByVal strCC_Name As String = "") As Boolean

        Dim rEMail As TRecipient

        Try
            rEMail = New TRecipient

            rEMail.strEMail = strCC_EMail
            rEMail.strName = strCC_Name
            rEMail.bBlind = False
            m_colCC.Add(rEMail)
            rEMail = Nothing

            Return True
        Catch
            Add_cc = False
            rEMail = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Works like Add_cc but flags the entry as blind; it shares m_colCC with the Cc entries.
    ''' </summary>
    Public Function Add_Bcc(ByVal strCC_EMail As String, Optional ByVal strCC_Name As String = "") As Boolean

        Dim rEMail As TRecipient

        Try
            rEMail = New TRecipient

            rEMail.strEMail = strCC_EMail
            rEMail.strName = strCC_Name
            rEMail.bBlind = True
            m_colCC.Add(rEMail)
            rEMail = Nothing

            Return True
        Catch
            Add_Bcc = False
            rEMail = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Queues the path only if IsFile finds it now; the file itself is read again during Send.
    ''' </summary>
    Public Function Add_Attachment(ByVal FileName As String) As Boolean

        Dim fileEntry As MyFileName
        If IsFile(FileName) Then
            fileEntry = New MyFileName
            fileEntry.FileName = FileName
            m_colAttach.Add(fileEntry)
            fileEntry = Nothing
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Runs the whole SMTP exchange and returns "OK" on success; otherwise it returns the failing
    ''' server reply, a settings message, or the exception text. Each reply is judged by its first
    ''' three characters, and an unexpected code closes the connection and returns that reply.
    ''' </summary>
    Public Function Send() As String

        Dim f_OK As String = "OK"
        Dim Msg As String = ""
        Dim ResponseCode As String = ""
        Dim rEmail As TRecipient
        Dim fileEntry As MyFileName
        Dim LngOK As Long

        Try

            ' m_iPort is -1 after Init, so this test catches an unset port as well as an empty
            ' server.
            If m_sServer = "" Or m_iPort < 0 Then
                f_OK = "You have to set the server and the server port before you can send data to the server!"
                ' No connection exists yet, so Leave only returns the message.
                GoTo Leave
            End If

            tcpClient.Connect(m_sServer, m_iPort)

            networkStream = tcpClient.GetStream()

            Msg = GetResponse()

            ResponseCode = Left$(Msg, 3)
            ' A ready server greets with 220; "TIMEOUT!" also fails this test.
            If ResponseCode <> "220" Then
                CloseCon()
                Send = Msg
                Exit Function
            End If

            SendText("HELO " & SenderName & vbCrLf)

            Msg = GetResponse()

            ResponseCode = Left$(Msg, 3)
            If ResponseCode <> "250" Then
                CloseCon()
                Return Msg
            End If

            ' If no User was set, the sender address becomes the envelope sender, and m_sUser
            ' keeps that value afterwards.
            If m_sUser = "" Then m_sUser = m_sSender
            SendText("MAIL FROM: " & m_sUser & vbCrLf)

            Msg = GetResponse()

            ResponseCode = Left$(Msg, 3)
            If ResponseCode <> "250" Then
                CloseCon()
                Return Msg
            End If

            ' A rejected main recipient aborts the send, unlike the Cc entries below.
            SendText("RCPT TO: " & m_sRecipient & vbCrLf)

            Msg = GetResponse()

            ResponseCode = Left$(Msg, 3)
            If ResponseCode <> "250" Then
                CloseCon()
                Return Msg
            End If

            ' Cc and Bcc addresses are offered one at a time. A 550 skips only that address, a 250
            ' keeps it for the header, and any other code aborts the whole send.
            For Each rEmail In m_colCC
                SendText("RCPT TO: " & rEmail.strEMail & vbCrLf)

                Msg = GetResponse()

                ResponseCode = Left$(Msg, 3)

                Select Case ResponseCode
                    Case "550"
                        ' Ok, cc error!
                    Case "250"
                        ' OK, got ok
                        m_colCC_OK.Add(rEmail)
                    Case Else
                        'panic
                        CloseCon()
                        Return Msg
                End Select
            Next

            SendText("DATA" & vbCrLf)

            Msg = GetResponse()

            ResponseCode = Left$(Msg, 3)

            ' 354 means the server now accepts message data until a line holding a single dot.
            If ResponseCode <> "354" Then
                CloseCon()
                Send = Msg
                Exit Function
            End If

            SendText("Date:" & RfcDate() & vbCrLf)
            SendText("Sent:" & RfcDate() & vbCrLf)

            If m_sSenderName <> "" Then
                SendText("From:" & m_sSenderName & " <" & m_sSender & ">" & vbCrLf)
            Else
                SendText("From:" & m_sSender & vbCrLf)
            End If

            If m_sRecipientName <> "" Then
                SendText("To:" & m_sRecipientName & " <" & m_sRecipient & ">" & vbCrLf)
            Else
                SendText("To:" & m_sRecipient & vbCrLf)
            End If

            ' Only accepted, non-blind entries become Cc headers, so Bcc and rejected addresses
            ' stay out of the message.
            For Each rEmail In m_colCC_OK

                If (rEmail.bBlind <> True) Then

                    If rEmail.strName <> "" Then
                        SendText("Cc:" & rEmail.strName & " <" & rEmail.strEMail & ">" & vbCrLf)
                    Else
                        SendText("Cc:" & rEmail.strEMail & vbCrLf)
                    End If
                End If

            Next

            SendText("Subject:" & m_sSubject & vbCrLf)

            SendText("MIME-Version: 1.0" & vbCrLf)
            ' With attachments the message becomes multipart/mixed, and the body is its first
            ' part; without them it is a single text/html part.
            If m_colAttach.Count > 0 Then
                SendText("Content-type: multipart/mixed; Boundary=""" & "Message_Content" & """" & vbCrLf & vbCrLf)
                SendText("--Message_Content" & vbCrLf)
                SendText("Content-type: text/html; charset=iso-8859-1" & vbCrLf)
            Else
                SendText("Content-type: text/html; charset=iso-8859-1; Boundary=""" & "Message_Content" & """" & vbCrLf)
            End If

            ' The two CRLFs end the header block before the body text.
            SendText("Content-Disposition: inline" & vbCrLf & vbCrLf)

            ' Any intRegister value other than -1 puts a notice line in front of the body, and the
            ' change is stored in m_sBody itself.
            If intRegister <> -1 Then
                m_sBody = "NOT REGISTERED VERSION!" & vbCrLf & m_sBody
            End If

            SendText(vbCrLf & DotStuff(m_sBody) & vbCrLf)

            ' Each file is read and encoded here, so a file removed since Add_Attachment makes
            ' Send return the exception text.
            For Each fileEntry In m_colAttach
                SendText(MIME_Encode(fileEntry.FileName, FileNameFromPath(fileEntry.FileName)))
            Next

            ' The closing boundary, with its trailing "--", ends the multipart body after the last
            ' attachment.
            If m_colAttach.Count > 0 Then SendText("--Message_Content--" & vbCrLf)

            ' A line holding only "." ends DATA, and the server's reply to it says whether the
            ' message was accepted.
            SendText(vbCrLf & "." & vbCrLf)

            Msg = GetResponse()

            ResponseCode = Left$(Msg, 3)
            ' A non-250 reply becomes the result, but QUIT is still sent before closing.
            If ResponseCode <> "250" Then f_OK = Msg

            SendText("QUIT" & vbCrLf)

            CloseCon()

        Catch ex As Exception
            ' Any exception, including the error raised in SendText, returns its full text in
            ' place of "OK".
            f_OK = ex.ToString
            CloseCon()
        End Try

Leave:

        Return f_OK

    End Function
End Class
End Namespace
