Imports System.IO
''' <summary>
''' Copies the database file that Module1.cn opens to a file the user picks.
''' </summary>
Public Class backup

    Private Sub browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles browse.Click
        Dim sf As New SaveFileDialog
        sf.Filter = "Access Database (*.mdb)|*.mdb"
        sf.FileName = "Store-" & Format(Now, "dd-MM-yyyy") & ".mdb"
        If sf.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then fnam.Text = sf.FileName
    End Sub

    Private Sub bkup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bkup.Click
        If fnam.Text.Trim = "" Then
            MsgBox("Choose the Backup File.")
            Exit Sub
        End If
        Try
            ' The database file must not be open while it is copied.
            cn.Close()
            File.Copy(cn.DataSource, fnam.Text.Trim, True)
            MsgBox("Backup Done.")
        Catch ex As Exception
            MsgBox("Backup Failed." & Environment.NewLine & ex.ToString)
        End Try
    End Sub
End Class
