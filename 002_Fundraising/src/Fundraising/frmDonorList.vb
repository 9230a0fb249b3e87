' An empty form that stands in for this screen until the issue that asks for it brings it.
Namespace fundraising
Public Class frmDonorList
    Inherits System.Windows.Forms.Form
End Class
End Namespace
