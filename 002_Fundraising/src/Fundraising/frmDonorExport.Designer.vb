Namespace fundraising
Partial Public Class frmDonorExport
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents grbTxtCsv As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbQuote As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbSeparator As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkFirstLine As System.Windows.Forms.CheckBox
    Friend WithEvents txtPreview As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grbColumns As System.Windows.Forms.GroupBox
    Friend WithEvents chk36 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb36 As System.Windows.Forms.ComboBox
    Friend WithEvents chk1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb1 As System.Windows.Forms.ComboBox
    Friend WithEvents chk2 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb2 As System.Windows.Forms.ComboBox
    Friend WithEvents chk3 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb3 As System.Windows.Forms.ComboBox
    Friend WithEvents chk4 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb4 As System.Windows.Forms.ComboBox
    Friend WithEvents chk5 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb5 As System.Windows.Forms.ComboBox
    Friend WithEvents chk6 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb6 As System.Windows.Forms.ComboBox
    Friend WithEvents chk7 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb7 As System.Windows.Forms.ComboBox
    Friend WithEvents chk8 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb8 As System.Windows.Forms.ComboBox
    Friend WithEvents chk9 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb9 As System.Windows.Forms.ComboBox
    Friend WithEvents chk10 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb10 As System.Windows.Forms.ComboBox
    Friend WithEvents chk11 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb11 As System.Windows.Forms.ComboBox
    Friend WithEvents chk12 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb12 As System.Windows.Forms.ComboBox
    Friend WithEvents chk14 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb14 As System.Windows.Forms.ComboBox
    Friend WithEvents chk15 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb15 As System.Windows.Forms.ComboBox
    Friend WithEvents chk16 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb16 As System.Windows.Forms.ComboBox
    Friend WithEvents chk17 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb17 As System.Windows.Forms.ComboBox
End Class
End Namespace
