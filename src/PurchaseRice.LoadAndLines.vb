Imports System.Data.OleDb
Partial Public Class PurchaseRice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set while a saved purchase is loaded, so that setting po_no does not run
    ''' po_no_SelectedIndexChanged, whose init() would clear the form.
    ''' </summary>
    Private loading As Boolean = False

    ''' <summary>
    ''' Runs new_inv_Click first, so the form is reset and the purchase list is filled before the PO
    ''' and commodity lists load. Each lookup reuses the shared adp, ds1 and r, where r is the row
    ''' count that Fill returns and bounds the loop.
    ''' </summary>
    Private Sub PurchaseRice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        new_inv_Click(sender, e)
        st = "select PO_NO from Material_PO_Master order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        po_no.Items.Clear()
        For i = 0 To r - 1
            po_no.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
        ' This fills comm with every commodity. po_no_SelectedIndexChanged later replaces the list
        ' with that PO's items.
        st = "select distinct Commodity from CommoLocation order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        comm.Items.Clear()
        For i = 0 To r - 1
            comm.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub new_inv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_inv.Click, cnew.Click
        ' init() clears the form first. The tax, total and deduction fields are then set to 0 so
        ' the later Val-based arithmetic starts from zero.
        init()
        rd11.Checked = False
        rd22.Checked = False
        ' The item group pur_gb1 stays disabled for a new purchase until a saved one is loaded,
        ' which cNo_SelectedIndexChanged does. bsave_1_Click also refuses lines while saveMaster
        ' is visible.
        po_no.Enabled = False
        saveMaster.Visible = True
        pur_gb1.Enabled = False
        tcsRat.Text = 0
        tcsAmt.Text = 0
        GTOT.Text = 0
        IGSTrat.Text = 0
        IGSTamt.Text = 0
        less.Text = 0
        lessRat.Text = 0
        co.Text = ""
        co2.Text = ""
        ' The purchase list is refreshed before nextID runs, so it includes any purchase saved
        ' since the last refresh.
        cNo_Click(sender, e)
        nextID()
    End Sub

    Private Sub cNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.Click
        ' The list is rebuilt on each click, in the query's order. upMemo_Click and downMemo_Click
        ' step through the entries in that same order.
        st = "select PurchaseId from PurchaseMaster order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cNo.Items.Clear()
        For i = 0 To r - 1
            cNo.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Loads the purchase: its header by the positions saveMaster_Click writes, and its item lines.
    ''' </summary>
    Private Sub cNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNo.SelectedIndexChanged
        Try
            st = "select * from PurchaseMaster where PurchaseId=?"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            ' No match means nothing is loaded and loading is never set, so the form keeps its
            ' previous contents.
            If r = 0 Then
                MsgBox("Invalid Purchase No.")
                Exit Sub
            End If
            ' Exit Sub or an exception after this point still runs Finally, so loading is always
            ' reset.
            loading = True
            ' Header fields are read by position. Positions 7 and 14 are skipped, so a change in
            ' PurchaseMaster's column order would shift every field here.
            With ds1.Tables("cha").Rows(0)
                cdat.Text = .Item(1).ToString
                cBuy.Text = .Item(2).ToString
                cAdd.Text = .Item(3).ToString
                tno.Text = .Item(4).ToString
                crem.Text = .Item(5).ToString
                RefNo.Text = .Item(6).ToString
                GTOT.Text = .Item(8).ToString
                invDetail.Text = .Item(9).ToString
                invDat.Text = .Item(10).ToString
                po_Date.Text = .Item(11).ToString
                po_no.Text = .Item(12).ToString
                tcsRat.Text = .Item(13).ToString
                tcsAmt.Text = .Item(15).ToString
            End With
            ' A direct purchase is saved with PO number 0.
            rd11.Checked = Val(po_no.Text) <> 0
            rd22.Checked = Val(po_no.Text) = 0
            ' The lines load after the header fields are filled, so finalAmt at the end of
            ' showItems sees the loaded tcs and total values.
            showItems()
            pur_gb1.Enabled = True
            saveMaster.Visible = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            loading = False
        End Try
    End Sub

    ''' <summary>
    ''' The purchase's item lines into dg1 (select *, read back by dg1_CellDoubleClick), with their
    ''' count, total quantity and total net amount.
    ''' </summary>
    Sub showItems()
        st = "select * from PurchaseItem where PurchaseId=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cNo.Text)
        Dim ds As New DataSet
        ' Positions 4 and 11 are the qt and net values in the order bsave_1_Click inserts them.
        ' For example, quantities 2.5 and 1.25 give totQ "3.750". Val turns a blank cell into 0.
        r = adp.Fill(ds, "cha")
        dg1.DataSource = ds
        dg1.DataMember = "cha"
        ' The count is of item lines, not of purchases.
        co.Text = "No.=" & r
        Dim q, b As Double
        For i = 0 To r - 1
            q += Val(ds.Tables("cha").Rows(i).Item(4).ToString)
            b += Val(ds.Tables("cha").Rows(i).Item(11).ToString)
        Next
        totQ.Text = Format(q, "0.000")
        totB.Text = Format(b, "0.00")
        finalAmt()
    End Sub

    Private Sub upMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles upMemo.Click
        If cNo.Items.Count = 0 Then Exit Sub
        ' IndexOf returns -1 when the typed text is not in the list, so Up then moves to the first
        ' entry (index 0).
        Dim iPos As Integer = cNo.Items.IndexOf(cNo.Text)
        If iPos = cNo.Items.Count - 1 Then Exit Sub
        ' The last entry is the end. Nothing wraps around.
        cNo.Text = cNo.Items(iPos + 1)
    End Sub

    Private Sub downMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles downMemo.Click
        If cNo.Items.Count = 0 Then Exit Sub
        Dim iPos As Integer = cNo.Items.IndexOf(cNo.Text)
        ' This covers both the first entry (0) and text missing from the list (-1), so Down does
        ' nothing in either case.
        If iPos <= 0 Then Exit Sub
        cNo.Text = cNo.Items(iPos - 1)
    End Sub

    Private Sub bsave_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bsave_1.Click
        ' A line needs a saved purchase (saveMaster hidden), a commodity, a positive quantity by
        ' Val and a location in TyNa. Or evaluates every condition, and all of them are plain
        ' field reads.
        If saveMaster.Visible Or comm.Text.Trim = "" Or Val(qt.Text) <= 0 Or TyNa.Text.Trim = "" Then
            MsgBox(" Empty Field Data.")
            Exit Sub
        End If
        Try
            ' The connection is opened once, so netCalcu, nextGRNno and the insert run with it
            ' open. Finally closes it whether or not the insert succeeds.
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Both helpers run before the values are collected, so the insert stores whatever they
            ' leave in net, grnNo and the other fields.
            netCalcu()
            nextGRNno()
            st = "insert into PurchaseItem values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            cmd = New OleDbCommand(st, cn)
            ' These 18 values bind by position and must stay in PurchaseItem's column order.
            ' showItems reads positions 4 and 11, and checkPost_Click reads positions 1 and 4, so
            ' reordering them breaks those totals.
            For Each v As String In {cNo.Text, comm.Text.Trim, uni.Text, grnNo.Text, qt.Text, rat.Text, amt.Text, CGSTrat.Text, lessRat.Text, CGSTamt.Text, less.Text, net.Text, TyNa.Text.Trim, SGSTrat.Text, SGSTamt.Text, cmnts.Text, IGSTrat.Text, IGSTamt.Text}
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
            showItems()
            ' The fields are reset only after a successful insert and refresh. On failure the
            ' entered line stays on the form for correction.
            comm.Text = ""
            uni.Text = ""
            grnNo.Text = ""
            qt.Text = "0"
            rat.Text = "0"
            amt.Text = "0"
            CGSTrat.Text = "0"
            CGSTamt.Text = "0"
            SGSTrat.Text = "0"
            SGSTamt.Text = "0"
            IGSTrat.Text = "0"
            IGSTamt.Text = "0"
            lessRat.Text = "0"
            less.Text = "0"
            net.Text = "0"
            cmnts.Text = ""
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub delete_item_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delete_item.Click
        ' grnNo is cleared after each save and delete, so a line must be picked again before each
        ' deletion.
        If grnNo.Text = "" Then
            MsgBox("Selection is wrong. Double click on cell")
            Exit Sub
        End If
        ' Only Yes proceeds. No, Cancel or closing the box all exit, and the default button is No.
        If MessageBox.Show("Confirm Deletion. yes/no. Data will not be recover after deletion.", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' Every line sharing this purchase and GRN number is removed.
            st = "delete from PurchaseItem where PurchaseId=? and GRNno=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.Parameters.AddWithValue("?", grnNo.Text)
            cmd.ExecuteNonQuery()
            grnNo.Text = ""
            showItems()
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
            ' PurchaseMaster is deleted first. If no master row matches, Exit Sub skips the item
            ' and posting deletes and the new_inv_Click reset, while Finally still closes the
            ' connection.
            For Each tbl In {"PurchaseMaster", "PurchaseItem", "PurchaseItemPost"}
                st = "delete from " & tbl & " where PurchaseId=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", cNo.Text)
                r = cmd.ExecuteNonQuery()
                If tbl = "PurchaseMaster" And r = 0 Then
                    MsgBox("Invalid Purchase No.")
                    Exit Sub
                End If
            Next
            MsgBox("Successfully Deleted.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
        ' This runs after a successful delete or a caught error, so the form is reset in both
        ' cases.
        new_inv_Click(sender, e)
    End Sub

    Private Sub print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles print.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' PurchasePrint is emptied on every print, so it holds only the lines of the purchase
            ' printed last.
            st = "delete from PurchasePrint"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' The insert names no columns, so this select list must stay in PurchasePrint's column
            ' order. The join gives one row per item line, each carrying the full header.
            st = "insert into PurchasePrint select m.*,Commodity,Unit,GRNno,Qty,Rate,Amount,GSTRate,LessRate,GSTAmt,LessAmt,NetAmt,Location,SGSTRate,SGSTAmt,Comments,iGSTRate,iGSTAmt from PurchaseMaster m, PurchaseItem i where m.PurchaseId=i.PurchaseId and m.PurchaseId=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.ExecuteNonQuery()
            ' Type and stPrint are set before RepotPRINT is created, so the report reads these
            ' values.
            Type = "GRN"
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
        ' Union removes duplicates, so a name that is both a past buyer and a PO vendor appears
        ' once.
        st = "select distinct Buyer from PurchaseMaster union select distinct Vendor from Material_PO_Master order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        cBuy.Items.Clear()
        For i = 0 To r - 1
            cBuy.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Where the address is empty, the supplier's address from its last purchase, else from its PO.
    ''' </summary>
    Private Sub cBuy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBuy.SelectedIndexChanged
        If cAdd.Text.Trim <> "" Then Exit Sub
        ' With the newest purchase first by PurchaseId, row 0 gives the latest address used for
        ' this supplier.
        st = "select Address from PurchaseMaster where Buyer=? order by PurchaseId desc"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cBuy.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r = 0 Then
            st = "select Address from Material_PO_Master where Vendor=? order by PO_NO desc"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cBuy.Text)
            ' The PO query fills the same table. That table is empty here because r was 0, so row
            ' 0 then comes from the PO.
            r = adp.Fill(ds1, "cha")
        End If
        If r <> 0 Then cAdd.Text = ds1.Tables("cha").Rows(0).Item(0).ToString
    End Sub

    Private Sub tno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tno.Click
        st = "select distinct Vehicle from PurchaseMaster order by 1"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        tno.Items.Clear()
        For i = 0 To r - 1
            tno.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
        Next
    End Sub

    Private Sub tno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tno.SelectedIndexChanged

    End Sub

    Private Sub totPeri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totPeri.Click
        ' An empty filter binds no third parameter and lists every purchase in the date range.
        showMaster("")
    End Sub

    Private Sub totSeller_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totSeller.Click
        showMaster(" and Buyer=?", cBuy.Text)
    End Sub

    Private Sub totType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totType.Click
        showMaster(" and Commodity=?", comm1.Text)
    End Sub

    ''' <summary>
    ''' Purchases of dp1 to dp2 with their lines in dg1, narrowed by the filter given.
    ''' </summary>
    Sub showMaster(ByVal filter As String, Optional ByVal value As String = "")
        Try
            ' The filter goes after the date clause, so its ? binds third, after dp1 and dp2.
            ' cdate on both sides compares dates rather than text.
            st = "select m.*,Commodity,Unit,GRNno,Qty,Rate,Amount,NetAmt,Location from PurchaseMaster m, PurchaseItem i where m.PurchaseId=i.PurchaseId and cdate(Purchase_Date) between cdate(?) and cdate(?)" & filter & " order by m.PurchaseId"
            adp = New OleDb.OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", dp1.Text)
            adp.SelectCommand.Parameters.AddWithValue("?", dp2.Text)
            ' The value is bound only when a filter is given, so the placeholders and parameters
            ' always match in count.
            If filter <> "" Then adp.SelectCommand.Parameters.AddWithValue("?", value)
            Dim ds As New DataSet
            r = adp.Fill(ds, "chal")
            dg1.DataSource = ds
            dg1.DataMember = "chal"
            co.Text = "No.=" & r
            ' Each row is an item line, so r counts lines and not purchases.
            If r = 0 Then MsgBox("No Data Found.")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
