''' <summary>
''' Opening balances: one CommoLocation row per item and location (0 Location, 1 Commodity,
''' 2 OpeningQty, 3 opening date, 4 Unit, 5 Rate, 6 to 8 the CGST, SGST and IGST rates), which the
''' other forms read by position.
''' </summary>
Public Class SetOpening

    ''' <summary>
    ''' The grid and both lists are filled once when the form opens.
    ''' </summary>
    Private Sub SetOpening_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        showItem()
    End Sub

    ''' <summary>
    ''' Reloads every CommoLocation row into the grid and rebuilds both lists. Save and delete call
    ''' it afterwards so the form shows what is stored. The data adapter opens a closed connection
    ''' for the fill and closes it again, so this also works while cn is closed.
    ''' </summary>
    Sub showItem()
        st = "select * from CommoLocation order by Commodity,Location"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        dg1.DataSource = ds1
        dg1.DataMember = "cha"
        loc.Items.Clear()
        comm.Items.Clear()
        ' The Contains checks add each location and item only once. Rows arrive sorted by item, so
        ' the item list comes out sorted and the location list follows first appearance.
        For Each row As DataRow In ds1.Tables("cha").Rows
            If Not loc.Items.Contains(row.Item(0).ToString) Then loc.Items.Add(row.Item(0).ToString)
            If Not comm.Items.Contains(row.Item(1).ToString) Then comm.Items.Add(row.Item(1).ToString)
        Next
    End Sub

    Private Sub dg1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick
        ' A click on the header row gives index -1 and loads nothing.
        If e.RowIndex < 0 Then Exit Sub
        ' Copies the clicked row into the edit boxes by column position, so a save rewrites that
        ' item and location pair.
        loc.Text = dg1.Rows(e.RowIndex).Cells(0).Value.ToString
        comm.Text = dg1.Rows(e.RowIndex).Cells(1).Value.ToString
        oqty.Text = dg1.Rows(e.RowIndex).Cells(2).Value.ToString
        odat.Text = dg1.Rows(e.RowIndex).Cells(3).Value.ToString
        uni.Text = dg1.Rows(e.RowIndex).Cells(4).Value.ToString
        rat.Text = dg1.Rows(e.RowIndex).Cells(5).Value.ToString
        CGSTrat.Text = dg1.Rows(e.RowIndex).Cells(6).Value.ToString
        SGSTrat.Text = dg1.Rows(e.RowIndex).Cells(7).Value.ToString
        IGSTrat.Text = dg1.Rows(e.RowIndex).Cells(8).Value.ToString
    End Sub

    Private Sub saveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveItem.Click
        If loc.Text.Trim = "" Or comm.Text.Trim = "" Then
            MsgBox("Empty Item or Location.")
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' An existing item and location pair is replaced.
            st = "delete from CommoLocation where Commodity=? and Location=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", comm.Text.Trim)
            cmd.Parameters.AddWithValue("?", loc.Text.Trim)
            cmd.ExecuteNonQuery()
            ' Nine positional markers take the values in the column order of CommoLocation. If
            ' this insert fails, the delete above has already run and the pair is left with no
            ' row.
            st = "insert into CommoLocation values(?,?,?,?,?,?,?,?,?)"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", loc.Text.Trim)
            cmd.Parameters.AddWithValue("?", comm.Text.Trim)
            ' Val reads the leading number of the text and ignores the rest: "12.5 kg" gives 12.5,
            ' and an empty or non-numeric box gives 0.
            cmd.Parameters.AddWithValue("?", Val(oqty.Text))
            cmd.Parameters.AddWithValue("?", odat.Text)
            cmd.Parameters.AddWithValue("?", uni.Text.Trim)
            cmd.Parameters.AddWithValue("?", Val(rat.Text))
            cmd.Parameters.AddWithValue("?", Val(CGSTrat.Text))
            cmd.Parameters.AddWithValue("?", Val(SGSTrat.Text))
            cmd.Parameters.AddWithValue("?", Val(IGSTrat.Text))
            cmd.ExecuteNonQuery()
            MsgBox("Saved.")
            showItem()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub deleItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleItem.Click
        If loc.Text.Trim = "" Or comm.Text.Trim = "" Then
            MsgBox("Empty Item or Location.")
            Exit Sub
        End If
        ' Only an explicit Yes goes on to the delete.
        If MsgBox("Delete " & comm.Text & " at " & loc.Text & " ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from CommoLocation where Commodity=? and Location=?"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", comm.Text.Trim)
            cmd.Parameters.AddWithValue("?", loc.Text.Trim)
            cmd.ExecuteNonQuery()
            showItem()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub
End Class
