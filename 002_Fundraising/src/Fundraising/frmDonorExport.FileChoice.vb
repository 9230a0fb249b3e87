' Lets the user pick an export format and the target file for the donor export form. The two radio
' handlers show the matching option group, set the shared filter and type fields, and clear any
' chosen path. The browse button reads filter and type, so whatever file it offers and names
' always follows the last radio selected. Loading the form fills the combo texts with their
' defaults and selects the first separator and quote entries.
Option Explicit On

Imports System.Xml
Imports SQLite.NET

Namespace fundraising
Partial Public Class frmDonorExport
    Inherits System.Windows.Forms.Form

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        grbTxtCsv.Visible = True
        grbXML.Visible = False
        ' The text filter comes first and CSV second; the browse handler relies on this order when
        ' it turns FilterIndex into an extension.
        filter = "txt Files|*.txt|csv Files|*.csv"
        type = exportType.txt
        ' Clearing the path keeps a file picked under the other format from staying in the box.
        txtFile.Text = ""
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        grbTxtCsv.Visible = False
        grbXML.Visible = True
        filter = "XML Files|*.xml"
        type = exportType.XMl
        txtFile.Text = ""
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        With sFile
            .FileName = ""
            .OverwritePrompt = True
            .Filter = filter
            ' FilterIndex is one-based, so 2 preselects CSV when the text/CSV filter is active.
            .FilterIndex = 2
            ' The name is only adjusted and copied to txtFile on OK, so cancelling leaves the
            ' earlier path in place.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                If type = exportType.txt Then
                    ' FilterIndex now holds the filter the user ended on, so a name like report
                    ' becomes report.txt under index 1 or report.csv under index 2.
                    If .FilterIndex = 1 Then
                        If Not .FileName.EndsWith(".txt") Then
                            .FileName += ".txt"
                        End If
                    Else
                        If Not .FileName.EndsWith(".csv") Then
                            .FileName += ".csv"
                        End If
                    End If
                Else
                    ' XML has a single filter, so the extension is forced to .xml regardless of
                    ' FilterIndex.
                    If Not .FileName.EndsWith(".xml") Then
                        .FileName += ".xml"
                    End If
                End If
                txtFile.Text = .FileName
            End If
        End With

    End Sub


    Private Sub frmDonorExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call Setup_Start()
        cmbSeparator.SelectedIndex = 0
        cmbQuote.SelectedIndex = 0
    End Sub

    Private Sub Setup_Start()
        ' On a fresh form, cmb1 through cmb35 show their own position as text, and cmb36 shows a
        ' dash.
        cmb1.Text = "1"
        cmb2.Text = "2"
        cmb3.Text = "3"
        cmb4.Text = "4"
        cmb5.Text = "5"
        cmb6.Text = "6"
        cmb7.Text = "7"
        cmb8.Text = "8"
        cmb9.Text = "9"
        cmb10.Text = "10"
        cmb11.Text = "11"
        cmb12.Text = "12"
        cmb13.Text = "13"
        cmb14.Text = "14"
        cmb15.Text = "15"
        cmb16.Text = "16"
        cmb17.Text = "17"
        cmb18.Text = "18"
        cmb19.Text = "19"
        cmb20.Text = "20"
        cmb21.Text = "21"
        cmb22.Text = "22"
        cmb23.Text = "23"
        cmb24.Text = "24"
        cmb25.Text = "25"
        cmb26.Text = "26"
        cmb27.Text = "27"
        cmb28.Text = "28"
        cmb29.Text = "29"
        cmb30.Text = "30"
        cmb31.Text = "31"
        cmb32.Text = "32"
        cmb33.Text = "33"
        cmb34.Text = "34"
        cmb35.Text = "35"
        cmb36.Text = "-"
    End Sub


End Class
End Namespace
