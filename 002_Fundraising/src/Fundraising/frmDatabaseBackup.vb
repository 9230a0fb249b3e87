' Lets the user view and change the automatic backup interval, and copies the application's
' database file out to a chosen backup file or back in from one. On load, Set_Up_Form reads the
' shared optBackupInterval and optBackupDate into the labels and ticks the matching radio button.
' From then on the radio-button and textbox handlers keep lblBackupInterval holding the pending
' interval, which cmdOK reads back, stores in optBackupInterval and saves with
' Save_Options_Extended. Backup copies db1.db from the startup folder and records today's date.
' Restore overwrites db1.db and then ends the process.
Imports System.IO

Namespace fundraising
Public Class frmDatabaseBackup

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmDatabaseBackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Set_Up_Form()
    End Sub
    ''' <summary>
    ''' Maps the stored interval onto the controls: 1, 7, 14 and 30 tick opt1 to opt4, and any other
    ''' value, 0 included, ticks opt5 and shows the number in txtDays. Ticking a button raises its
    ''' CheckedChanged handler, so those handlers also run from here.
    ''' </summary>
    Private Sub Set_Up_Form()
        lblLastBackupDate.Text = CStr(optBackupDate)
        If optBackupInterval = 0 Then
            lblBackupInterval.Text = "Disabled"
            lblDetailsDays.Visible = False
        Else
            lblBackupInterval.Text = CStr(optBackupInterval)
            lblDetailsDays.Visible = True
        End If
        If optBackupInterval = 1 Then
            opt1.Checked = True
            opt2.Checked = False
            opt3.Checked = False
            opt4.Checked = False
            opt5.Checked = False
        ElseIf optBackupInterval = 7 Then
            opt1.Checked = False
            opt2.Checked = True
            opt3.Checked = False
            opt4.Checked = False
            opt5.Checked = False
        ElseIf optBackupInterval = 14 Then
            opt1.Checked = False
            opt2.Checked = False
            opt3.Checked = True
            opt4.Checked = False
            opt5.Checked = False
        ElseIf optBackupInterval = 30 Then
            opt1.Checked = False
            opt2.Checked = False
            opt3.Checked = False
            opt4.Checked = True
            opt5.Checked = False
        Else
            opt1.Checked = False
            opt2.Checked = False
            opt3.Checked = False
            opt4.Checked = False
            opt5.Checked = True
            ' With an interval of 0, txtDays shows "0", which txtDays_TextChanged turns into
            ' "Disabled" in the label.
            txtDays.Text = CStr(optBackupInterval)
        End If
    End Sub

    ''' <summary>
    ''' Each fixed-interval handler writes its day count into lblBackupInterval, the value cmdOK
    ''' later saves, and locks the custom box. The Integer is implicitly converted to its text, so 1
    ''' becomes "1".
    ''' </summary>
    Private Sub opt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1.CheckedChanged
        txtDays.Text = ""
        txtDays.Enabled = False
        lblBackupInterval.Text = 1
        lblDetailsDays.Visible = True
    End Sub

    Private Sub opt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt2.CheckedChanged
        txtDays.Text = ""
        txtDays.Enabled = False
        lblBackupInterval.Text = 7
        lblDetailsDays.Visible = True
    End Sub

    Private Sub opt3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt3.CheckedChanged
        txtDays.Text = ""
        txtDays.Enabled = False
        lblBackupInterval.Text = 14
        lblDetailsDays.Visible = True
    End Sub

    Private Sub opt4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt4.CheckedChanged
        txtDays.Text = ""
        txtDays.Enabled = False
        lblBackupInterval.Text = 30
        lblDetailsDays.Visible = True
    End Sub

    Private Sub opt5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt5.CheckedChanged
        ' The custom box is seeded from the saved interval, not from earlier typing; with 14
        ' saved, choosing opt5 shows "14".
        txtDays.Text = CStr(optBackupInterval)
        txtDays.Enabled = True
        If txtDays.Text = "0" Then
            lblBackupInterval.Text = "Disabled"
            lblDetailsDays.Visible = False
        Else
            lblBackupInterval.Text = txtDays.Text
            lblDetailsDays.Visible = True
        End If
    End Sub

    Private Sub txtDays_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDays.TextChanged
        ' Only the exact text "0" means disabled. Blank or other text goes to the label unchanged
        ' and is checked when OK is clicked.
        If txtDays.Text = "0" Then
            lblBackupInterval.Text = "Disabled"
            lblDetailsDays.Visible = False
        Else
            lblBackupInterval.Text = txtDays.Text
            lblDetailsDays.Visible = True
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' The label holds the pending choice, and "Disabled" maps back to 0. Blank or non-numeric
        ' text such as "abc" fails IsNumeric, so the user is warned and returned to the box.
        Dim interval As String = lblBackupInterval.Text
        If interval = "Disabled" Then interval = "0"
        If Not IsNumeric(interval) Then
            MsgBox("Interval error!")
            txtDays.Focus()
        Else
            ' The text is implicitly converted for optBackupInterval. Set_Up_Form then re-selects
            ' the buttons, so typing 7 in the custom box moves the selection to opt2.
            optBackupInterval = interval
            Save_Options_Extended()
            Set_Up_Form()
            lblDetails.Text = "Changes Saved!"
        End If
    End Sub

    Private Sub cmdBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackup.Click
        With sFile
            ' The default name uses unpadded date numbers, so month 3 and day 5 give "3-5".
            .FileName = "backup_" & Date.Today.Month & "-" & Date.Today.Day & "-" & Date.Today.Year & ".bak"
            .OverwritePrompt = True
            .Filter = "All Files|*.*|Backup Files (*)|*;*.bak"
            .FilterIndex = 2
            If .ShowDialog = DialogResult.OK Then

                ' Overwrite is allowed because the dialog has already asked. If the copy throws,
                ' the backup date is not updated or saved.
                File.Copy(Application.StartupPath & "\db1.db", sFile.FileName, True)
                optBackupDate = Date.Today
                Save_Options_Extended()
                lblDetails.Text = "Backup completed successfully!"
            End If
        End With
    End Sub

    Private Sub cmdRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestore.Click
        With oFile
            .CheckFileExists = True
            .ShowReadOnly = True
            .Filter = "All Files|*.*|Backup Files|*.bak"
            .FilterIndex = 2
            If .ShowDialog = DialogResult.OK Then
                Dim question As MsgBoxResult
                ' A restore replaces the live database, so the user must confirm it first.
                question = MsgBox("Using a previously backed-up database will delete the changes" & vbCrLf & "made since backup date until now!" & vbCrLf & "Are you sure you want restore a database?", MsgBoxStyle.YesNo, "Warning!")
                If question = MsgBoxResult.Yes Then
                    ' End stops the application at once, so the restored file is only used once
                    ' the user starts the program again.
                    File.Copy(oFile.FileName, Application.StartupPath & "\db1.db", True)
                    MsgBox("The database was restored successfully!" & vbCrLf & "You have to restart the application for the changes to apply!", MsgBoxStyle.Critical, "Database Restored Successfully!")
                    End
                End If
            End If
        End With
    End Sub
End Class
End Namespace
