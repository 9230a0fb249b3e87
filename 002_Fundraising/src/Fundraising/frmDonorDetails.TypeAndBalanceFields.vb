' Declares more control fields for the donor details form, including a currency balance text box
' and combo box and a type combo box.
Option Strict Off
Option Explicit On
Namespace fundraising
Partial Public Class frmDonorDetails
	Inherits System.Windows.Forms.Form

	Friend WithEvents ColumnHeader63 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these controls' events.
    ''' </summary>
    Friend WithEvents txtCurrencyBallance As System.Windows.Forms.TextBox
    Friend WithEvents cmbCurrencyBallance As System.Windows.Forms.ComboBox
	Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents pb As System.Windows.Forms.PictureBox
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox

End Class
End Namespace
