Option Strict Off
Option Explicit On

Namespace fundraising
''' <summary>
''' Keeps application-wide settings and login, mail and registration state in public module fields,
''' and saves or loads them as three encrypted files under StartupPath. Each field group is written
''' as one ';'-joined record, passed through Encrypt, and read back by the matching Get routine with
''' the same Decrypt arguments and field order. A failed read deletes the file and resets its
''' fields. Get_Options_Extended rewrites options3.dat when it is missing or unreadable. register
''' decodes a key file into the same registration fields, and Generate_intRegister and
''' Condition_intRegister read and test the intRegister counter.
''' </summary>
Module modOptions


    Public dbErrorText1 As String = "The database might be compromised!"
    Public dbErrorText2 As String = "If the error occurs again you can try reinstalling the application or contact customer support!"
    Public netErrorText As String = "Internet problem!"
    Public errorTitle As String = "Critical Error!"

    Public StartupPath As String = ""

    Public Const aMax As Short = 1000
    Public optRememberMe As Boolean = False
    Public optUserName As String = String.Empty
    Public optUserID As Short
    Public optPassword As String = String.Empty

    Public SeeSpecialDonors As Boolean = False
    Public usrID As Short
    Public usrType As Short
    ''' <summary>
    ''' Bounds are 0 to 16, so the array holds 17 flags.
    ''' </summary>
    Public usrRights(16) As Boolean
    Public DateFormat As String = "yyyy/MM/dd"


    Public optSenderName As String = String.Empty
    Public optSenderEmail As String = String.Empty
    Public optMailServer As String = String.Empty
    Public blnMailOk As Boolean = False

    Public optJournal As Boolean = False
    Public optHebrew As Boolean = False

    Public resWidth As Short = 0
    Public resHeight As Short = 0


    ''' <summary>
    ''' Deletes options.dat and creates it again, so the file holds only the latest record; the
    ''' module fields are updated to match.
    ''' </summary>
    Public Sub Save_Options(ByVal RememberMe As Boolean, ByVal User As String, ByVal Pass As String)
        Dim tmpstr, strEncrypt As String
        If System.IO.File.Exists(StartupPath & "\options.dat") Then System.IO.File.Delete(StartupPath & "\options.dat")
        Dim FS As System.IO.Stream = System.IO.File.Open(StartupPath & "\options.dat", System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
        Dim SW As System.IO.StreamWriter
        SW = New System.IO.StreamWriter(FS)

        modOptions.optRememberMe = RememberMe
        modOptions.optUserName = User
        modOptions.optPassword = Pass
        intRegister = intRegister


        ' Fields are split on ';' when read back, so a user name or password that contains ';'
        ' would move the later fields, e.g. "True;a;b;c;" reads the password as "b".
        tmpstr = RememberMe & ";" & User & ";" & Pass & ";"
        strEncrypt = Encrypt(tmpstr, "hjfhnz#4sd1r", "Text", "MD5", 1, "ddcfnsdftisa232f", 256)

        SW.Write(strEncrypt)
        SW.Close()

    End Sub

    ''' <summary>
    ''' On a missing file the fields keep their current values; on any read, decrypt, split or CBool
    ''' failure the file is deleted and the login fields are cleared.
    ''' </summary>
    Public Sub Get_Options()
        Dim strDecrypt, strFile As String
        Dim tmpstr() As String

        If System.IO.File.Exists(StartupPath & "\options.dat") Then
            Try
                Dim f2 As System.IO.StreamReader
                f2 = System.IO.File.OpenText(StartupPath & "\options.dat")
                strFile = f2.ReadToEnd
                f2.Close()
                strDecrypt = Decrypt(strFile, "hjfhnz#4sd1r", "Text", "MD5", 1, "ddcfnsdftisa232f", 256)
                tmpstr = Strings.Split(strDecrypt, ";")
                optRememberMe = CBool(tmpstr(0))
                optUserName = tmpstr(1)
                optPassword = tmpstr(2)
            Catch e As Exception
                If System.IO.File.Exists(StartupPath & "\options.dat") Then System.IO.File.Delete(StartupPath & "\options.dat")
                optRememberMe = False
                optUserName = String.Empty
                optPassword = String.Empty
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Unlike Save_Options, this only writes options2.dat and leaves optSenderName, optSenderEmail
    ''' and optMailServer unchanged until Get_Options_Mail runs.
    ''' </summary>
    Public Sub Save_Options_Mail(ByVal SenderName As String, ByVal SenderEmail As String, ByVal MailServer As String)
        Dim tmpstr, strEncrypt As String
        If System.IO.File.Exists(StartupPath & "\options2.dat") Then System.IO.File.Delete(StartupPath & "\options2.dat")
        Dim FS As System.IO.Stream = System.IO.File.Open(StartupPath & "\options2.dat", System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
        Dim SW As System.IO.StreamWriter
        SW = New System.IO.StreamWriter(FS)

        tmpstr = SenderName & ";" & SenderEmail & ";" & MailServer & ";"
        strEncrypt = Encrypt(tmpstr, "hjfhnz#4sd2r", "Text", "MD5", 1, "ddcfnsdftisa232f", 256)

        SW.Write(strEncrypt)
        SW.Close()

    End Sub

    ''' <summary>
    ''' Returns True only after all three mail fields are read; a missing or unreadable file clears
    ''' them and returns False, and an unreadable file is also deleted.
    ''' </summary>
    Public Function Get_Options_Mail() As Boolean
        Dim strDecrypt, strFile As String
        Dim tmpstr() As String
        If System.IO.File.Exists(StartupPath & "\options2.dat") Then
            Try
                Dim f2 As System.IO.StreamReader
                f2 = System.IO.File.OpenText(StartupPath & "\options2.dat")
                strFile = f2.ReadToEnd
                f2.Close()
                strDecrypt = Decrypt(strFile, "hjfhnz#4sd2r", "Text", "MD5", 1, "ddcfnsdftisa232f", 256)
                tmpstr = Strings.Split(strDecrypt, ";")
                optSenderName = tmpstr(0)
                optSenderEmail = tmpstr(1)
                optMailServer = tmpstr(2)
                Get_Options_Mail = True
            Catch e As Exception
                If System.IO.File.Exists(StartupPath & "\options2.dat") Then System.IO.File.Delete(StartupPath & "\options2.dat")
                optSenderName = String.Empty
                optSenderEmail = String.Empty
                optMailServer = String.Empty
                Get_Options_Mail = False
            End Try
        Else
            optSenderName = String.Empty
            optSenderEmail = String.Empty
            optMailServer = String.Empty
            Get_Options_Mail = False
        End If
    End Function

    ''' <summary>
    ''' Takes the value -1 when a key is accepted, or 30 minus the days since optDate in
    ''' Generate_intRegister; Condition_intRegister tests it against -1, 0, 1 and 30.
    ''' </summary>
    Public intRegister As Short = 0
    Public intRegisterType As Short = 0

    Public optDate As Date = Date.Today
    Public optRegisterName As String = "NOT REGISTERED"

    Public optUseLocalDatabase As Boolean = True
    Public optDBServer As String = String.Empty
    Public optDBdatabase As String = String.Empty
    Public optDBuid As String = String.Empty
    Public optDBpwd As String = String.Empty

    Public optBackupDate As Date = Date.Today
    Public optBackupInterval As Short = 7

    Public optColorPledges As Boolean = True

    ''' <summary>
    ''' Starts one day before today.
    ''' </summary>
    Public optLastVerifyDate As Date = Date.Today.AddDays(-1)

    ''' <summary>
    ''' Writes 15 fields, each followed by ';', so Split on reading yields 16 pieces, the last one
    ''' empty; dates and booleans are turned into text by the current culture and read back with
    ''' CDate and CBool.
    ''' </summary>
    Public Sub Save_Options_Extended()
        Dim tmpstr, strEncrypt As String
        If System.IO.File.Exists(StartupPath & "\options3.dat") Then System.IO.File.Delete(StartupPath & "\options3.dat")
        Dim FS As System.IO.Stream = System.IO.File.Open(StartupPath & "\options3.dat", System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
        Dim SW As System.IO.StreamWriter
        SW = New System.IO.StreamWriter(FS)

        tmpstr = intRegister & ";" & intRegisterType & ";" & optDate & ";" & optRegisterName & ";"
        tmpstr = tmpstr & optUseLocalDatabase & ";" & optDBServer & ";" & optDBdatabase & ";" & optDBuid & ";" & optDBpwd & ";" & optBackupDate & ";" & optBackupInterval & ";" & optColorPledges & ";" & optLastVerifyDate & ";" & optJournal & ";" & optHebrew & ";"
        strEncrypt = Encrypt(tmpstr, "hjfhnz44sd2r", "Text", "MD5", 1, "ddcfnsdftisa232f", 256)

        SW.Write(strEncrypt)
        SW.Close()
    End Sub


    ''' <summary>
    ''' Reads options3.dat into the registration, database, backup and display fields; when the file
    ''' is missing or unreadable, it resets the registration fields and writes a new file at once.
    ''' </summary>
    Public Sub Get_Options_Extended()
        Dim strDecrypt, strFile As String
        Dim tmpstr() As String
        Dim SaveOptions As Boolean = False
        If System.IO.File.Exists(StartupPath & "\options3.dat") Then
            Try
                Dim f2 As System.IO.StreamReader
                f2 = System.IO.File.OpenText(StartupPath & "\options3.dat")
                strFile = f2.ReadToEnd
                f2.Close()
                strDecrypt = Decrypt(strFile, "hjfhnz44sd2r", "Text", "MD5", 1, "ddcfnsdftisa232f", 256)
                tmpstr = Strings.Split(strDecrypt, ";")
                intRegister = CShort(tmpstr(0))
                ' When the second field is this literal, the counter is set to 30 from today and
                ' the file is rewritten before any later fields are parsed.
                If (tmpstr(1) = "muie") Then
                    intRegister = 30
                    optDate = Date.Today
                    optRegisterName = ""
                    Save_Options_Extended()
                    Exit Sub
                End If
                intRegisterType = CShort(tmpstr(1))
                optDate = CDate(tmpstr(2))
                optRegisterName = tmpstr(3)

                optUseLocalDatabase = CBool(tmpstr(4))
                optDBServer = tmpstr(5)
                optDBdatabase = tmpstr(6)
                optDBuid = tmpstr(7)
                optDBpwd = tmpstr(8)

                optBackupDate = CDate(tmpstr(9))
                optBackupInterval = CShort(tmpstr(10))
                optColorPledges = CBool(tmpstr(11))
                optLastVerifyDate = CDate(tmpstr(12))
                optJournal = CBool(tmpstr(13))
                ' The current layout gives 16 pieces, with optHebrew at index 14; a record with 15
                ' pieces or fewer takes optHebrew from index 13, the same value as optJournal.
                If tmpstr.Length > 15 Then
                    optHebrew = CBool(tmpstr(14))
                Else
                    optHebrew = CBool(tmpstr(13))
                End If
            Catch e As Exception
                If System.IO.File.Exists(StartupPath & "\options3.dat") Then System.IO.File.Delete(StartupPath & "\options3.dat")
                intRegister = 0
                intRegisterType = 0
                optDate = Date.Today
                optRegisterName = "NOT REGISTERED"
                Save_Options_Extended()
            End Try
        Else
            ' intRegisterType is not reset on this path and keeps its current value.
            intRegister = 0
            optDate = Date.Today
            optRegisterName = "NOT REGISTERED"
            Save_Options_Extended()
        End If
    End Sub
    ''' <summary>
    ''' A missing key file does nothing. The contents are decrypted twice with the same arguments
    ''' and must split into name;type;journal;hebrew.
    ''' </summary>
    Public Sub register(ByVal strFile As String)
        Dim strFile1, strDecrypt1, strDecrypt As String
        Dim tmpstr() As String
        If System.IO.File.Exists(strFile) Then
            Try
                Dim f2 As System.IO.StreamReader
                f2 = System.IO.File.OpenText(strFile)
                strFile1 = f2.ReadToEnd
                f2.Close()
                strDecrypt1 = Decrypt(strFile1, "agfhn##4sr1r", "Text", "MD5", 1, "ttg5nsdf56sa2trf", 256)
                strDecrypt = Decrypt(strDecrypt1, "agfhn##4sr1r", "Text", "MD5", 1, "ttg5nsdf56sa2trf", 256)
                tmpstr = Strings.Split(strDecrypt, ";")
                optRegisterName = tmpstr(0)
                intRegisterType = CShort(tmpstr(1))
                optJournal = CBool(tmpstr(2))
                optHebrew = CBool(tmpstr(3))

                ' Types 0 and 2 register at once. Type 1 registers only when optDBServer and
                ' optDBdatabase are both set; otherwise it saves the decoded name and type but
                ' leaves intRegister unchanged. Any other type sets the fields in memory but shows
                ' no message and saves nothing.
                If intRegisterType = 0 Then
                    MsgBox("Fundraising Organizer is now registered!" & ControlChars.NewLine & "Please restart the application to complete registration!")
                    intRegister = -1
                    optDate = Date.Today
                    Save_Options_Extended()
                ElseIf intRegisterType = 1 Then
                    If optDBServer <> "" And optDBdatabase <> "" Then
                        MsgBox("Fundraising Organizer is now registered!" & ControlChars.NewLine & "Please restart the application to complete registration!")
                        intRegister = -1
                        optDate = Date.Today
                        Save_Options_Extended()
                    Else
                        MsgBox("Registration key is correct, but you must set up the MS-SQL database" & ControlChars.NewLine & "Please set up the MS-SQL database and register again")
                        Save_Options_Extended()
                    End If
                ElseIf intRegisterType = 2 Then
                    MsgBox("Fundraising Organizer is now registered!" & ControlChars.NewLine & "Please restart the application to complete registration!")
                    intRegister = -1
                    optDate = Date.Today
                    Save_Options_Extended()
                End If
            Catch ex As Exception
                optRegisterName = "NOT REGISTERED"
                intRegisterType = 0
                Save_Options_Extended()
                MsgBox("Incorrect Key!")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Counts down from 30 days after optDate. For example, an optDate 10 days ago gives 30 - 10 =
    ''' 20; one 35 days ago gives -5; a future optDate gives more than 30.
    ''' </summary>
    Public Function Generate_intRegister() As Short
        intRegister = 30 - Date.Today.Subtract(optDate).Days
        Return intRegister
    End Function

    ''' <summary>
    ''' Tests the registration state by case number. A number outside 1 to 6 matches no case and
    ''' returns the default False. Case 2 is True unless the key was accepted (-1). Case 4 is True
    ''' for 0, for -1 and for any expired negative count. Case 5 catches optDate lying in the
    ''' future.
    ''' </summary>
    Public Function Condition_intRegister(ByVal no As Short) As Boolean
        Select Case no
            Case 1
                Return intRegisterType = 1
            Case 2
                Return intRegister <> -1
            Case 3
                Return intRegister <> 0
            Case 4
                Return intRegister < 1
            Case 5
                Return intRegister > 30
            Case 6
                Return intRegister > 0
        End Select
    End Function
End Module
End Namespace
