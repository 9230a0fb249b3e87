' Empty forms that stand in for screens later open issues deliver; each leaves this file when its
' issue brings the real screen.
Namespace fundraising
Public Class frmDonorDetails
    Inherits System.Windows.Forms.Form
    Public DonorID As Short = 0
End Class
Public Class frmDonorList
    Inherits System.Windows.Forms.Form
End Class
Public Class frmUser
    Inherits System.Windows.Forms.Form
End Class
Public Class frmCurrency
    Inherits System.Windows.Forms.Form
End Class
Public Class frmReports
    Inherits System.Windows.Forms.Form
End Class
Public Class frmAbout
    Inherits System.Windows.Forms.Form
End Class
Public Class frmMail
    Inherits System.Windows.Forms.Form
End Class
Public Class frmMailServer
    Inherits System.Windows.Forms.Form
End Class
Public Class frmDatabaseSetup
    Inherits System.Windows.Forms.Form
End Class
Public Class frmAccountTypes
    Inherits System.Windows.Forms.Form
End Class
Public Class frmTendersChecks
    Inherits System.Windows.Forms.Form
    Public DefaultName As String = ""
    Public DonorID As Short = 0
    Public CheckID As Short = 0
End Class
End Namespace
