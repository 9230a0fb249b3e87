Namespace fundraising
Module modDefaultValues

    ' Indices into usrRights, in the order of the 16 flags that SetUserRights writes: each screen's
    ' access right, followed by its delete right where the screen has one (usrRights(1), (3), (7)
    ' and (9) are the delete checks of donors, campaigns, donations and pledges; (15) shows the
    ' special donors).
    Public Const USR_DONOR_X As Short = 0
    Public Const USR_COMPAIGN_X As Short = 2
    Public Const USR_CURRENCY_X As Short = 4
    Public Const USR_CURRENCY_DELETE As Short = 5
    Public Const USR_DONATE_X As Short = 6
    Public Const USR_PLEDGE_X As Short = 8
    Public Const USR_EMAIL_X As Short = 10
    Public Const USR_EMSERVER_X As Short = 11
    Public Const USR_EDITOR_X As Short = 12
    Public Const USR_REPORTS_X As Short = 13
    Public Const USR_ADMIN_X As Short = 14

    ' The stored Payments.Status, the index of frmDonate's cmbStatus; any other is Deleted.
    Public Enum PaymentStatus As Short
        Successful = 0
        Pending = 1
        Canceled = 2
    End Enum

End Module
End Namespace
