''' <summary>
''' The users of the Users table: add a user, change a password, delete a user.
''' </summary>
Public Class userHandle

    ''' <summary>
    ''' Loads the grid as soon as the form opens, before any cell click can fill the text boxes.
    ''' </summary>
    Private Sub userHandle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        showUsers()
    End Sub

    ''' <summary>
    ''' Reloads the grid from a fresh DataSet, reusing Module1's shared st, adp, ds1 and r, so
    ''' whatever dg1 showed before is replaced. The Password column is not selected, so passwords
    ''' never reach the grid. Fill opens a closed connection and closes it again, so this works
    ''' whether or not cn is open.
    ''' </summary>
    Sub showUsers()
        st = "select UserId,UserName,UserType from Users order by UserId"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        dg1.DataSource = ds1
        dg1.DataMember = "cha"
    End Sub

    Private Sub dg1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick
        ' A click on the column header gives RowIndex -1. Cells 0 to 2 follow the select's column
        ' order: UserId, UserName, UserType.
        If e.RowIndex < 0 Then Exit Sub
        uid.Text = dg1.Rows(e.RowIndex).Cells(0).Value.ToString
        uname.Text = dg1.Rows(e.RowIndex).Cells(1).Value.ToString
        utyp.Text = dg1.Rows(e.RowIndex).Cells(2).Value.ToString
    End Sub

    Private Sub addUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addUser.Click
        If uid.Text.Trim = "" Or pwd.Text = "" Then
            MsgBox("Empty User Id or Password.")
            Exit Sub
        End If
        Try
            ' ExecuteNonQuery needs an open connection. The Finally block closes cn on every path,
            ' including the early exit for a duplicate id.
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "select UserId from Users where UserId=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", uid.Text.Trim)
            ds1 = New DataSet
            ' Fill returns the number of rows read, so any existing row with this trimmed id
            ' counts as a duplicate.
            If adp.Fill(ds1, "cha") > 0 Then
                MsgBox("Duplicate User Id.")
                Exit Sub
            End If
            ' With no column list, the four values go in by the Users table's column order, and
            ' the ? placeholders bind by position. The parameters must therefore stay in id,
            ' password, name, type order.
            st = "insert into Users values(?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", uid.Text.Trim)
            cmd.Parameters.AddWithValue("?", pwd.Text)
            cmd.Parameters.AddWithValue("?", uname.Text.Trim)
            cmd.Parameters.AddWithValue("?", utyp.Text)
            cmd.ExecuteNonQuery()
            MsgBox("User Added.")
            showUsers()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub changePwd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles changePwd.Click
        If uid.Text.Trim = "" Or pwd.Text = "" Then
            MsgBox("Empty User Id or Password.")
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "update Users set Password=? where UserId=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", pwd.Text)
            cmd.Parameters.AddWithValue("?", uid.Text.Trim)
            ' ExecuteNonQuery gives the number of rows updated, so 0 means no user has this id.
            If cmd.ExecuteNonQuery() = 0 Then MsgBox("No Such User.") Else MsgBox("Password Changed.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub deleUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleUser.Click
        If uid.Text.Trim = "" Then
            MsgBox("Empty User Id.")
            Exit Sub
        End If
        ' Only a Yes answer goes on. The prompt shows the text as typed, while the delete matches
        ' the trimmed id.
        If MsgBox("Delete User " & uid.Text & " ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from Users where UserId=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", uid.Text.Trim)
            cmd.ExecuteNonQuery()
            MsgBox("User Deleted.")
            showUsers()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
End Class
