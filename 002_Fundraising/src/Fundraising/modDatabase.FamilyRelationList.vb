' Fills a ListView with every family relation of one donor, one item per relation row in
' Donors_Family_Relations. For each relation it works out which member is the other party, then
' reads that person's details either from Donors (when DD is 1) or from Donors_Family_Members.
' Both lookups write the same columns in the same order. The relation ID is stored in each item's
' Tag so the caller can find the chosen relation, and an item can be pre-selected. Any database
' error goes to dbError, and the ListView's update batch is always closed in Finally.
Imports Finisar.SQLite
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports fundraising.modFunctions
Namespace fundraising
Partial Public Module modDatabase

	''' <summary>
	''' SelectID defaults to -1, which selects nothing unless some relation's idRelation is -1. lv
	''' is passed ByRef, but the method only changes the control's contents and never swaps the
	''' reference.
	''' </summary>
	Public Sub GetListOfFamilyRelations(ByRef lv As ListView, ByVal DonorID As Int16, Optional ByVal SelectID As Int16 = -1)
		Dim donor, dfr As DataSet
		Dim lvi As ListViewItem
		Dim idMember As Int16
		' BeginUpdate holds back repainting while many sub-items are added. The matching EndUpdate
		' sits in Finally, so the control is released even when a query throws.
		lv.BeginUpdate()
		Try
			dfr = New DataSet
            ' A relation is stored once, with the donor in either Member1 or Member2, so both
            ' columns are matched. Member2 holds a donor only when DD is 1.
            Dim strSQL As String = "SELECT * FROM [Donors_Family_Relations] WHERE (Member1 = " & DonorID & " OR (Member2 = " & DonorID & " AND DD = 1))"
            dfr = QuerryDatabase(strSQL, "DFR") ' Family Relations

            ' The list is cleared only after the relation query has returned. If that query fails,
            ' control jumps to Catch and the items already shown are kept.
            lv.Items.Clear()

            ' An empty result leaves an empty list. The counter is Int16, so it can only index
            ' rows up to 32767.
            For x As Int16 = 0 To (dfr.Tables("DFR").Rows.Count - 1)
                ' The first column is the readable relation type, built from idType.
                lvi = lv.Items.Add(GetFamilyRelationTypeString(dfr.Tables("DFR").Rows(x).Item("idType")))
                ' DD decides which table the other person lives in, and it fills the second column
                ' with "Yes" or "NO". Either way it is followed by the same fourteen detail
                ' columns, so rows from both branches line up.
                If dfr.Tables("DFR").Rows(x).Item("DD") = 1 Then
                    lvi.SubItems.Add("Yes")
                    ' Picks the member who is not DonorID. For example, with DonorID 5, a row with
                    ' Member1=5 and Member2=9 gives 9, and a row with Member1=9 and Member2=5 also
                    ' gives 9.
                    If dfr.Tables("DFR").Rows(x).Item("Member1") = DonorID Then
                        idMember = dfr.Tables("DFR").Rows(x).Item("Member2")
                    Else
                        idMember = dfr.Tables("DFR").Rows(x).Item("Member1")
                    End If

                    donor = New DataSet
                    ' Rows(0) expects exactly one matching donor. If nothing matches, an exception
                    ' goes to dbError, and the list keeps only the items added before the failure.
                    donor = QuerryDatabase("SELECT * FROM Donors WHERE DonorID = " & idMember, "Donor")
                    ' Column order after Yes/NO is FirstName, LastName, donor type, sex, Company,
                    ' Email, PhoneHome, PhoneWork, PhoneMobile, Address1, Address2, City, State,
                    ' Zip and Country.
                    lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("FirstName"))
                    lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("LastName"))
                    lvi.SubItems.Add(GetDonorType(donor.Tables("Donor").Rows(0).Item("dType")))
                    lvi.SubItems.Add(GetDonorSex(donor.Tables("Donor").Rows(0).Item("Sex")))
                    ' A DBNull field is written as an empty string rather than skipped. Skipping
                    ' it would shift every later value into the wrong column.
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("Company")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("Company"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("Email")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("Email"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("PhoneHome")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("PhoneHome"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("PhoneWork")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("PhoneWork"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("PhoneMobile")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("PhoneMobile"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("Address1")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("Address1"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("Address2")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("Address2"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("City")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("City"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("State")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("State"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("Zip")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("Zip"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("Country")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("Country"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    ' Each lookup DataSet is disposed once its single row has been copied into
                    ' sub-items.
                    donor.Dispose()
                Else
                    lvi.SubItems.Add("NO")
                    ' The same choice of other member as in the donor branch. Here the ID is a
                    ' MemberID in Donors_Family_Members rather than a DonorID.
                    If dfr.Tables("DFR").Rows(x).Item("Member1") = DonorID Then
                        idMember = dfr.Tables("DFR").Rows(x).Item("Member2")
                    Else
                        idMember = dfr.Tables("DFR").Rows(x).Item("Member1")
                    End If

                    donor = New DataSet
                    ' Family-member rows are read with the same column names as Donors, including
                    ' dType and Sex, and decoded with the same helper functions.
                    donor = QuerryDatabase("SELECT * FROM Donors_Family_Members WHERE MemberID = " & idMember, "Donor")
                    lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("FirstName"))
                    lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("LastName"))
                    lvi.SubItems.Add(GetDonorType(donor.Tables("Donor").Rows(0).Item("dType")))
                    lvi.SubItems.Add(GetDonorSex(donor.Tables("Donor").Rows(0).Item("Sex")))
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("Company")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("Company"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("Email")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("Email"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("PhoneHome")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("PhoneHome"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("PhoneWork")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("PhoneWork"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("PhoneMobile")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("PhoneMobile"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("Address1")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("Address1"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("Address2")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("Address2"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("City")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("City"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("State")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("State"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("Zip")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("Zip"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    If IsDBNull(donor.Tables("Donor").Rows(0).Item("Country")) = False Then
                        lvi.SubItems.Add(donor.Tables("Donor").Rows(0).Item("Country"))
                    Else
                        lvi.SubItems.Add("")
                    End If
                    donor.Dispose()
                End If
                ' Tag holds idRelation, so callers can get back to the relation row from a
                ' selected item without reading the display text.
                lvi.Tag = dfr.Tables("DFR").Rows(x).Item("idRelation")
                ' Tag is an Object, so this comparison with the Int16 SelectID is late-bound. With
                ' SelectID 12, only the item whose relation ID is 12 is selected.
                If SelectID = lvi.Tag Then
                    lvi.Selected = True
                End If
            Next
            ' Select gives the ListView focus, so a pre-selected item shows as highlighted.
            lv.Select()
            dfr.Dispose()

		Catch ex As Exception
			' Any failure ends up here, whether in a query, a missing row or a type conversion,
			' and dbError handles it. Items added before the failure stay in the list.
			dbError()
		Finally
			' Runs on success and on error, closing the BeginUpdate batch so the control repaints.
			lv.EndUpdate()
		End Try
	End Sub
End Module
End Namespace
