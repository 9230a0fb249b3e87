' Main MDI window of the fundraising program. On load it maximizes itself and runs Set_Up_Form,
' which hides the menu items and toolbar buttons the signed-in user has no rights to, offers the
' scheduled database backup, runs CheckDB for each day since the last verification, and opens the
' donor list for user type 1. Every menu and toolbar handler creates a new child form and makes it
' an MDI child, so repeated clicks open more instances. Sign-out disposes all children, shows the
' login dialog, restores visibility and runs Set_Up_Form again. Rights, options and dates are
' shared with the rest of the program through variables such as usrRights, optBackupDate and
' resWidth.
Imports CrystalDecisions.Windows.Forms

Namespace fundraising

Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pending window messages are handled before the window is maximized and the slow setup
        ' starts.
        System.Windows.Forms.Application.DoEvents()
        Me.WindowState = FormWindowState.Maximized
        ' Both options are set to True on every load, before Set_Up_Form runs.
        optJournal = True
        optHebrew = True
        Set_Up_Form()
    End Sub

    ''' <summary>
    ''' Only ever hides controls and never shows them again, so a second call after sign-out relies
    ''' on itmLogOut_Click restoring visibility first. It also repeats the backup prompt and the
    ''' daily verification, and reopens the donor list for user type 1.
    ''' </summary>
    Private Sub Set_Up_Form()
        Me.Cursor = Cursors.WaitCursor
        ' tbSep4 can be hidden here or by missing e-mail rights further down, so either condition
        ' removes it.
        If intRegister = -1 Then
            itmRegister.Visible = True
            itmRegister.Text = "Registered to " & optRegisterName
            tbSep4.Visible = False
            tbRegister.Visible = False
        End If
        If Not usrRights(USR_DONOR_X) Then
            mnuDonors.Visible = False
            tbDonor.Visible = False
        End If
        If Not usrRights(USR_COMPAIGN_X) Then
            mnuCmp.Visible = False
            tbCmp.Visible = False
        End If
        If Not usrRights(USR_CURRENCY_X) Then
            itmCurrency.Visible = False
            tbCurrency.Visible = False
        End If
        ' The first separator goes only when all three groups it divides are hidden. If any one
        ' right is present it stays.
        If Not usrRights(USR_DONOR_X) And Not usrRights(USR_COMPAIGN_X) And Not usrRights(USR_CURRENCY_X) Then
            tbSep1.Visible = False
        End If
        If Not usrRights(USR_DONATE_X) Then
            itmDonation.Visible = False
            tbDonate.Visible = False
        End If
        If Not usrRights(USR_PLEDGE_X) Then
            itmPledges.Visible = False
            tbPledges.Visible = False
        End If
        ' Same rule for the second separator: hidden only when neither donations nor pledges are
        ' allowed.
        If Not usrRights(USR_DONATE_X) And Not usrRights(USR_PLEDGE_X) Then
            tbSep2.Visible = False
        End If
        If Not usrRights(USR_EMAIL_X) Then
            mnuMail.Visible = False
            tbEmail.Visible = False
            tbSep4.Visible = False
        End If
        If Not usrRights(USR_EMSERVER_X) Then
            itmMailSettings.Visible = False
        End If
        If Not usrRights(USR_EDITOR_X) Then
            itmEditor.Visible = False
        End If
        ' Reports rights control all three report menu items, the toolbar button and the third
        ' separator together.
        If Not usrRights(USR_REPORTS_X) Then
            itmDonorReports.Visible = False
            itmCmpReports.Visible = False
            itmDonateReports.Visible = False
            tbReports.Visible = False
            tbSep3.Visible = False
        End If
        If Not usrRights(USR_ADMIN_X) Then
            mnuAdmin.Visible = False
        End If
        ' Backup management appears only when the database is local. The scheduled backup prompt
        ' below checks the same option.
        If Not optUseLocalDatabase Then
            itmBackupManagement.Visible = False
        End If
        itmLogOut.Text = "Sign Out - " & optUserName

        ' Donar BackUp
        If usrRights(USR_ADMIN_X) And optBackupInterval > 0 And optUseLocalDatabase Then
            ' Days counts whole days and drops the rest, so 6 days 23 hours gives 6. Example: last
            ' backup 10 days ago with an interval of 7 gives BackupDif 10, which takes the second
            ' branch and reports 3 days late. Values below the interval show no prompt.
            Dim BackupDif As Short = Now.Subtract(optBackupDate).Days
            If BackupDif = optBackupInterval Then
                Dim MsgAns As MsgBoxResult
                MsgAns = MsgBox("The scheduled backup is today!" & vbCrLf & "Do you want to backup the dabatase now?", MsgBoxStyle.YesNo, "Backup Warning")
                If MsgAns = MsgBoxResult.Yes Then
                    ' The backup form opens modeless as a child, so setup carries on while it is
                    ' open.
                    Dim frmBackup As New frmDatabaseBackup()
                    frmBackup.MdiParent = Me
                    frmBackup.Show()
                End If
            ElseIf BackupDif > optBackupInterval Then
                Dim MsgAns As MsgBoxResult
                MsgAns = MsgBox("The scheduled backup was posponed with " & BackupDif - optBackupInterval & " days!" & vbCrLf & "Do you want to backup the dabatase now?", MsgBoxStyle.YesNo, "Backup Warning")
                If MsgAns = MsgBoxResult.Yes Then
                    Dim frmBackup As New frmDatabaseBackup()
                    frmBackup.MdiParent = Me
                    frmBackup.Show()
                End If
            End If
        End If

        'Verification for dead tickets
        If Now.Year <> optLastVerifyDate.Year Or Now.Month <> optLastVerifyDate.Month Or Now.Day <> optLastVerifyDate.Day Then
            ' The check before this line runs only when the last verification date is not today.
            Dim frmPro As New frmProgress
            ' Maximum counts whole elapsed days, but the loop runs once per calendar date.
            ' Example: last verified 3 days ago at 18:00 and now 09:00 gives 2 days 15 hours, so
            ' Maximum is 2 while the loop runs 3 times. The guard on the increment keeps Value
            ' within Maximum.
            frmPro.pb.Maximum = (Now - optLastVerifyDate).Days
            frmPro.pb.Value = 0
            frmPro.Show()
            ' optLastVerifyDate moves forward before each CheckDB call, so each date after the
            ' last verified one, up to and including today, is checked exactly once. The
            ' comparison uses .Date, so the time kept by AddDays does not matter.
            While optLastVerifyDate.Date < Now.Date
                optLastVerifyDate = optLastVerifyDate.AddDays(1)
                frmPro.lbl.Text = Format(optLastVerifyDate, DateFormat)
                ' Lets the progress label and bar repaint while CheckDB does its work.
                System.Windows.Forms.Application.DoEvents()
                Call CheckDB(optLastVerifyDate)
                If frmPro.pb.Value + 1 <= frmPro.pb.Maximum Then frmPro.pb.Value += 1
                System.Windows.Forms.Application.DoEvents()
            End While
            ' Runs once, after the loop has brought optLastVerifyDate up to today's date.
            Save_Options_Extended()
            frmPro.Dispose()
        End If
        'END Verification


        If usrType = 1 Then
            ' Only user type 1 gets the donor list opened automatically. This also happens again
            ' after each sign-in.
            Dim frmList As New frmDonorList()
            frmList.MdiParent = Me
            frmList.Show()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub itmClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmClose.Click
        Me.Close()
    End Sub

    Private Sub itmAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmAddUser.Click
        Dim frmUserE As New frmUser
        ' Set as child form.
        frmUserE.MdiParent = Me
        frmUserE.Show()
    End Sub

    Private Sub intAddDonors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles intAddDonors.Click
        Dim frmDonors As New frmDonorDetails()
        ' Set as child form.
        frmDonors.MdiParent = Me
        ' This child is made TopMost, unlike most other child forms here.
        frmDonors.TopMost = True
        frmDonors.Show()
    End Sub

    Private Sub itmAddCmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmAddCmp.Click
        Dim frmCmpE As New frmCmp
        frmCmpE.MdiParent = Me
        frmCmpE.Show()
    End Sub

    Private Sub itmAddDonation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmDonation.Click
        Dim frmDonorsE As New frmDonate
        frmDonorsE.MdiParent = Me
        frmDonorsE.Show()
    End Sub

    Private Sub itmAddPledges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmPledges.Click
        Dim frmPledgesE As New frmPledge
        frmPledgesE.MdiParent = Me
        frmPledgesE.Show()
    End Sub

    Private Sub itmCurrency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmCurrency.Click
        Dim frmCurrencyE As New frmCurrency
        frmCurrencyE.MdiParent = Me
        frmCurrencyE.Show()
    End Sub

    ''' <summary>
    ''' All three report menu items open the same frmReports with nothing to tell them apart. The
    ''' difference lies only in which item was clicked.
    ''' </summary>
    Private Sub itmDonorReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmDonorReports.Click
        Dim frmReportE As New frmReports
        frmReportE.MdiParent = Me
        frmReportE.Show()

    End Sub

    Private Sub itmCmpReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmCmpReports.Click
        Dim frmReportE As New frmReports
        frmReportE.MdiParent = Me
        frmReportE.Show()

    End Sub

    Private Sub itmDonateReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmDonateReports.Click
        Dim frmReportE As New frmReports
        frmReportE.MdiParent = Me
        frmReportE.Show()

    End Sub

    Private Sub itmHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmHelpAbout.Click
        Dim frmAboutE As New frmAbout
        frmAboutE.MdiParent = Me
        frmAboutE.Show()
    End Sub

    Private Sub itmMailMailbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmMailMailbox.Click
        Dim frmMailE As New frmMail
        frmMailE.MdiParent = Me
        frmMailE.Show()
    End Sub

    Private Sub itmMailSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmMailSettings.Click
        Dim frmMailServerE As New frmMailServer
        frmMailServerE.MdiParent = Me
        frmMailServerE.Show()
    End Sub

    Private Sub itmRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmRegister.Click
        Dim frmRegisterE As New frmRegister
        frmRegisterE.MdiParent = Me
        frmRegisterE.Show()
    End Sub

    Private Sub ToolBar2_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar2.ButtonClick
        ' Buttons are chosen by their position in ToolBar2. Indexes with no Case, such as 1, 5 and
        ' 8, do nothing, and reordering the buttons changes which form each one opens.
        Select Case ToolBar2.Buttons.IndexOf(e.Button)
            ' Case 0 and case 2 make their forms TopMost. The menu equivalents do not all do so.
            Case 0
                Dim frmTicketsE As New frmTickets
                frmTicketsE.MdiParent = Me
                frmTicketsE.TopMost = True
                frmTicketsE.Show()
            Case 2
                Dim frmDListE As New frmDonorList
                frmDListE.MdiParent = Me
                frmDListE.TopMost = True
                frmDListE.Show()
            Case 3
                Dim frmCmpE As New frmCmp
                frmCmpE.MdiParent = Me
                frmCmpE.Show()
            Case 4
                Dim frmCurrencyE As New frmCurrency
                frmCurrencyE.MdiParent = Me
                frmCurrencyE.Show()
            Case 6
                Dim frmPledgesE As New frmPledge
                frmPledgesE.MdiParent = Me
                frmPledgesE.Show()
            Case 7
                Dim frmDonorsE As New frmDonate
                frmDonorsE.MdiParent = Me
                frmDonorsE.Show()
            Case 9
                Dim frmReportE As New frmReports
                frmReportE.MdiParent = Me
                frmReportE.Show()
            Case 11
                Dim frmMailE As New frmMail
                frmMailE.MdiParent = Me
                frmMailE.Show()
            Case 13
                Dim frmRegisterE As New frmRegister
                frmRegisterE.MdiParent = Me
                frmRegisterE.Show()
        End Select
    End Sub

    Private Sub itmLogOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmLogOut.Click
        Dim answer As MsgBoxResult
        answer = MsgBox("Are you sure you want to sign out?", MsgBoxStyle.YesNo, "Sign-Out!")
        If answer = MsgBoxResult.Yes Then

            Dim mForm As Form
            ' MdiChildren returns an array, so disposing each form inside the loop does not upset
            ' the iteration.
            For Each mForm In MdiChildren
                mForm.Dispose()
            Next

            ' The main window is hidden while the modal login dialog is up. ShowDialog blocks
            ' until the dialog closes, and then its result field is read.
            Me.Hide()
            Dim frmLoginE As New frmLogin
            frmLoginE.ShowDialog()
            If frmLoginE.result Then
                ' Undoes what Set_Up_Form hides, so the new user's rights start from a fully
                ' visible menu. itmBackupManagement, itmRegister and tbRegister are not reset here
                ' and keep their current visibility. Any control newly hidden in Set_Up_Form needs
                ' a matching line in this list.
                mnuDonors.Visible = True
                tbDonor.Visible = True
                mnuCmp.Visible = True
                tbCmp.Visible = True
                itmCurrency.Visible = True
                tbCurrency.Visible = True
                itmDonation.Visible = True
                tbDonate.Visible = True
                tbSep1.Visible = True
                itmPledges.Visible = True
                tbPledges.Visible = True
                tbSep2.Visible = True
                mnuMail.Visible = True
                tbEmail.Visible = True
                tbSep4.Visible = True
                itmMailSettings.Visible = True
                itmEditor.Visible = True
                itmDonorReports.Visible = True
                itmCmpReports.Visible = True
                itmDonateReports.Visible = True
                tbReports.Visible = True
                tbSep3.Visible = True
                mnuAdmin.Visible = True
                ' The window is shown before Set_Up_Form so its prompts, progress form and donor
                ' list appear over a visible parent. The daily check finds today already verified
                ' and is skipped.
                Me.Show()
                Call Set_Up_Form()
            Else
                ' Nobody signed in: the hidden main window would otherwise keep the program running.
                Me.Close()
            End If
        End If
    End Sub

    Private Sub itmBackupManagement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmBackupManagement.Click
        Dim frmDatabaseE As New frmDatabaseBackup
        frmDatabaseE.MdiParent = Me
        frmDatabaseE.Show()
    End Sub

    Private Sub itmDatabaseSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmDatabaseSetup.Click
        Dim frmDatabaseSetupE As New frmDatabaseSetup
        frmDatabaseSetupE.MdiParent = Me
        frmDatabaseSetupE.Show()
    End Sub

    Private Sub itmEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmEditor.Click
        Dim frmEditorE As New frmEditor
        frmEditorE.MdiParent = Me
        frmEditorE.Show()
    End Sub

    ''' <summary>
    ''' Keeps resWidth and resHeight in step with the window. This also fires when the window is
    ''' maximized at load.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        resWidth = Me.Width
        resHeight = Me.Height
    End Sub

    Private Sub itmMiscTickets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmMiscTickets.Click
        ' Opens the same tickets form as toolbar button 0, but without making it TopMost.
        Dim frmTicketsE As New frmTickets
        frmTicketsE.MdiParent = Me
        frmTicketsE.Show()
    End Sub

    Private Sub itmAdvertisments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmAdvertisments.Click
        ' Lookup lists such as advertisements, titles, occasions, relations and groups each open
        ' as an independent child. No existing instance is reused.
        Dim frmSpamE As New frmSpam
        frmSpamE.MdiParent = Me
        frmSpamE.Show()
    End Sub

    Private Sub itmDonorTitles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmDonorTitles.Click
        Dim frmTitlesE As New frmDonorTitle
        frmTitlesE.MdiParent = Me
        frmTitlesE.Show()
    End Sub

    Private Sub itmDonorOccasion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmDonorOccasion.Click
        Dim frmOccasionsE As New frmOccasionsTypes
        frmOccasionsE.MdiParent = Me
        frmOccasionsE.Show()
    End Sub

    Private Sub itmDonorRelation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmDonorRelation.Click
        Dim frmFamilyE As New frmFamilyRelationTypes
        frmFamilyE.MdiParent = Me
        frmFamilyE.Show()
    End Sub

    Private Sub itmDonorGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmDonorGroups.Click
        Dim frmNewGroupE As New frmDonorGroups
        frmNewGroupE.MdiParent = Me
        frmNewGroupE.Show()
    End Sub

    Private Sub itmJournalView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmJournalView.Click
        ' Each click adds another journal list window, so several can be open at once.
        Dim frmJList As New frmJournalList
        frmJList.MdiParent = Me
        frmJList.Show()
    End Sub

    Private Sub itmAddOrg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmAddOrg.Click
        Dim frmOrgE As New frmOrganizations
        frmOrgE.MdiParent = Me
        frmOrgE.Show()
    End Sub

    Private Sub itmDonationsAccountTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmDonationsAccountTypes.Click
        Dim frmAccountTypes As New frmAccountTypes
        frmAccountTypes.MdiParent = Me
        frmAccountTypes.Show()
    End Sub

    Private Sub itmDonationsAccounts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmDonationsAccounts.Click
        Dim frmAccounts As New frmAccounts
        frmAccounts.MdiParent = Me
        frmAccounts.Show()
    End Sub

    Private Sub itmJournalPageTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmJournalPageTypes.Click
        ' Like the other lookup editors, this form gets its parent set before Show so it opens
        ' inside the main window.
        Dim frmJournalPageTypes As New frmJournalPageTypes
        frmJournalPageTypes.MdiParent = Me
        frmJournalPageTypes.Show()
    End Sub

    Private Sub itmBatches_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmBatches.Click
        ' Batches open the same way, as a new non-modal child on every click.
        Dim frmBatches As New frmBatches
        frmBatches.MdiParent = Me
        frmBatches.Show()
    End Sub
End Class

End Namespace
