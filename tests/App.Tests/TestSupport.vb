' Test support: a fresh db1.db from the shipped schema in the folder the code takes as its
' executable's, and an answerer for the message boxes that the screens show.
Imports System.Collections.Generic
Imports System.Reflection

Public Module TestSupport
    Private made As Boolean

    ''' <summary>Builds db1.db from db1.sql once a run; the options files go to the same folder.</summary>
    Public Sub FreshDatabase()
        StartupPath = IO.Path.GetDirectoryName(Application.ExecutablePath)
        If made Then Return
        Dim db As String = IO.Path.Combine(StartupPath, "db1.db")
        If IO.File.Exists(db) Then IO.File.Delete(db)
        Dim info As New ProcessStartInfo("sqlite3", """" & db & """ "".read 'db1.sql'""")
        info.UseShellExecute = False
        info.WorkingDirectory = StartupPath
        Process.Start(info).WaitForExit()
        made = True
    End Sub

    ''' <summary>Runs an action that may show message boxes; each is answered with the given
    ''' result, and their texts are returned.</summary>
    Public Function Answering(ByVal answer As DialogResult, ByVal action As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim t As New Timer()
        t.Interval = 50
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.GetType().Name.Contains("MessageBox") Then
                                       seen.Add(f.Text & ": " & MessageText(f))
                                       f.DialogResult = answer
                                       f.Close()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Runs an action that shows a modal dialog of type T; when it is up, work fills it
    ''' in and the dialog is closed. Returns the dialog (Nothing if none was shown).</summary>
    Public Function Dialog(Of T As Form)(ByVal work As Action(Of T), ByVal action As Action) As T
        Dim shown As T = Nothing
        Dim tm As New Timer()
        tm.Interval = 50
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms
                                    If TypeOf f Is T AndAlso f.Modal AndAlso f.Visible Then
                                        tm.Stop()
                                        shown = DirectCast(f, T)
                                        work(shown)
                                        f.Close()
                                        Exit For
                                    End If
                                Next
                            End Sub
        tm.Start()
        Try
            action()
        Finally
            tm.Stop()
            tm.Dispose()
        End Try
        Return shown
    End Function

    Private Function MessageText(ByVal f As Form) As String
        For Each fi As FieldInfo In f.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance)
            If fi.FieldType Is GetType(String) AndAlso fi.Name.ToLower().Contains("text") Then Return CStr(fi.GetValue(f))
        Next
        Return ""
    End Function
End Module
