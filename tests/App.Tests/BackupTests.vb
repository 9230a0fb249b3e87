' Admin > Backup Management (frmDatabaseBackup): the reminder interval, backing up db1.db and
' the restore's question.
Public Class BackupTests
    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so every test starts from the database that
    ''' FreshDatabase lays down.
    ''' </summary>
    Public Sub New()
        FreshDatabase()
    End Sub

    ''' <summary>Runs an action that opens a file dialog, and picks the file in it.</summary>
    Private Sub Choosing(ByVal file As String, ByVal action As Action)
        ' The action blocks while the modal dialog is open. This WinForms timer still ticks every
        ' 100 ms inside that dialog's message loop, so its handler can find the dialog, type the
        ' file name and confirm it.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each frm As Form In Application.OpenForms
                                   ' The file dialog is found by its type name, DialogForm, and
                                   ' only a visible one is handled.
                                   If frm.GetType().Name = "DialogForm" AndAlso frm.Visible Then
                                       ' The timer stops before it acts, so a later tick cannot
                                       ' press the button a second time.
                                       t.Stop()
                                       Dim ok As Button = Nothing
                                       For Each c As Control In frm.Controls
                                           ' Only the editable combo box (DropDown style) takes
                                           ' the file name; the exact type test leaves out
                                           ' controls derived from ComboBox.
                                           If c.GetType() Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = file
                                           ' "Save" is the backup dialog's button and "Open" the
                                           ' restore dialog's.
                                           If TypeOf c Is Button AndAlso (c.Text = "Save" Or c.Text = "Open") Then ok = CType(c, Button)
                                       Next
                                       ok.PerformClick()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        ' Finally disposes the timer even when the action throws, so it never ticks into the next
        ' test.
        Try
            action()
        Finally
            t.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub BackupCopiesTheDatabaseAndRestoreAsksFirst()
        Dim copy As String = IO.Path.Combine(IO.Path.GetTempPath(), "test-backup.bak")
        If IO.File.Exists(copy) Then IO.File.Delete(copy)
        ' The last backup date is set twenty days back, so a backup visibly moves it to today.
        optBackupDate = Date.Today.AddDays(-20)
        Dim f As New frmDatabaseBackup
        f.Show()
        Choosing(copy, Sub() f.cmdBackup.PerformClick())
        Assert.Equal("Backup completed successfully!", f.lblDetails.Text)
        Assert.Equal(IO.File.ReadAllBytes(IO.Path.Combine(StartupPath, "db1.db")), IO.File.ReadAllBytes(copy))
        Assert.Equal(Date.Today, optBackupDate)
        ' Clearing the date and reloading the options proves that today was stored in the database
        ' and not only set in memory.
        optBackupDate = Date.MinValue
        Get_Options_Extended()
        Assert.Equal(Date.Today, optBackupDate)

        ' Answered No, the restore leaves db1.db as it is (Yes copies the backup over it and
        ' ends the program).
        Dim before As Byte() = IO.File.ReadAllBytes(IO.Path.Combine(StartupPath, "db1.db"))
        ' The backup is overwritten with text, so a restore that went ahead would change db1.db
        ' and fail the byte comparison below.
        IO.File.WriteAllText(copy, "not a database")
        Dim asked As Collections.Generic.List(Of String) = Nothing
        ' Choosing answers the file dialog first. Answering then says No to the question and
        ' returns the texts of the message boxes it answered.
        Choosing(copy, Sub() asked = Answering(DialogResult.No, Sub() f.cmdRestore.PerformClick()))
        Assert.Single(asked)
        Assert.Contains("Are you sure you want restore a database?", asked(0))
        Assert.Equal(before, IO.File.ReadAllBytes(IO.Path.Combine(StartupPath, "db1.db")))
        f.Close()
        IO.File.Delete(copy)
    End Sub

    <Fact>
    Public Sub ReminderIntervalIsSavedOrRefused()
        Dim f As New frmDatabaseBackup
        f.Show()
        ' As the asserts show, opt3 saves 14 days and opt2 saves 7; opt5 takes the days typed in
        ' txtDays.
        f.opt3.Checked = True
        f.cmdOK.PerformClick()
        Assert.Equal("Changes Saved!", f.lblDetails.Text)
        Assert.Equal(14, CInt(optBackupInterval))
        f.opt5.Checked = True
        f.txtDays.Text = "0"
        ' The label follows the typed days before OK is pressed, and zero days reads as Disabled.
        Assert.Equal("Disabled", f.lblBackupInterval.Text)
        f.cmdOK.PerformClick()
        ' The form cannot produce 99, so a 0 after reloading shows that the saved value is 0.
        optBackupInterval = 99
        Get_Options_Extended()
        Assert.Equal(0, CInt(optBackupInterval))
        ' A non-number is refused with exactly one message box, and the saved interval stays at 0.
        f.txtDays.Text = "ten"
        Assert.Single(Answering(DialogResult.OK, Sub() f.cmdOK.PerformClick()))
        Assert.Equal(0, CInt(optBackupInterval))
        f.opt2.Checked = True
        f.cmdOK.PerformClick()
        Assert.Equal(7, CInt(optBackupInterval))
        f.Close()
    End Sub
End Class
