' Maintains journal page types through a list view and a set of edit fields. SetMode(1) clears the
' fields, reloads the list and enables only Button2 (add); SetMode(2) follows a selection, which
' copies the chosen row into the fields and remembers its Tag in TypeID, then enables Button3
' (update) and Button4 (delete or restore). Every write checks the price and name first, then
' calls InsertJournalPageType or UpdateJournalPageType, and then returns to one of the two modes.
' Toggling chkDeleted reloads the list and changes Button4's caption.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Namespace fundraising
Public Class frmJournalPageTypes
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Holds 1 or 2, as last passed to SetMode.
  ''' </summary>
  Dim mode As Short
  ''' <summary>
  ''' Holds the Tag of the last selected list item. ClearAll does not reset it, but in mode 1 the
  ''' buttons that use it are disabled.
  ''' </summary>
  Dim TypeID As Short

  Private Sub frmJournalPageTypes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    SetMode(1)
  End Sub

  Public Sub SetMode(ByVal intMode As Short)
    mode = intMode
    If mode = 1 Then
      ClearAll()
      ' Because True is -1 in VB, -1 * Checked gives 1 when chkDeleted is ticked and 0 when it is
      ' not.
      Call GetListOfJournalPageTypes(lvTypes, -1 * chkDeleted.Checked, -1)
      Button2.Enabled = True
      Button4.Enabled = False
      Button3.Enabled = False
    Else
      Button2.Enabled = False
      Button4.Enabled = True
      Button3.Enabled = True
    End If
    ' The caption follows chkDeleted in both modes. When ticked, Button4 reads "Delete" and
    ' Button4_Click writes an active value of 0.
    If chkDeleted.Checked Then
      Button4.Text = "Delete"
    Else
      Button4.Text = "Restore"
    End If
  End Sub

  Private Sub ClearAll()
    lblDetails.Text = ""
    txtName.Text = ""
    ' Resetting to "0" rather than blank lets a new type pass the price check without further
    ' input.
    txtPrice.Text = "0"
    txtCID.Text = ""
    chkActive.Checked = True
  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    Me.Close()
  End Sub

  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    Dim isAddOK As Boolean
    isAddOK = True
    Me.Cursor = Cursors.WaitCursor

    ' An empty or non-numeric price is rejected before the name is checked, so "Default Price
    ' incorrect!" takes precedence over "Name error!".
    If txtPrice.Text <> "" Then
      If IsNumeric(txtPrice.Text) = False Then
        isAddOK = False
      End If
    Else
      isAddOK = False
    End If
    If isAddOK Then
      If txtName.Text = "" Then
        lblDetails.Text = "Name error!"
      Else
        Dim arrFieldsToInsert(3)
        ' The texts go on as typed (InsertJournalPageType escapes their quotes). The price is
        ' not quoted; it only passes once IsNumeric accepts it.
        arrFieldsToInsert(0) = txtName.Text
        arrFieldsToInsert(1) = txtPrice.Text
        arrFieldsToInsert(2) = txtCID.Text
        ' Stores 1 for a ticked box and 0 for an unticked one.
        arrFieldsToInsert(3) = -1 * chkActive.Checked

        If InsertJournalPageType(arrFieldsToInsert) Then
          SetMode(1)
          lblDetails.Text = "Journal Page Type Added"
        Else
          lblDetails.Text = "Add Error!"
        End If
      End If
    Else
      lblDetails.Text = "Default Price incorrect!"
    End If
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    Dim isUpdateOK As Boolean
    isUpdateOK = True
    Me.Cursor = Cursors.WaitCursor

    If txtPrice.Text <> "" Then
      If IsNumeric(txtPrice.Text) = False Then
        isUpdateOK = False
      End If
    Else
      isUpdateOK = False
    End If
    If isUpdateOK Then
      If txtName.Text = "" Then
        lblDetails.Text = "Name error!"
      ElseIf TypeID = 1 And chkActive.Checked = False Then
        lblDetails.Text = "You can't delete the default Journal Page Type"
      Else
        If UpdateJournalPageType(TypeID, txtName.Text, txtPrice.Text, txtCID.Text, -1 * chkActive.Checked) Then
          ' The list is reloaded with TypeID in place of -1, and mode 2 is kept, so the edited
          ' values stay in the fields.
          Call GetListOfJournalPageTypes(lvTypes, -1 * chkDeleted.Checked, TypeID)
          SetMode(2)
          lblDetails.Text = "Journal Page Type Updated"
        Else
          lblDetails.Text = "Update Error!"
        End If
      End If
    Else
      lblDetails.Text = "Default Price incorrect!"
    End If
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
    Dim isUpdateOK As Boolean
    isUpdateOK = True
    Me.Cursor = Cursors.WaitCursor

    If txtPrice.Text <> "" Then
      If IsNumeric(txtPrice.Text) = False Then
        isUpdateOK = False
      End If
    Else
      isUpdateOK = False
    End If
    If isUpdateOK Then
      If txtName.Text = "" Then
        lblDetails.Text = "Name error!"
      ElseIf TypeID = 1 Then
        lblDetails.Text = "You can't delete the default Journal Page Type"
      Else
        ' All edit fields are sent back along with the new flag. When chkDeleted is ticked, Not
        ' True is False, which gives 0; when unticked, it gives 1.
        If UpdateJournalPageType(TypeID, txtName.Text, txtPrice.Text, txtCID.Text, -1 * Not chkDeleted.Checked) Then
          SetMode(1)
          If chkDeleted.Checked = True Then
            lblDetails.Text = "Journal Page Type Deleted"
          Else
            lblDetails.Text = "Journal Page Type Restored"
          End If
        Else
          If chkDeleted.Checked = True Then
            lblDetails.Text = "Delete Error"
          Else
            lblDetails.Text = "Restore Error"
          End If
        End If
      End If
    Else
      lblDetails.Text = "Default Price incorrect!"
    End If
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
    SetMode(1)
  End Sub

  Private Sub lvTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvTypes.SelectedIndexChanged
    ' The event also fires when the selection is cleared. That case is ignored, so the fields and
    ' mode stay as they were.
    If lvTypes.SelectedItems.Count > 0 Then
      Me.Cursor = Cursors.WaitCursor
      TypeID = lvTypes.SelectedItems(0).Tag

      Dim rsTypeInfo As New DataSet

      If GetJournalPageTypeInfo(rsTypeInfo, TypeID) Then

        lblDetails.Text = ""
        ' Assumes the returned table has at least one row whenever the lookup succeeds.
        ' PageTypeName and PageTypeActive are used without a DBNull check.
        txtName.Text = rsTypeInfo.Tables(0).Rows(0).Item("PageTypeName")
        If Not IsDBNull(rsTypeInfo.Tables(0).Rows(0).Item("DefaultPrice")) Then
          txtPrice.Text = rsTypeInfo.Tables(0).Rows(0).Item("DefaultPrice")
        Else
          txtPrice.Text = ""
        End If
        If Not IsDBNull(rsTypeInfo.Tables(0).Rows(0).Item("cPageTypeID")) Then
          txtCID.Text = rsTypeInfo.Tables(0).Rows(0).Item("cPageTypeID")
        Else
          txtCID.Text = ""
        End If
        ' Relies on Option Strict Off to convert the stored value to Boolean.
        chkActive.Checked = rsTypeInfo.Tables(0).Rows(0).Item("PageTypeActive")

        SetMode(2)
      Else
        ' A failed lookup falls back to mode 1, which clears the fields and reloads the list.
        SetMode(1)
      End If
      Me.Cursor = Cursors.Default
    End If
  End Sub

  Private Sub chkDeleted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDeleted.CheckedChanged
    SetMode(1)
  End Sub

End Class
End Namespace
