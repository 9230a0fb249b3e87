' An empty form that stands in for this screen until the issue that asks for it brings it.
Namespace fundraising
Public Class frmDonorDetails
    Inherits System.Windows.Forms.Form
    Public DonorID As Short = 0
End Class
End Namespace
