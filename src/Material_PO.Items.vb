Imports System.Data.OleDb
Partial Public Class Material_PO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Vendors come from both the current and the OLD master table, so a vendor that appears only
    ''' on archived orders is still offered. The list is rebuilt on every click, so newly saved
    ''' vendors show up without reopening the form.
    ''' </summary>
    Private Sub woVen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles woVen.Click
        st = "select distinct Vendor from Material_PO_Master union select distinct Vendor from Material_PO_MasterOLD order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        woVen.Items.Clear()
        For i = 0 To r - 1
            woVen.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString())
        Next
    End Sub

    Private Sub Button2_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        st = "select distinct Commodity from CommoLocation where Commodity like ? union select distinct Commodity from PurchaseItem where Commodity like ? order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ' Two identical parameters are added because OleDb fills the two placeholders by position.
        ' The wildcards on both sides match the typed text anywhere in a commodity name in either
        ' table.
        adp.SelectCommand.Parameters.AddWithValue("?", "%" & woiDes.Text & "%")
        adp.SelectCommand.Parameters.AddWithValue("?", "%" & woiDes.Text & "%")
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        woiDes.Items.Clear()
        For i = 0 To r - 1
            woiDes.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString())
        Next
        ' Opening the drop-down shows the matches at once, with no second click needed.
        woiDes.DroppedDown = True
    End Sub

    ''' <summary>
    ''' The line's tax amounts at their rates on woiAmt, and its net amount.
    ''' </summary>
    Private Sub GSTrat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CGSTrat.Leave, SGSTrat.Leave, IGSTrat.Leave
        Try
            ' Leaving any one rate box recalculates all three taxes. Example: an amount of 1000
            ' with CGST 9, SGST 9 and IGST 0 gives 90.00, 90.00 and 0.00.
            CGSTamt.Text = Format(CDbl(woiAmt.Text) * CDbl(CGSTrat.Text) / 100, "0.00")
            SGSTamt.Text = Format(CDbl(woiAmt.Text) * CDbl(SGSTrat.Text) / 100, "0.00")
            IGSTamt.Text = Format(CDbl(woiAmt.Text) * CDbl(IGSTrat.Text) / 100, "0.00")
            ' Net is summed from the rounded tax texts just written, so the example gives 1180.00.
            ' An empty or non-numeric box makes CDbl throw, and any boxes already written keep
            ' their new values.
            net.Text = Format(CDbl(woiAmt.Text) + CDbl(CGSTamt.Text) + CDbl(SGSTamt.Text) + CDbl(IGSTamt.Text), "0.00")
        Catch ex As Exception
            MsgBox("Wrond Data Input.")
        End Try
    End Sub

    Private Sub GSTrat_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CGSTrat.TextChanged, SGSTrat.TextChanged, IGSTrat.TextChanged, net.TextChanged

    End Sub

    Private Sub sele_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sele.Click
        If po_no.Text = "" Or woiDes.Text.Trim = "" Then
            MsgBox("Item not Selected.")
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The 14 values follow the item table's column order. dg1_CellClick reads cells 1 to
            ' 13 back in this order, and showItem totals columns 3, 5 and 11 to 13, so all three
            ' must change together.
            st = "insert into Material_PO_Item values(?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            cmd = New OleDbCommand(st, cn)
            For Each v As String In New String() {po_no.Text, woiDes.Text.Trim, woiUni.Text, woiQty.Text, woiUpri.Text, woiAmt.Text, woiSit.Text, woiRem.Text, CGSTrat.Text, SGSTrat.Text, IGSTrat.Text, CGSTamt.Text, SGSTamt.Text, IGSTamt.Text}
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " + ex.ToString)
        Finally
            cn.Close()
        End Try
        ' This runs after the Try, so the grid is reloaded whether or not the insert worked.
        ' Converting the number to Long keeps only digits in the SQL text.
        showItem("select * from Material_PO_Item where po_NO=" & CLng(po_no.Text))
    End Sub

    Private Sub dg1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellClick
        ' A header click gives RowIndex -1. At least 14 columns are needed because cells 1 to 13
        ' are read. Cell 0 holds the PO number, which is not copied.
        If e.RowIndex < 0 Or dg1.Columns.Count < 14 Then Exit Sub
        With dg1.Rows(e.RowIndex)
            ' The new-record row holds no values, so it is skipped before any cell is read.
            If .IsNewRow Then Exit Sub
            woiDes.Text = .Cells(1).Value.ToString
            woiUni.Text = .Cells(2).Value.ToString
            woiQty.Text = .Cells(3).Value.ToString
            woiUpri.Text = .Cells(4).Value.ToString
            woiAmt.Text = .Cells(5).Value.ToString
            woiSit.Text = .Cells(6).Value.ToString
            woiRem.Text = .Cells(7).Value.ToString
            CGSTrat.Text = .Cells(8).Value.ToString
            SGSTrat.Text = .Cells(9).Value.ToString
            IGSTrat.Text = .Cells(10).Value.ToString
            CGSTamt.Text = .Cells(11).Value.ToString
            SGSTamt.Text = .Cells(12).Value.ToString
            IGSTamt.Text = .Cells(13).Value.ToString
        End With
    End Sub

    Private Sub deleItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles deleItem.Click
        If po_no.Text = "" Or woiDes.Text.Trim = "" Then
            MsgBox("Item not Selected.")
            Exit Sub
        End If
        ' Only an explicit Yes continues. No, Cancel and closing the box all exit, and No is the
        ' default button.
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Deletes every line of this PO that has that commodity name, so lines with duplicate
            ' names are removed together.
            st = "delete from Material_PO_Item where PO_NO=? and Commodity=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", po_no.Text)
            cmd.Parameters.AddWithValue("?", woiDes.Text.Trim)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " + ex.ToString)
        Finally
            cn.Close()
        End Try
        showItem("select * from Material_PO_Item where po_NO=" & CLng(po_no.Text))
    End Sub

    Private Sub DELETE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DELETE.Click
        If po_no.Text = "" Then
            MsgBox("Empty PO-No/Vender/Ref.No.")
            Exit Sub
        End If
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "select  * from PurchaseMaster WHERE PO_NO=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", po_no.Text)
            Dim ds As New DataSet
            ' This is the same goods-received check as the update. If any PurchaseMaster row
            ' exists for the PO, nothing is deleted.
            If adp.Fill(ds, "cha") <> 0 Then
                MsgBox("GRN already created for the PO-NO. Can Not Be Deleted.")
                Exit Sub
            End If
            ' The header row and all item rows of the PO are removed by the same PO number.
            For Each tbl In {"Material_PO_Master", "Material_PO_Item"}
                st = "delete from " & tbl & " where PO_NO=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", po_no.Text)
                cmd.ExecuteNonQuery()
            Next
            MsgBox("Successfully Delete.")
        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " + ex.ToString)
            Exit Sub
        Finally
            cn.Close()
        End Try
        ' Reached only after a successful delete. The refusal and error paths leave by Exit Sub,
        ' so the deleted-or-refused PO then stays on screen.
        refres_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The header and line boxes back to the designer's values, the grid and totals cleared, the PO
    ''' list reloaded and the next PO number.
    ''' </summary>
    Private Sub refres_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles refres.Click
        ' Text boxes are emptied. The numeric boxes below get "0" so that later CDbl calculations
        ' on them do not throw.
        For Each c As Control In New Control() {po_no, woVen, woAdd, woSit, RefNo, iBy, woiDes, woiUni, woiRem, woiSit}
            c.Text = ""
        Next
        For Each c As Control In New Control() {woiQty, woiUpri, woiAmt, CGSTrat, SGSTrat, IGSTrat, CGSTamt, SGSTamt, IGSTamt, net, tamt, ttax}
            c.Text = "0"
        Next
        woDelCha.Text = "EXTRA"
        woSref.Text = "Verbal"
        woPterm.Text = "Standard"
        woBond.Text = "NA"
        woDti.Text = "Within 3-5 Days"
        woInsp.Text = "NA"
        woGst.Text = "INCLUSIVE"
        woSecDep.Text = "NA"
        woGterm.Text = ""
        woWord.Text = "( woWord )"
        co.Text = "count"
        dg1.DataSource = New DataSet
        ' po_no is empty at this point, so the load finds no preset, reloads the PO list and
        ' suggests the next number.
        Material_PO_Load(sender, e)
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        If po_no.Text = "" Then
            MsgBox("Empty PO-No/Vender/Ref.No.")
            Exit Sub
        End If
        ' Type and stPrint are set before the report form is created and shown.
        Type = "PO"
        ' Unlike the list queries, this join also brings in the GST rate and amount columns. CLng
        ' keeps only a number in the SQL text.
        stPrint = "select m.*,Commodity,Unit,Qty,Rate,Amount,Location,Remark,CGSTRate,SGSTRate,IGSTRate,CGSTAmt,SGSTAmt,IGSTAmt from Material_PO_Master m, Material_PO_Item i where m.PO_NO=i.PO_NO and m.PO_NO=" & CLng(po_no.Text)
        Dim obj As New RepotPRINT
        obj.Show()
    End Sub
End Class
