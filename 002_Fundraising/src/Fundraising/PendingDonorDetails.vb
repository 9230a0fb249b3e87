' An empty form that stands in for the donor details screen until its issue brings its five pieces
' (frmDonorDetails.vb, .2, .3, .4 and the designer) into the build.
Namespace fundraising
Public Class frmDonorDetails
    Inherits System.Windows.Forms.Form
    Public DonorID As Short = 0
End Class
End Namespace
