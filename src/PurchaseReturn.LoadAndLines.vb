Imports System.Data.OleDb
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The reset in new_inv_Click runs first, so the two date pickers are set to today after it,
    ''' whatever it leaves in them.
    ''' </summary>
    Private Sub PurchaseReturn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        new_inv_Click(sender, e)
        cdat.Value = Now.Date
        purdat.Value = Now.Date
    End Sub

    Private Sub cnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnew.Click
        new_inv_Click(sender, e)
    End Sub

    Private Sub SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAVE.Click
        saveMaster_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The list of purchase numbers is re-queried on every click, so purchases saved since the form
    ''' opened still show up, in PurchaseId order.
    ''' </summary>
    Private Sub cNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.Click
        st = "select PurchaseId from PurchaseMaster order by PurchaseId"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cNo.Items.Clear()
        For i = 0 To r - 1
            cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Loads the purchase (header and lines) and its return, if one is saved.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        ' Columns are read by position from select *, so the column order of PurchaseMaster and
        ' PurchaseMasterRetu must match these indexes.
        Try
            st = "select * from PurchaseMaster where PurchaseId=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
            ds1 = New DataSet
            ' A number typed into cNo that matches no purchase stops here, before any grid or
            ' return field is touched.
            If adp.Fill(ds1, "cha") = 0 Then
                MsgBox("Invalid Purchase No.")
                Exit Sub
            End If
            With ds1.Tables("cha").Rows(0)
                purdat.Text = .Item(1).ToString
                cBuy.Text = .Item(2).ToString
                cAdd.Text = .Item(3).ToString
                tno.Text = .Item(4).ToString
                RefNo.Text = .Item(6).ToString
                invDetail.Text = .Item(9).ToString
                invDat.Text = .Item(10).ToString
                po_Date.Text = .Item(11).ToString
                po_no.Text = .Item(12).ToString
            End With
            st = "select * from PurchaseItem where PurchaseId=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")
            ' Column 1 of each purchase line fills comm; comm_SelectedIndexChanged later finds the
            ' dg1 row by that same column.
            dg1.DataSource = ds
            dg1.DataMember = "cha"
            co.Text = "No.=" & r
            comm.Items.Clear()
            For i = 0 To r - 1
                comm.Items.Add(ds.Tables("cha").Rows(i).Item(1).ToString)
            Next
            st = "select * from PurchaseMasterRetu where PurchaseId=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
            ds1 = New DataSet
            ' With no saved return header, saveMaster is shown and pur_gb1 disabled; bsave_1
            ' refuses to add lines while saveMaster is visible, so the header must be saved before
            ' any return line.
            If adp.Fill(ds1, "cha") = 0 Then
                saveMaster.Visible = True
                pur_gb1.Enabled = False
            Else
                With ds1.Tables("cha").Rows(0)
                    cdat.Text = .Item(1).ToString
                    crem.Text = .Item(5).ToString
                    ctim.Text = .Item(6).ToString
                    GTOT.Text = .Item(8).ToString
                    tcsRat.Text = .Item(13).ToString
                    tcsAmt.Text = .Item(15).ToString
                End With
                pur_gb1.Enabled = True
                saveMaster.Visible = False
            End If
            showReturnItems()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The return's lines into dg2 (read back by dg2_CellDoubleClick), with their count, total
    ''' quantity and total net amount.
    ''' </summary>
    Sub showReturnItems()
        st = "select * from PurchaseItemRetu where PurchaseId=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
        Dim ds As New DataSet
        r = adp.Fill(ds, "cha")
        dg2.DataSource = ds
        dg2.DataMember = "cha"
        co2.Text = "No.=" & r
        Dim q, b As Double
        For i = 0 To r - 1
            q += Val(ds.Tables("cha").Rows(i).Item(4).ToString)
            b += Val(ds.Tables("cha").Rows(i).Item(11).ToString)
        Next
        totQ.Text = Format(q, "0.000")
        totB.Text = Format(b, "0.00")
        ' finalAmt runs after totQ and totB are refreshed, so every add or delete of a line ends
        ' here with the totals updated.
        finalAmt()
    End Sub

    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        If cNo.Items.Count = 0 Then Exit Sub
        ' IndexOf gives -1 when cNo.Text is not in the list, so this button then jumps to the
        ' first item. downMemo stops in that case.
        Dim iPos As Integer = cNo.Items.IndexOf(cNo.Text)
        If iPos = cNo.Items.Count - 1 Then Exit Sub
        cNo.Text = cNo.Items(iPos + 1)
    End Sub

    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        If cNo.Items.Count = 0 Then Exit Sub
        Dim iPos As Integer = cNo.Items.IndexOf(cNo.Text)
        ' The check also covers -1, so an unlisted number is left as it is.
        If iPos <= 0 Then Exit Sub
        cNo.Text = cNo.Items(iPos - 1)
    End Sub

    Private Sub comm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm.SelectedIndexChanged
        For Each line As DataGridViewRow In dg1.Rows
            ' IsNewRow skips the grid's blank entry row, and only the first row whose commodity
            ' matches is passed to pickLine.
            If Not line.IsNewRow AndAlso line.Cells(1).Value.ToString = comm.Text Then
                pickLine(line)
                Exit For
            End If
        Next
    End Sub

    Private Sub comm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm.Click

    End Sub

    Private Sub comm_RegionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comm.RegionChanged

    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    Private Sub rat_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rat.TextChanged

    End Sub

    Private Sub ckg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckg.TextChanged

    End Sub

    Private Sub rd11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd11.CheckedChanged

    End Sub

    Private Sub rd33_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd33.CheckedChanged

    End Sub

    Private Sub tno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tno.SelectedIndexChanged

    End Sub

    Private Sub rat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rat.Leave
        Try
            ' The text boxes are converted implicitly, so a blank or non-numeric rate or quantity
            ' throws and shows the message instead. For example, a rate of 12.5 and a quantity of
            ' 4 give "50.00".
            amt.Text = Format(rat.Text * qt.Text, "0.00")
        Catch ex As Exception
            MsgBox("Wrond Data Input.")
        End Try
    End Sub

    Private Sub ckg_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckg.Leave
        Try
            ' For example, bag 50 and ckg 200 give qt 100. A non-numeric entry throws and is
            ' reported.
            qt.Text = bag.Text * ckg.Text / 100
        Catch ex As Exception
            MsgBox("Wrond Data Input.")
        End Try
    End Sub

    Private Sub rd11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd11.Click
        po_no.Enabled = True
        po_no.Text = ""
    End Sub

    Private Sub rd33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd33.Click
        lna.Text = ""
        cBuy.Text = ""
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' A zero from LedgerId is treated as meaning no ledger exists for the typed name.
        If LedgerId(cBuy.Text) = 0 Then MsgBox(cBuy.Text + " Invalid Ledger. Create New Ledger.")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim sop As New SetOpening
        sop.Show()
    End Sub

    Private Sub creaSunCr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles creaSunCr.Click
        ' The ledger form opens prefilled with the buyer name under "Sundry Creditors", with updat
        ' hidden.
        Dim lg As New LedgerEntry
        lg.rIn.Checked = True
        lg.leg.Text = cBuy.Text
        lg.grp.Text = "Sundry Creditors"
        lg.updat.Visible = False
        lg.Show()
    End Sub

    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        sumSelected(dg1)
    End Sub

    Private Sub bsave_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bsave_1.Click
        ' Four checks share one message: the header is unsaved, or the commodity, GRN number or a
        ' positive quantity is missing.
        If saveMaster.Visible Or comm.Text.Trim = "" Or grnNo.Text = "" Or Val(qt.Text) <= 0 Then
            MsgBox(" Empty Field Data.")
            Exit Sub
        End If
        ' The quantity is capped by what has not been returned yet. For example, with 10 purchased
        ' and 4 already returned, 7 is rejected and 6 is accepted.
        If Val(qt.Text) > Val(purQt.Text) - Val(alrqty.Text) Then
            MsgBox("Return-Qty Higher than Purchase-Qty.")
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' The Leave handlers and netCalcu are run here so the amounts stored match the current
            ' rate and quantity, even if the user never left those boxes.
            rat_Leave(sender, e)
            CGSTrat_Leave(sender, e)
            SGSTrat_Leave(sender, e)
            iGSTrat_Leave(sender, e)
            netCalcu()
            ' The insert has no column list, so the 18 values must stay in the column order of
            ' PurchaseItemRetu. OleDb binds "?" by position, not by name.
            st = "insert into PurchaseItemRetu values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            cmd = New OleDbCommand(st, cn)
            For Each v As String In {cNo.Text, comm.Text.Trim, uni.Text, grnNo.Text, qt.Text, rat.Text, amt.Text, CGSTrat.Text, lessRat.Text, CGSTamt.Text, less.Text, net.Text, TyNa.Text, SGSTrat.Text, SGSTamt.Text, cmnts.Text, IGSTrat.Text, IGSTamt.Text}
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
            ' grnNo is cleared so delete_item needs a fresh selection before it will act.
            grnNo.Text = ""
            showReturnItems()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub delete_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delete_item.Click
        If grnNo.Text = "" Then
            MsgBox("Selection is wrong. Double click on cell")
            Exit Sub
        End If
        ' Any answer other than Yes, including Cancel or closing the box, aborts. The default
        ' button is No.
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Every return line of this purchase with the same GRN number is removed, not only the
            ' selected row.
            st = "delete from PurchaseItemRetu where PurchaseId=? and GRNno=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.Parameters.AddWithValue("?", grnNo.Text)
            cmd.ExecuteNonQuery()
            grnNo.Text = ""
            showReturnItems()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cDELETE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDELETE.Click
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from PurchaseMasterRetu where PurchaseId=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            ' A purchase with no return header stops before its lines are touched. That Exit Sub
            ' still closes the connection in Finally, but skips the reset below.
            If cmd.ExecuteNonQuery() = 0 Then
                MsgBox("Invalid Return Purchase No.")
                Exit Sub
            End If
            st = "delete from PurchaseItemRetu where PurchaseId=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.ExecuteNonQuery()
            MsgBox("Successfully Deleted.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
        ' The form is reset after both a successful delete and an error.
        new_inv_Click(sender, e)
    End Sub

    Private Sub print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles print.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' PurchasePrint is emptied first, so it holds only this return's joined
            ' header-and-line rows.
            st = "delete from PurchasePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            st = "insert into PurchasePrint select m.*,Commodity,Unit,GRNno,Qty,Rate,Amount,GSTRate,LessRate,GSTAmt,LessAmt,NetAmt,Location,SGSTRate,SGSTAmt,Comments,iGSTRate,iGSTAmt from PurchaseMasterRetu m, PurchaseItemRetu i where m.PurchaseId=i.PurchaseId and m.PurchaseId=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.ExecuteNonQuery()
            ' Type and stPrint are assigned before RepotPRINT is created and shown.
            Type = "GRNRetu"
            stPrint = "select * from PurchasePrint order by GRNno"
            Dim obj As New RepotPRINT
            obj.Show()
        Catch ex As Exception
            MsgBox(" Empty Field / Database / Duplicte Value Error " & ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBuy.Click
        ' The union merges buyer names from past returns with vendor names from purchase orders.
        ' Duplicates collapse and names are sorted by the first column.
        st = "select distinct Buyer from PurchaseMasterRetu union select distinct Vendor from Material_PO_Master order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cBuy.Items.Clear()
        For i = 0 To r - 1
            cBuy.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub cBuy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBuy.SelectedIndexChanged
        ' An address already present is never overwritten.
        If cAdd.Text.Trim <> "" Then Exit Sub
        st = "select Address from PurchaseMasterRetu where Buyer=? order by PurchaseId desc"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cBuy.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        ' If no past return has this buyer, the newest purchase order for a vendor of that name is
        ' tried. Because the first fill added no rows, Rows(0) is then the first purchase-order
        ' row.
        If r = 0 Then
            st = "select Address from Material_PO_Master where Vendor=? order by PO_NO desc"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cBuy.Text)
            r = adp.Fill(ds1, "cha")
        End If
        If r <> 0 Then cAdd.Text = ds1.Tables("cha").Rows(0).Item(0).ToString
    End Sub

    Private Sub tno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tno.Click
        st = "select distinct Vehicle from PurchaseMasterRetu order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        tno.Items.Clear()
        For i = 0 To r - 1
            tno.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub totPeri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totPeri.Click
        showMaster("")
    End Sub

    Private Sub totSeller_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totSeller.Click
        showMaster(" and Buyer=?", cBuy.Text)
    End Sub

    Private Sub totType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totType.Click
        showMaster(" and Commodity=?", comm1.Text)
    End Sub

    ''' <summary>
    ''' Returns of dp1 to dp2 with their lines in dg1, narrowed by the filter given.
    ''' </summary>
    Sub showMaster(ByVal filter As String, Optional ByVal value As String = "")
        Try
            ' The filter text is appended after the date range, so its "?" becomes the third
            ' positional parameter, after dp1 and dp2. An empty filter adds no third parameter.
            st = "select m.*,Commodity,Unit,GRNno,Qty,Rate,Amount,NetAmt,Location from PurchaseMasterRetu m, PurchaseItemRetu i where m.PurchaseId=i.PurchaseId and cdate(Purchase_Date) between cdate(?) and cdate(?)" & filter & " order by m.PurchaseId"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ' For example, totSeller passes " and Buyer=?" with cBuy.Text, giving three parameters
            ' in the order dp1, dp2, buyer.
            If filter <> "" Then adp.SelectCommand.Parameters.AddWithValue("?", value)
            Dim ds As New DataSet
            r = adp.Fill(ds, "chal")
            dg1.DataSource = ds
            ' This replaces the purchase lines in dg1 with report rows, under the table name
            ' "chal".
            dg1.DataMember = "chal"
            co.Text = "No.=" & r
            If r = 0 Then MsgBox("No Data Found.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
