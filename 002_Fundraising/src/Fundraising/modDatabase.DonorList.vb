' Fills a donor ListView from a SQL query. The query result is loaded into a DataSet table named
' "Donor", the name column headers are relabelled depending on whether Hebrew names lead, and each
' row becomes one item whose subitems follow a fixed column order. Option Strict Off lets Object
' cells go straight into SubItems.Add and lets SpecialDonor be compared with 1 through late
' binding. Any failure is handed to dbError, and EndUpdate runs in every case.
Option Strict Off
Option Explicit On
Imports System.Data
Imports System.Windows.Forms

Namespace fundraising
Partial Public Module modDatabase

    ''' <summary>
    ''' The query must return DonorID, FirstName, LastName, HFirstName, HLastName, dType, Sex,
    ''' Company, Email, the three phones, Address1, Address2, City, State, Zip, Country and
    ''' SpecialDonor. The list needs at least 18 columns, because headers 16 and 17 are set
    ''' directly. Subitem order is ID, name pair, type, sex, company, email, home, work, mobile,
    ''' address 1 and 2, city, state, zip, country, then the other name pair.
    ''' </summary>
    Public Sub GetListOfDonors(ByRef lv As ListView, ByVal strSQL As String, ByVal HebrewFirst As Boolean)
        ' As a Short, the row counter tops out at 32767; a larger result overflows it and ends in
        ' the Catch.
        Dim I As Short
        Dim lvitem As ListViewItem

        ' Redraw is suspended while rows are added; the Finally block always calls EndUpdate to
        ' balance it.
        lv.BeginUpdate()
        Try
            Dim Donors As New DataSet

            ' Every lookup below uses the table name "Donor" given here.
            Donors = QuerryDatabase(strSQL, "Donor")

            ' Only the items are cleared, so a second call replaces rows rather than appending;
            ' the headers are reassigned below.
            lv.Items.Clear()
            ' Columns 1–2 hold the leading name pair and columns 16–17 the trailing pair, so the
            ' header swap must match the subitem order in the row loop.
            If HebrewFirst Then
                lv.Columns(1).Text = "Hebrew First Name"
                lv.Columns(1).TextAlign = HorizontalAlignment.Right
                lv.Columns(2).Text = "Hebrew Last Name"
                lv.Columns(2).TextAlign = HorizontalAlignment.Right
                lv.Columns(16).Text = "First Name"
                lv.Columns(16).TextAlign = HorizontalAlignment.Left
                lv.Columns(17).Text = "Last Name"
                lv.Columns(17).TextAlign = HorizontalAlignment.Left
            Else
                lv.Columns(1).Text = "First Name"
                lv.Columns(1).TextAlign = HorizontalAlignment.Left
                lv.Columns(2).Text = "Last Name"
                lv.Columns(2).TextAlign = HorizontalAlignment.Left
                ' When HebrewFirst and optHebrew are both false, headers 16 and 17 keep their
                ' earlier text and rows stop after the Country subitem.
                If optHebrew Then
                    lv.Columns(16).Text = "Hebrew First Name"
                    lv.Columns(16).TextAlign = HorizontalAlignment.Right
                    lv.Columns(17).Text = "Hebrew Last Name"
                    lv.Columns(17).TextAlign = HorizontalAlignment.Right
                End If
            End If
            For I = 0 To Donors.Tables("Donor").Rows.Count - 1
                ' The item text, which is the first column, is the DonorID.
                lvitem = lv.Items.Add(Donors.Tables("Donor").Rows(I).Item("DonorID"))
                If HebrewFirst Then
                    If Not IsDBNull(Donors.Tables("Donor").Rows(I).Item("HFirstName")) Then
                        lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("HFirstName"))
                    Else
                        lvitem.SubItems.Add("")
                    End If
                    If Not IsDBNull(Donors.Tables("Donor").Rows(I).Item("HLastName")) Then
                        lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("HLastName"))
                    Else
                        lvitem.SubItems.Add("")
                    End If
                Else
                    lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("FirstName"))
                    lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("LastName"))
                End If

                ' dType and Sex are cast to Short and mapped to display text by GetDonorType and
                ' GetDonorSex, so both cells must hold numeric values.
                lvitem.SubItems.Add(GetDonorType(CType(Donors.Tables("Donor").Rows(I).Item("dType"), Short)))
                lvitem.SubItems.Add(GetDonorSex(CType(Donors.Tables("Donor").Rows(I).Item("Sex"), Short)))
                ' A null optional field becomes an empty subitem rather than being skipped, which
                ' keeps every later subitem under its own header.
                If Not IsDBNull(Donors.Tables("Donor").Rows(I).Item("Company")) Then
                    lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("Company"))
                Else
                    lvitem.SubItems.Add("")
                End If
                If Not IsDBNull(Donors.Tables("Donor").Rows(I).Item("Email")) Then
                    lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("Email"))
                Else
                    lvitem.SubItems.Add("")
                End If
                If Not IsDBNull(Donors.Tables("Donor").Rows(I).Item("PhoneHome")) Then
                    lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("PhoneHome"))
                Else
                    lvitem.SubItems.Add("")
                End If
                If Not IsDBNull(Donors.Tables("Donor").Rows(I).Item("PhoneWork")) Then
                    lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("PhoneWork"))
                Else
                    lvitem.SubItems.Add("")
                End If
                If Not IsDBNull(Donors.Tables("Donor").Rows(I).Item("PhoneMobile")) Then
                    lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("PhoneMobile"))
                Else
                    lvitem.SubItems.Add("")
                End If
                If Not IsDBNull(Donors.Tables("Donor").Rows(I).Item("Address1")) Then
                    lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("Address1"))
                Else
                    lvitem.SubItems.Add("")
                End If
                If Not IsDBNull(Donors.Tables("Donor").Rows(I).Item("Address2")) Then
                    lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("Address2"))
                Else
                    lvitem.SubItems.Add("")
                End If
                If Not IsDBNull(Donors.Tables("Donor").Rows(I).Item("City")) Then
                    lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("City"))
                Else
                    lvitem.SubItems.Add("")
                End If
                If Not IsDBNull(Donors.Tables("Donor").Rows(I).Item("State")) Then
                    lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("State"))
                Else
                    lvitem.SubItems.Add("")
                End If
                If Not IsDBNull(Donors.Tables("Donor").Rows(I).Item("Zip")) Then
                    lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("Zip"))
                Else
                    lvitem.SubItems.Add("")
                End If
                If Not IsDBNull(Donors.Tables("Donor").Rows(I).Item("Country")) Then
                    lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("Country"))
                Else
                    lvitem.SubItems.Add("")
                End If
                ' The trailing name pair is the opposite of the leading one: English names when
                ' Hebrew leads, otherwise Hebrew names only when optHebrew is set.
                If HebrewFirst Then
                    lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("FirstName"))
                    lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("LastName"))
                Else
                    If optHebrew Then
                        If Not IsDBNull(Donors.Tables("Donor").Rows(I).Item("HFirstName")) Then
                            lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("HFirstName"))
                        Else
                            lvitem.SubItems.Add("")
                        End If
                        If Not IsDBNull(Donors.Tables("Donor").Rows(I).Item("HLastName")) Then
                            lvitem.SubItems.Add(Donors.Tables("Donor").Rows(I).Item("HLastName"))
                        Else
                            lvitem.SubItems.Add("")
                        End If
                    End If
                End If
                ' A SpecialDonor value of 1 paints the row yellow; any other value leaves the
                ' default background.
                If Donors.Tables("Donor").Rows(I).Item("SpecialDonor") = 1 Then
                    lvitem.BackColor = Color.Yellow
                End If
                ' The DonorID is also kept in Tag, so a caller can read the ID without parsing the
                ' item text.
                lvitem.Tag = Donors.Tables("Donor").Rows(I).Item("DonorID")
            Next I
            ' The DataSet is disposed only on the success path, since an exception jumps past this
            ' line.
            Donors.Dispose()

        Catch ex As Exception
            ' Query errors, missing columns and failed casts all land here. Rows added before the
            ' failure stay in the list.
            dbError()
        Finally
            ' This runs after both success and error, so the list always resumes drawing.
            lv.EndUpdate()
        End Try
    End Sub

End Module
End Namespace
