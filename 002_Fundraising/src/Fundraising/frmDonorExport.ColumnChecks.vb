' Keeps 36 combo boxes so that each shows either "-", meaning none, or a whole number from 1 to
' 36, and no two show the same number. Ticking a check box fills its paired combo with the lowest
' number no combo shows yet, and unticking sets it back to "-". The verify routine handles one
' combo at a time. It resets text that is not an in-range integer, then takes that number away
' from any other box that held it. All state lives in the controls' Text and Tag properties, and a
' separate button closes the form.
Namespace fundraising
Partial Public Class frmDonorExport
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Cleans up one combo, then keeps its number unique. Text that fails Integer.TryParse, such as
	''' "abc" or an empty box, becomes "-". So does text that parses to a value outside 1 to 36,
	''' such as "0" or "40". In both cases the routine exits without touching the other boxes. A
	''' valid number wins over any box that held it first: if cmb is set to "7" while cmb12 already
	''' shows "7", cmb12 becomes "-".
	''' </summary>
	Private Sub verify(ByVal cmb As ComboBox)
		If cmb.Text <> "-" Then
			Dim n As Integer
			' n serves only to test that the text parses; the range check below converts the text
			' again with CInt.
			If Integer.TryParse(cmb.Text, n) = False Then
				cmb.Text = "-"
				Exit Sub
			End If
			' TryParse above has already succeeded, so CInt here yields the same value n holds. Or
			' evaluates both sides, and neither side throws.
			If CInt(cmb.Text) < 1 Or CInt(cmb.Text) > 36 Then
				cmb.Text = "-"
				Exit Sub
			End If
		End If
		' Tag tells the passed combo apart from the others, so the box being checked never clears
		' itself; this relies on all 36 combos having distinct Tag values. Matching is by text, so
		' "07" and "7" are not treated as equal. When cmb shows "-", these lines only rewrite
		' boxes that already show "-", which changes nothing.
		If cmb.Tag <> cmb1.Tag And cmb.Text = cmb1.Text Then cmb1.Text = "-"
		If cmb.Tag <> cmb2.Tag And cmb.Text = cmb2.Text Then cmb2.Text = "-"
		If cmb.Tag <> cmb3.Tag And cmb.Text = cmb3.Text Then cmb3.Text = "-"
		If cmb.Tag <> cmb4.Tag And cmb.Text = cmb4.Text Then cmb4.Text = "-"
		If cmb.Tag <> cmb5.Tag And cmb.Text = cmb5.Text Then cmb5.Text = "-"
		If cmb.Tag <> cmb6.Tag And cmb.Text = cmb6.Text Then cmb6.Text = "-"
		If cmb.Tag <> cmb7.Tag And cmb.Text = cmb7.Text Then cmb7.Text = "-"
		If cmb.Tag <> cmb8.Tag And cmb.Text = cmb8.Text Then cmb8.Text = "-"
		If cmb.Tag <> cmb9.Tag And cmb.Text = cmb9.Text Then cmb9.Text = "-"
		If cmb.Tag <> cmb10.Tag And cmb.Text = cmb10.Text Then cmb10.Text = "-"
		If cmb.Tag <> cmb11.Tag And cmb.Text = cmb11.Text Then cmb11.Text = "-"
		If cmb.Tag <> cmb12.Tag And cmb.Text = cmb12.Text Then cmb12.Text = "-"
		If cmb.Tag <> cmb13.Tag And cmb.Text = cmb13.Text Then cmb13.Text = "-"
		If cmb.Tag <> cmb14.Tag And cmb.Text = cmb14.Text Then cmb14.Text = "-"
		If cmb.Tag <> cmb15.Tag And cmb.Text = cmb15.Text Then cmb15.Text = "-"
		If cmb.Tag <> cmb16.Tag And cmb.Text = cmb16.Text Then cmb16.Text = "-"
		If cmb.Tag <> cmb17.Tag And cmb.Text = cmb17.Text Then cmb17.Text = "-"
		If cmb.Tag <> cmb18.Tag And cmb.Text = cmb18.Text Then cmb18.Text = "-"
		If cmb.Tag <> cmb19.Tag And cmb.Text = cmb19.Text Then cmb19.Text = "-"
		If cmb.Tag <> cmb20.Tag And cmb.Text = cmb20.Text Then cmb20.Text = "-"
		If cmb.Tag <> cmb21.Tag And cmb.Text = cmb21.Text Then cmb21.Text = "-"
		If cmb.Tag <> cmb22.Tag And cmb.Text = cmb22.Text Then cmb22.Text = "-"
		If cmb.Tag <> cmb23.Tag And cmb.Text = cmb23.Text Then cmb23.Text = "-"
		If cmb.Tag <> cmb24.Tag And cmb.Text = cmb24.Text Then cmb24.Text = "-"
		If cmb.Tag <> cmb25.Tag And cmb.Text = cmb25.Text Then cmb25.Text = "-"
		If cmb.Tag <> cmb26.Tag And cmb.Text = cmb26.Text Then cmb26.Text = "-"
		If cmb.Tag <> cmb27.Tag And cmb.Text = cmb27.Text Then cmb27.Text = "-"
		If cmb.Tag <> cmb28.Tag And cmb.Text = cmb28.Text Then cmb28.Text = "-"
		If cmb.Tag <> cmb29.Tag And cmb.Text = cmb29.Text Then cmb29.Text = "-"
		If cmb.Tag <> cmb30.Tag And cmb.Text = cmb30.Text Then cmb30.Text = "-"
		If cmb.Tag <> cmb31.Tag And cmb.Text = cmb31.Text Then cmb31.Text = "-"
		If cmb.Tag <> cmb32.Tag And cmb.Text = cmb32.Text Then cmb32.Text = "-"
		If cmb.Tag <> cmb33.Tag And cmb.Text = cmb33.Text Then cmb33.Text = "-"
		If cmb.Tag <> cmb34.Tag And cmb.Text = cmb34.Text Then cmb34.Text = "-"
		If cmb.Tag <> cmb35.Tag And cmb.Text = cmb35.Text Then cmb35.Text = "-"
		If cmb.Tag <> cmb36.Tag And cmb.Text = cmb36.Text Then cmb36.Text = "-"
	End Sub

	''' <summary>
	''' Finds the lowest number from 1 to 36 that no combo currently shows. Each pass assumes r is
	''' free, and any combo whose text equals r marks it as taken. r is advanced on every pass,
	''' including the pass that finds a free value, which is why r - 1 is returned. Example: with
	''' "1", "2" and "4" in use, the passes for 1 and 2 fail and the pass for 3 succeeds, leaving r
	''' at 4, so 3 is returned. If all 36 numbers are in use, the loop stops with r at 37 and 36 is
	''' returned.
	''' </summary>
	Private Function get_value() As String
		Dim r As Short = 1
		Dim found As Boolean = False
		' And evaluates both conditions on every pass; the loop ends on the first free value or
		' once r passes 36.
		Do While r <= 36 And found = False
			found = True
			If cmb1.Text = CStr(r) Then found = False
			If cmb2.Text = CStr(r) Then found = False
			If cmb3.Text = CStr(r) Then found = False
			If cmb4.Text = CStr(r) Then found = False
			If cmb5.Text = CStr(r) Then found = False
			If cmb6.Text = CStr(r) Then found = False
			If cmb7.Text = CStr(r) Then found = False
			If cmb8.Text = CStr(r) Then found = False
			If cmb9.Text = CStr(r) Then found = False
			If cmb10.Text = CStr(r) Then found = False

			If cmb11.Text = CStr(r) Then found = False
			If cmb12.Text = CStr(r) Then found = False
			If cmb13.Text = CStr(r) Then found = False
			If cmb14.Text = CStr(r) Then found = False
			If cmb15.Text = CStr(r) Then found = False
			If cmb16.Text = CStr(r) Then found = False
			If cmb17.Text = CStr(r) Then found = False
			If cmb18.Text = CStr(r) Then found = False
			If cmb19.Text = CStr(r) Then found = False
			If cmb20.Text = CStr(r) Then found = False

			If cmb21.Text = CStr(r) Then found = False
			If cmb22.Text = CStr(r) Then found = False
			If cmb23.Text = CStr(r) Then found = False
			If cmb24.Text = CStr(r) Then found = False
			If cmb25.Text = CStr(r) Then found = False
			If cmb26.Text = CStr(r) Then found = False
			If cmb27.Text = CStr(r) Then found = False
			If cmb28.Text = CStr(r) Then found = False
			If cmb29.Text = CStr(r) Then found = False
			If cmb30.Text = CStr(r) Then found = False

			If cmb31.Text = CStr(r) Then found = False
			If cmb32.Text = CStr(r) Then found = False
			If cmb33.Text = CStr(r) Then found = False
			If cmb34.Text = CStr(r) Then found = False
			If cmb35.Text = CStr(r) Then found = False
			If cmb36.Text = CStr(r) Then found = False
			r = r + 1
		Loop
		' The Short result is converted to a String on return, so callers receive text such as "3"
		' that compares directly with combo Text.
		Return r - 1
	End Function

	''' <summary>
	''' Closes the form without reading or checking any combo values.
	''' </summary>
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		Close()
	End Sub


	''' <summary>
	''' Ticking assigns the next free number through get_value, so boxes are numbered in the order
	''' they are ticked. Example: ticking chk5 and then chk2 gives cmb5 "1" and cmb2 "2". If chk5 is
	''' then unticked and chk9 ticked, cmb9 gets "1".
	''' </summary>
	Private Sub chk1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk1.CheckedChanged
		If chk1.Checked Then
			' get_value skips numbers already shown, so the assigned value only collides with
			' another box when 1 to 36 are all in use.
			cmb1.Text = get_value()
		Else
			' Unticking does not renumber the remaining boxes, so gaps can appear. A freed number
			' is offered next only if it is the lowest gap.
			cmb1.Text = "-"
		End If
	End Sub


	Private Sub chk2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk2.CheckedChanged
		If chk2.Checked Then
			cmb2.Text = get_value()
		Else
			cmb2.Text = "-"
		End If
	End Sub

	''' <summary>
	''' Each handler writes only its own paired combo; every other box keeps its number.
	''' </summary>
	Private Sub chk3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk3.CheckedChanged
		If chk3.Checked Then
			cmb3.Text = get_value()
		Else
			cmb3.Text = "-"
		End If
	End Sub

	Private Sub chk4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk4.CheckedChanged
		' Assigning Text here replaces whatever was typed into cmb4 before, and verify is not
		' called on this path.
		If chk4.Checked Then
			cmb4.Text = get_value()
		Else
			cmb4.Text = "-"
		End If
	End Sub

	Private Sub chk5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk5.CheckedChanged
		If chk5.Checked Then
			cmb5.Text = get_value()
		Else
			cmb5.Text = "-"
		End If
	End Sub

	Private Sub chk6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk6.CheckedChanged
		If chk6.Checked Then
			cmb6.Text = get_value()
		Else
			cmb6.Text = "-"
		End If
	End Sub

	Private Sub chk7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk7.CheckedChanged
		If chk7.Checked Then
			cmb7.Text = get_value()
		Else
			cmb7.Text = "-"
		End If
	End Sub

	Private Sub chk8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk8.CheckedChanged
		If chk8.Checked Then
			cmb8.Text = get_value()
		Else
			cmb8.Text = "-"
		End If
	End Sub

	Private Sub chk9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk9.CheckedChanged
		If chk9.Checked Then
			cmb9.Text = get_value()
		Else
			cmb9.Text = "-"
		End If
	End Sub

	Private Sub chk10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk10.CheckedChanged
		If chk10.Checked Then
			cmb10.Text = get_value()
		Else
			cmb10.Text = "-"
		End If
	End Sub

	Private Sub chk11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk11.CheckedChanged
		If chk11.Checked Then
			cmb11.Text = get_value()
		Else
			cmb11.Text = "-"
		End If
	End Sub

	Private Sub chk12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk12.CheckedChanged
		If chk12.Checked Then
			cmb12.Text = get_value()
		Else
			cmb12.Text = "-"
		End If
	End Sub

	Private Sub chk13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk13.CheckedChanged
		If chk13.Checked Then
			cmb13.Text = get_value()
		Else
			cmb13.Text = "-"
		End If
	End Sub

	Private Sub chk14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk14.CheckedChanged
		If chk14.Checked Then
			cmb14.Text = get_value()
		Else
			cmb14.Text = "-"
		End If
	End Sub

	Private Sub chk15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk15.CheckedChanged
		If chk15.Checked Then
			cmb15.Text = get_value()
		Else
			cmb15.Text = "-"
		End If
	End Sub

	Private Sub chk16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk16.CheckedChanged
		If chk16.Checked Then
			cmb16.Text = get_value()
		Else
			cmb16.Text = "-"
		End If
	End Sub

	Private Sub chk17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk17.CheckedChanged
		If chk17.Checked Then
			cmb17.Text = get_value()
		Else
			cmb17.Text = "-"
		End If
	End Sub

	Private Sub chk18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk18.CheckedChanged
		If chk18.Checked Then
			cmb18.Text = get_value()
		Else
			cmb18.Text = "-"
		End If
	End Sub

	Private Sub chk19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk19.CheckedChanged
		If chk19.Checked Then
			cmb19.Text = get_value()
		Else
			cmb19.Text = "-"
		End If
	End Sub

	Private Sub chk20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk20.CheckedChanged
		If chk20.Checked Then
			cmb20.Text = get_value()
		Else
			cmb20.Text = "-"
		End If
	End Sub

	Private Sub chk21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk21.CheckedChanged
		If chk21.Checked Then
			cmb21.Text = get_value()
		Else
			cmb21.Text = "-"
		End If
	End Sub

	Private Sub chk22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk22.CheckedChanged
		If chk22.Checked Then
			cmb22.Text = get_value()
		Else
			cmb22.Text = "-"
		End If
	End Sub

	Private Sub chk23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk23.CheckedChanged
		If chk23.Checked Then
			cmb23.Text = get_value()
		Else
			cmb23.Text = "-"
		End If
	End Sub

	Private Sub chk24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk24.CheckedChanged
		If chk24.Checked Then
			cmb24.Text = get_value()
		Else
			cmb24.Text = "-"
		End If
	End Sub

	Private Sub chk25_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk25.CheckedChanged
		If chk25.Checked Then
			cmb25.Text = get_value()
		Else
			cmb25.Text = "-"
		End If
	End Sub

	Private Sub chk26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk26.CheckedChanged
		If chk26.Checked Then
			cmb26.Text = get_value()
		Else
			cmb26.Text = "-"
		End If
	End Sub

	Private Sub chk27_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk27.CheckedChanged
		If chk27.Checked Then
			cmb27.Text = get_value()
		Else
			cmb27.Text = "-"
		End If
	End Sub

	Private Sub chk28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk28.CheckedChanged
		If chk28.Checked Then
			cmb28.Text = get_value()
		Else
			cmb28.Text = "-"
		End If
	End Sub

	Private Sub chk29_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk29.CheckedChanged
		If chk29.Checked Then
			cmb29.Text = get_value()
		Else
			cmb29.Text = "-"
		End If
	End Sub

	Private Sub chk30_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk30.CheckedChanged
		If chk30.Checked Then
			cmb30.Text = get_value()
		Else
			cmb30.Text = "-"
		End If
	End Sub

	Private Sub chk31_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk31.CheckedChanged
		If chk31.Checked Then
			cmb31.Text = get_value()
		Else
			cmb31.Text = "-"
		End If
	End Sub

	Private Sub chk32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk32.CheckedChanged
		If chk32.Checked Then
			cmb32.Text = get_value()
		Else
			cmb32.Text = "-"
		End If
	End Sub

	Private Sub chk33_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk33.CheckedChanged
		If chk33.Checked Then
			cmb33.Text = get_value()
		Else
			cmb33.Text = "-"
		End If
	End Sub

	Private Sub chk34_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk34.CheckedChanged
		' If cmb34 already shows a number when ticked, get_value counts that number as in use, so
		' the box may receive a different one. Example: cmb34 shows "3" while "1" and "2" are used
		' elsewhere; ticking gives "4" and leaves 3 free.
		If chk34.Checked Then
			cmb34.Text = get_value()
		Else
			' Setting "-" releases this box's number and leaves chk34 and cmb34 in the same
			' unassigned state as at the start.
			cmb34.Text = "-"
		End If
	End Sub

End Class
End Namespace
