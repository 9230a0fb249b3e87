' Declares the designer-built controls and a few fields for a donor export form. The constructor
' builds every control through InitializeComponent, and Dispose releases the designer's component
' container. The controls are check box and combo box pairs that share a number (13 and 18 to 35),
' plus an XML group box with a schema check box, a save-file dialog and a button. The public donor
' array and count can be read and set by other code.
Option Strict Off
Option Explicit On
Namespace fundraising
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDonorExport
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()
		' InitializeComponent must run after the base constructor and before anything touches the
		' WithEvents fields, which stay Nothing until it has run.
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Owned components are released only on an explicit Dispose; on the finalizer path
		' Disposing is False and they are left alone.
		If Disposing Then
			' The container can be Nothing when the designer created no container-owned
			' components, so it is checked before use.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form is disposed in both cases, whatever the value of Disposing.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents chk18 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb18 As System.Windows.Forms.ComboBox
	Friend WithEvents chk19 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb19 As System.Windows.Forms.ComboBox
	Friend WithEvents chk20 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb20 As System.Windows.Forms.ComboBox
	Friend WithEvents chk21 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb21 As System.Windows.Forms.ComboBox
	Friend WithEvents chk22 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb22 As System.Windows.Forms.ComboBox
	Friend WithEvents chk23 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb23 As System.Windows.Forms.ComboBox
	Friend WithEvents chk24 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb24 As System.Windows.Forms.ComboBox
	Friend WithEvents chk25 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb25 As System.Windows.Forms.ComboBox
	Friend WithEvents chk26 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb26 As System.Windows.Forms.ComboBox
	Friend WithEvents chk27 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb27 As System.Windows.Forms.ComboBox
	Friend WithEvents chk28 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb28 As System.Windows.Forms.ComboBox
	Friend WithEvents chk13 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb13 As System.Windows.Forms.ComboBox
	Friend WithEvents chk29 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb29 As System.Windows.Forms.ComboBox
	Friend WithEvents chk30 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb30 As System.Windows.Forms.ComboBox
	Friend WithEvents grbXML As System.Windows.Forms.GroupBox
	Friend WithEvents chkSchema As System.Windows.Forms.CheckBox
	Friend WithEvents sFile As System.Windows.Forms.SaveFileDialog
	Friend WithEvents Button4 As System.Windows.Forms.Button
	Friend WithEvents chk31 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb31 As System.Windows.Forms.ComboBox
	Friend WithEvents chk32 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb32 As System.Windows.Forms.ComboBox
	Friend WithEvents chk33 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb33 As System.Windows.Forms.ComboBox
	Friend WithEvents chk34 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb34 As System.Windows.Forms.ComboBox
	Friend WithEvents chk35 As System.Windows.Forms.CheckBox
	Friend WithEvents cmb35 As System.Windows.Forms.ComboBox
#End Region 

	Dim filter As String

	Dim type As exportType
	''' <summary>
	''' An upper bound of 10000 gives 10001 Short elements, indexed 0 through 10000.
	''' </summary>
	Public iDonor(10000) As Short
	''' <summary>
	''' Public, so other code can set the count alongside iDonor; nothing in this class links the
	''' two.
	''' </summary>
	Public DonorsNo As Short
End Class
End Namespace
