''' <summary>
''' Login dialog. A user id and password that match a Users row set Module1's uuid, uuname and
''' utype; without a login the program ends.
''' </summary>
Public Class login
    Private loggedIn As Boolean = False

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        Try
            st = "select UserId,UserName,UserType from Users where UserId=? and Password=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", uid.Text.Trim)
            adp.SelectCommand.Parameters.AddWithValue("?", pwd.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            If r = 0 Then
                MsgBox("Wrong User Id or Password.")
                pwd.Text = ""
                Exit Sub
            End If
            uuid = ds1.Tables("cha").Rows(0).Item(0).ToString
            uuname = ds1.Tables("cha").Rows(0).Item(1).ToString
            utype = ds1.Tables("cha").Rows(0).Item(2).ToString
            loggedIn = True
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' MainMenu ignores the dialog's result, so closing it without a login ends the program.
    ''' </summary>
    Private Sub login_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not loggedIn Then Environment.Exit(0)
    End Sub
End Class
