' Writes the preview text to the chosen file path, replacing any existing file, then clears both
' boxes and disables the save button.
Imports System.IO
Namespace fundraising
Partial Public Class frmDonorExport
    Inherits System.Windows.Forms.Form

    Enum exportType
        XMl
        txt
    End Enum

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Cursor = Cursors.WaitCursor
        Try
            ' An empty path only prompts and refocuses the box; nothing is written.
            If txtFile.Text = "" Then
                lblDetails.Text = "Select a file to save"
                txtFile.Focus()
            Else
                ' Needed because FileMode.CreateNew throws when the file already exists.
                If System.IO.File.Exists(txtFile.Text) Then
                    System.IO.File.Delete(txtFile.Text)
                End If
                Dim ioFile As System.IO.Stream
                ioFile = System.IO.File.Open(txtFile.Text, IO.FileMode.CreateNew, IO.FileAccess.Write)
                Dim writer As New System.IO.StreamWriter(ioFile)
                Try
                    writer.Write(txtPreview.Text)
                Finally
                    ' Closing flushes the text and closes the underlying stream, even if Write
                    ' fails.
                    writer.Close()
                End Try
                lblDetails.Text = "Donors exported succesfully"
                txtPreview.Text = ""
                txtFile.Text = ""
                Button2.Enabled = False
            End If
        Finally
            ' Runs even when an exception is thrown, so the wait cursor is always reset.
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
End Namespace
