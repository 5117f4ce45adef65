' Handles the amount side of the rice purchase form: it works out line amounts, tax, discount and
' the bill total, saves the bill's extra charges and posts the bill to a per-ledger table, and
' fills the purchase reports. The item fields feed each other through Leave, Click and TextChanged
' handlers. Tax amounts roll up into ttax, and ttax feeds netCalcu, which writes net. finalAmt
' adds the three other charges to totB to give fAmt, which finalS_Click then saves. The report
' buttons refill the RateAmtTemp table, then set Module1.Type and stPrint before they open
' RepotPRINT.
Imports System.Data.OleDb
Partial Public Class PurchaseRice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in two stages on one connection. First it updates the PurchaseMaster row for the
    ''' purchase id in cNo. Then it writes a debit line to the ledger table whose name is "L" plus
    ''' the ledger id. There is no transaction, so the master update stays in place even when a
    ''' later step exits or fails. Exit Sub still passes through Finally, so the connection is
    ''' closed on every path.
    ''' </summary>
    Private Sub finalS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles finalS.Click
        'GRN Saved. otherCharges saved
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' OleDb binds "?" placeholders by position and ignores the parameter names, so the
            ' AddWithValue calls below must stay in the same order as the columns here, with the
            ' PurchaseId value last.
            st = "update PurchaseMaster set OtherChargeAmt=?,NetAmount=?,OtherCharge=?,Ledger=?,ChallanDetails=?,PO_NO=?,OtherChargeAmt2=?,OtherCharge3=?,OtherChargeAmt3=? where PurchaseId=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@p1", OtherAmt1.Text)
            cmd.Parameters.AddWithValue("@p2", fAmt.Text)
            cmd.Parameters.AddWithValue("@p3", OtherLess1.Text)
            cmd.Parameters.AddWithValue("@p4", lna.Text)
            cmd.Parameters.AddWithValue("@p5", invDetail.Text)
            cmd.Parameters.AddWithValue("@p6", po_no.Text)
            cmd.Parameters.AddWithValue("@p7", OtherAmt2.Text)
            cmd.Parameters.AddWithValue("@p8", OtherLess3.Text)
            cmd.Parameters.AddWithValue("@p9", OtherAmt3.Text)
            cmd.Parameters.AddWithValue("@p10", cNo.Text)
            cmd.ExecuteNonQuery()

            'GRN Saved. insert into L(id) LedgerPosting
            Dim idr As Integer = 0
            ' When either option button is checked, the ledger is looked up by lna. lna mirrors
            ' cBuy unless cBuy reads "Direct Purchase". Otherwise the ledger is looked up by cBuy
            ' itself.
            If rd11.Checked Or rd22.Checked Then
                idr = LedgerId(lna.Text)
                ' An id of 0 means no ledger was found, so nothing is posted to a ledger. The
                ' PurchaseMaster update above is not undone.
                If idr = 0 Then
                    MsgBox(cBuy.Text & " Invalid Ledger. Create New Ledger.")
                    Exit Sub
                Else
                    ' If the insert fails, for example because this voucher number is already in
                    ' the table, the Catch updates the Credit of the existing row for vno instead.
                    ' If that update touches no rows, Throw rethrows the insert's exception to the
                    ' outer handler.
                    Try
                        If rd11.Checked Then

                            ' Only the id is built into the table name. The two insert strings
                            ' differ only in the narration literal, which depends on which option
                            ' button is checked.
                            st = "insert into L" & idr & " values(?,?,'Dr',?,'Purchase',0,?,?)"
                        Else
                            st = "insert into L" & idr & " values(?,?,'Dr',?,'Purchase Journal',0,?,?)"
                        End If
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("@p1", vno.Text)
                        cmd.Parameters.AddWithValue("@p2", cdat.Text)
                        cmd.Parameters.AddWithValue("@p3", cBuy.Text)
                        cmd.Parameters.AddWithValue("@p4", fAmt.Text)
                        cmd.Parameters.AddWithValue("@p5", crem.Text)
                        r = cmd.ExecuteNonQuery()
                    Catch ex1 As Exception
                        st = "Update L" & idr & " set Credit=? where vNo=?"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("@p1", fAmt.Text)
                        cmd.Parameters.AddWithValue("@p2", vno.Text)
                        If cmd.ExecuteNonQuery() = 0 Then
                            Throw
                        End If
                    End Try
                End If
            Else
                idr = LedgerId(cBuy.Text)
                If idr = 0 Then
                    MsgBox(cBuy.Text & " Invalid Ledger. Create New Ledger.")
                    Exit Sub
                Else
                    Try
                        ' This branch always uses the 'Purchase Journal' narration, and it posts
                        ' the item text from comm where the other branch posts cBuy.
                        st = "insert into L" & idr & " values(?,?,'Dr',?,'Purchase Journal',0,?,?)"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("@p1", vno.Text)
                        cmd.Parameters.AddWithValue("@p2", cdat.Text)
                        cmd.Parameters.AddWithValue("@p3", comm.Text)
                        cmd.Parameters.AddWithValue("@p4", fAmt.Text)
                        cmd.Parameters.AddWithValue("@p5", crem.Text)
                        cmd.ExecuteNonQuery()
                    Catch ex2 As Exception
                        st = "Update L" & idr & " set Credit=? where vNo=?"
                        cmd = New OleDbCommand(st, cn)
                        cmd.Parameters.AddWithValue("@p1", fAmt.Text)
                        cmd.Parameters.AddWithValue("@p2", vno.Text)
                        ' Zero rows updated means neither the insert nor the update stored the
                        ' voucher, so the original insert error is raised again.
                        If cmd.ExecuteNonQuery() = 0 Then
                            Throw
                        End If
                    End Try
                End If
            End If
            MsgBox(" Successfully Ledger Saved.")
        Catch ex As Exception
            ' Any error from the master update, the ledger lookup or a rethrown posting error
            ' lands here, and the success message is skipped.
            MsgBox(ex.ToString)
        Finally
            cn.Close()

        End Try
    End Sub
    Private Sub toBan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub rd22_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd22.CheckedChanged

    End Sub

    ''' <summary>
    ''' Resets the header fields for this mode. The PO number is fixed at 0 and locked. Binding a
    ''' new, empty DataSet clears the dg2 grid.
    ''' </summary>
    Private Sub rd22_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd22.Click
        po_no.Enabled = False
        po_no.Text = 0
        cBuy.Text = ""
        cAdd.Text = ""
        RefNo.Text = ""

        Dim ds As DataSet
        ds = New DataSet
        dg2.DataSource = ds
    End Sub

    Private Sub amt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt.Click
        Try
            ' Worked example: a rate of 12.5 and a quantity of 40 give "500.00". Text that is not
            ' numeric makes CDbl throw, and only the message is shown.
            amt.Text = Format(CDbl(rat.Text) * CDbl(qt.Text), "0.00")
        Catch ex As Exception
            MsgBox("Wrond Data Input.")
        End Try
    End Sub
    Private Sub CGSTamt_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        netCalcu()
    End Sub
    Private Sub ttax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Adds the three tax amounts into ttax, then sets net to amount plus tax minus discount. Each
    ''' part has its own empty Catch, so bad input leaves the earlier value showing and raises no
    ''' error.
    ''' </summary>
    Sub netCalcu()
        Try
            ' With late binding, string + 0 turns the text into a number. For example "9.00",
            ' "9.00" and "0" give 18, stored as "18". A blank field cannot be converted, so ttax
            ' keeps its old text.
            ttax.Text = CGSTamt.Text + 0 + SGSTamt.Text + 0 + IGSTamt.Text
        Catch ex1 As Exception
        End Try
        Try
            ' Double keeps the fraction. For example, 100.50 + 18.09 - 0 = 118.59 shows as
            ' "118.59".
            Dim netI As Double = 0
            ' The same numeric coercion as above. A blank less field throws here, and net is left
            ' unchanged.
            netI = amt.Text + 0 + ttax.Text + 0 - less.Text
            net.Text = Format(netI, "0.00")
        Catch ex1 As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Any change to ttax, whether typed or set by the tax handlers, recomputes net straight away.
    ''' </summary>
    Private Sub ttax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ttax.Click, ttax.TextChanged
        Call netCalcu()
    End Sub
    Private Sub net_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles net.Click
        Call netCalcu()
    End Sub
    Private Sub net_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles net.TextChanged

    End Sub
    ''' <summary>
    ''' Bill total is totB plus the three other charges. Val treats blank or non-numeric charges as
    ''' 0, but totB must be numeric or the Catch leaves fAmt unchanged. Example: 1000 + "50" + "" +
    ''' "12.5" gives "1062.50".
    ''' </summary>
    Sub finalAmt()
        Try
            fAmt.Text = Format(totB.Text + 0 + Val(OtherAmt1.Text) + Val(OtherAmt2.Text) + Val(OtherAmt3.Text), "0.00")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub less_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles less.Leave
        netCalcu()
    End Sub
    Private Sub less_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles less.TextChanged

    End Sub
    Private Sub fAmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fAmt.Click
        finalAmt()
    End Sub
    Private Sub fAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fAmt.TextChanged

    End Sub

    Private Sub CGSTrat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Copies the plain amount into net and drops any tax and discount. The full net is rebuilt
    ''' only the next time netCalcu runs.
    ''' </summary>
    Private Sub amt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt.Leave
        net.Text = amt.Text
    End Sub
    Private Sub amt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles amt.TextChanged

    End Sub

    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        Try
            ' Negative row indexes, which are header clicks, are rejected. So is the grid's last
            ' row, so only real item rows are loaded.
            If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
                MsgBox("Selection is wrong. Double click on cell")
                Exit Sub
            Else
                ' Copies the row's cells into the edit fields by fixed column position, so the
                ' grid's column order must match these indexes. A null cell makes ToString fail,
                ' and the outer Catch reports it.
                comm.Text = dg1.Rows(e.RowIndex).Cells(1).Value.ToString
                uni.Text = dg1.Rows(e.RowIndex).Cells(2).Value.ToString
                grnNo.Text = dg1.Rows(e.RowIndex).Cells(3).Value.ToString
                qt.Text = dg1.Rows(e.RowIndex).Cells(4).Value.ToString
                rat.Text = dg1.Rows(e.RowIndex).Cells(5).Value.ToString
                amt.Text = dg1.Rows(e.RowIndex).Cells(6).Value.ToString
                CGSTrat.Text = dg1.Rows(e.RowIndex).Cells(7).Value.ToString
                lessRat.Text = dg1.Rows(e.RowIndex).Cells(8).Value.ToString
                ' Setting CGSTamt and SGSTamt fires CGSTamt_TextChanged. That can rewrite ttax,
                ' and through ttax_TextChanged it recomputes net. So net may end up as the
                ' computed value rather than the cell 11 value loaded below.
                CGSTamt.Text = dg1.Rows(e.RowIndex).Cells(9).Value.ToString
                less.Text = dg1.Rows(e.RowIndex).Cells(10).Value.ToString
                net.Text = dg1.Rows(e.RowIndex).Cells(11).Value.ToString
                TyNa.Text = dg1.Rows(e.RowIndex).Cells(12).Value.ToString
                SGSTrat.Text = dg1.Rows(e.RowIndex).Cells(13).Value.ToString
                SGSTamt.Text = dg1.Rows(e.RowIndex).Cells(14).Value.ToString
                cmnts.Text = dg1.Rows(e.RowIndex).Cells(15).Value.ToString
                ' The IGST columns get their own Try so that rows without them still load. Blank
                ' values become 0, which keeps the later tax sums numeric.
                Try
                    IGSTrat.Text = dg1.Rows(e.RowIndex).Cells(16).Value.ToString
                    If IGSTrat.Text = "" Then
                        IGSTrat.Text = 0
                    End If
                    IGSTamt.Text = dg1.Rows(e.RowIndex).Cells(17).Value.ToString
                    If IGSTamt.Text = "" Then
                        IGSTamt.Text = 0
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            MsgBox("Check Selection." & ex.ToString)
        Finally


        End Try
    End Sub
    Private Sub oilP_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cBuy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cBuy.TextChanged
        ' Keeps the ledger name in step with the party name, except for the literal "Direct
        ' Purchase". In that case lna keeps whatever it held before.
        If cBuy.Text <> "Direct Purchase" Then
            lna.Text = cBuy.Text
        End If
    End Sub

    Private Sub lessRat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lessRat.Leave
        Try
            ' Assigning the Double to a Long rounds to a whole number, using VB's
            ' round-half-to-even. For example, 1234.5 at 5% gives 61.725, which becomes 62.
            Dim les As Long = CDbl(amt.Text) * CDbl(lessRat.Text) / 100
            less.Text = les
        Catch ex As Exception

        End Try
    End Sub
    Private Sub lessRat_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lessRat.TextChanged

    End Sub

    ''' <summary>
    ''' Rebuilds the location list on every click from the distinct values in CommoLocation. There
    ''' is no Try here, so a query error surfaces as an unhandled exception.
    ''' </summary>
    Private Sub TyNa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TyNa.Click
        st = "select distinct Location from CommoLocation order by 1"
        adp = New OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        Dim n As Integer = 0
        r = adp.Fill(ds1, "cha")
        TyNa.Items.Clear()
        ' r holds the row count that Fill returned, so the loop adds each returned value once. No
        ' rows means nothing is added.
        For n = 0 To r - 1
            TyNa.Items.Add(ds1.Tables("cha").Rows(n)(0).ToString)
        Next
    End Sub

    Private Sub TyNa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TyNa.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Leaving any of the three other-charge boxes recomputes the bill total.
    ''' </summary>
    Private Sub OtherAmt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtherAmt1.Leave
        finalAmt()
    End Sub

    Private Sub OtherAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OtherAmt1.TextChanged

    End Sub

    Private Sub OtherAmt2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles OtherAmt2.Leave
        finalAmt()
    End Sub
    Private Sub OtherAmt2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OtherAmt2.TextChanged

    End Sub
    Private Sub OtherAmt3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles OtherAmt3.Leave
        finalAmt()
    End Sub
    Private Sub OtherAmt3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OtherAmt3.TextChanged

    End Sub
    ''' <summary>
    ''' Offers every OtherCharge name used on earlier bills as a choice. Query errors are ignored,
    ''' and the list stays as it was.
    ''' </summary>
    Private Sub OtherLess1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OtherLess1.Click
        Dim n As Integer = 0
        Try
            st = "select distinct OtherCharge from PurchaseMaster order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            OtherLess1.Items.Clear()
            For n = 0 To r - 1
                OtherLess1.Items.Add(ds1.Tables("cha").Rows(n)(0).ToString)
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub OtherLess1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OtherLess1.SelectedIndexChanged

    End Sub

    Private Sub OtherLess2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OtherLess2.Click

    End Sub
    Private Sub OtherLess2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OtherLess2.SelectedIndexChanged

    End Sub
    Private Sub OtherLess3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OtherLess3.Click
        Dim n As Integer = 0
        Try
            ' Same pattern as OtherLess1, reading the third charge's name column instead.
            st = "select distinct OtherCharge3 from PurchaseMaster order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            OtherLess3.Items.Clear()
            For n = 0 To r - 1
                OtherLess3.Items.Add(ds1.Tables("cha").Rows(n)(0).ToString)
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Also runs when the CGST amount box is clicked. Example: an amount of 1000 at a 2.5 rate
    ''' gives "25.00". That assignment then triggers the ttax and net recalculation.
    ''' </summary>
    Private Sub CGSTrat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGSTamt.Click, CGSTrat.Leave
        Try
            Dim ccgst As Double = CDbl(amt.Text) * CDbl(CGSTrat.Text) / 100
            CGSTamt.Text = Format(ccgst, "0.00")

        Catch ex As Exception
        End Try
    End Sub

    Private Sub SGSTrat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SGSTamt.Click, SGSTrat.Leave
        Try
            ' Same formula as CGST but with the SGST rate. The local name is shared but refers to
            ' SGST here.
            Dim ccgst As Double = CDbl(amt.Text) * CDbl(SGSTrat.Text) / 100
            SGSTamt.Text = Format(ccgst, "0.00")

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only CGST and SGST edits trigger this. A change to IGSTamt is not summed until netCalcu runs
    ''' from another event.
    ''' </summary>
    Private Sub CGSTamt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CGSTamt.TextChanged, SGSTamt.TextChanged
        Try
            ttax.Text = CGSTamt.Text + 0 + SGSTamt.Text + 0 + IGSTamt.Text
        Catch ex As Exception
        End Try
    End Sub

    Private Sub qt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qt.TextChanged

    End Sub

    Private Sub totB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles totB.TextChanged

    End Sub
    ''' <summary>
    ''' Builds the per-commodity purchase summary for the dp1 to dp2 range, then opens the report
    ''' window. Try has only Finally, so a database error closes the connection and then propagates
    ''' out of the handler.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        st = "select Commodity,sum(Qty) as Quantity,Avg(Rate) as AvgRate,sum(Amount) as TotalAmount  from PurchaseItem ii,PurchaseMaster mm where mm.PurchaseId=ii.PurchaseId and  cdate(Purchase_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "') group by Commodity  order by 1"
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            ' RateAmtTemp is emptied first, so the report shows only this run's rows.
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            'Purchase Report       
            st = "insert into RateAmtTemp(iName,Title,Note3,Charge,Remark,LoadingRate,Qty,Rate,Amount,Note1,Note2) select Commodity,mm.Purchase_Date,Unit,ii.PurchaseId,Buyer,format(GSTAmt+SGSTAmt,'0.00') as GstAmount,format(Qty,'0.000') as qt,format(Rate,'0.00') as ra,NetAmt,ChallanDetails,Vehicle  from PurchaseMaster mm,PurchaseItem ii where mm.PurchaseId=ii.PurchaseId and cdate(Purchase_Date) between cdate('" & dp1.Text & "') and cdate('" & dp2.Text & "')"
            ' Groups the items in the date range by commodity, with total quantity, average rate
            ' and total amount. This is the statement actually executed, since it replaces the
            ' earlier text in st.
            st = "insert into RateAmtTemp(iName,Qty,Rate,Amount) select Commodity,sum(Qty) as Quantity,Avg(Rate) as AvgRate,sum(Amount) as TotalAmount  from PurchaseItem ii,PurchaseMaster mm where mm.PurchaseId=ii.PurchaseId and  cdate(Purchase_Date) between cdate(?) and cdate(?) group by Commodity  order by 1"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@p1", dp1.Text)
            cmd.Parameters.AddWithValue("@p2", dp2.Text)
            cmd.ExecuteNonQuery()
            ' Stamps every row with the report title and the "from To to" range text. Example:
            ' "01/04/2023 To 31/03/2024".
            st = "update RateAmtTemp set ToDate='Purchase Report',FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@p1", dp1.Text & " To " & dp2.Text)
            cmd.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try

        ' These two globals are assigned before the report window is created and shown.
        Module1.Type = "PurchDetail-3"
        stPrint = "select * from RateAmtTemp order by iName"
        Dim owin As RepotPRINT = New RepotPRINT
        owin.Show()
    End Sub

    ''' <summary>
    ''' An empty party means purReport selects all buyers in the date range.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        purReport("")

        Module1.Type = "PurchDetail-2"
        stPrint = "select * from RateAmtTemp order by cdate(Title)"
        Dim owin As RepotPRINT = New RepotPRINT
        owin.Show()
    End Sub

    ''' <summary>
    ''' Same detail report, limited to the buyer in cBuy.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        purReport(cBuy.Text)

        Module1.Type = "PurchDetail-2"
        stPrint = "select * from RateAmtTemp order by cdate(Title)"
        Dim owin As RepotPRINT = New RepotPRINT
        owin.Show()
    End Sub

    ''' <summary>
    ''' Refills RateAmtTemp with one row per purchased item in the dp1 to dp2 date range, adding a
    ''' Buyer filter when party is not empty. The wait cursor and the connection are both restored
    ''' in Finally, even on error.
    ''' </summary>
    Sub purReport(ByVal party As String)
        Me.Cursor = Cursors.WaitCursor
        Try
            If cn.State = ConnectionState.Closed Then
                cn.Open()
            End If
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()       'delete from RateAmtTemp

            If party = "" Then
                st = "insert into RateAmtTemp(iName,Title,Note3,Charge,Remark,LoadingRate,Qty,Rate,Amount,Note1,Note2) select Commodity,mm.Purchase_Date,Unit,ii.PurchaseId,Buyer,format(GSTAmt+SGSTAmt,'0.00') as GstAmount,format(Qty,'0.000') as qt,format(Rate,'0.00') as ra,NetAmt,ChallanDetails,Vehicle  from PurchaseMaster mm,PurchaseItem ii where mm.PurchaseId=ii.PurchaseId and cdate(Purchase_Date) between cdate(?) and cdate(?)"
            Else
                st = "insert into RateAmtTemp(iName,Title,Note3,Charge,Remark,LoadingRate,Qty,Rate,Amount,Note1,Note2) select Commodity,mm.Purchase_Date,Unit,ii.PurchaseId,Buyer,format(GSTAmt+SGSTAmt,'0.00') as GstAmount,format(Qty,'0.000') as qt,format(Rate,'0.00') as ra,NetAmt,ChallanDetails,Vehicle  from PurchaseMaster mm,PurchaseItem ii where mm.PurchaseId=ii.PurchaseId and cdate(Purchase_Date) between cdate(?) and cdate(?) and Buyer=?"
            End If

            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@p1", dp1.Text)
            cmd.Parameters.AddWithValue("@p2", dp2.Text)
            ' The third positional parameter is added only when the query has the third "?" for
            ' Buyer, so the parameter count always matches the statement.
            If party <> "" Then
                cmd.Parameters.AddWithValue("@p3", party)
            End If
            cmd.ExecuteNonQuery()

            st = "update RateAmtTemp set ToDate='Purchase Report',FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@p1", dp1.Text & " To " & dp2.Text)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fills the comm2 list with the commodity names stored in column 1 of the items for purchase
    ''' cNo. When the purchase has no items, both grids are cleared instead.
    ''' </summary>
    Private Sub sec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles comm2.Click
        If cNo.Text = "" Then
            MsgBox(" Empty PurchaseId.")
            Exit Sub
        End If
        Dim ds As DataSet
        Dim n As Integer

        st = "select  * from PurchaseItem where PurchaseId=?"

        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@p1", cNo.Text)
        ds = New DataSet
        r = adp.Fill(ds, "cha")
        If r = 0 Then
            MsgBox(" No Item Present.")
            ds1 = New DataSet
            dg1.DataSource = ds1
            dg2.DataSource = ds1
            Exit Sub
        Else
            comm2.Items.Clear()
            For n = 0 To r - 1
                comm2.Items.Add(ds.Tables("cha").Rows(n)(1))
            Next n
        End If
    End Sub
    ''' <summary>
    ''' Returns how much of one commodity on a purchase is not yet posted. That is the quantity in
    ''' the item's fifth column minus the summed Qty in PurchaseItemPost. It returns -999 when no
    ''' matching item exists. Example: a quantity of 100 with posts of 30 and 25 gives 45.
    ''' </summary>
    Public Function YetToPost(ByVal pid As String, ByVal cnam As String) As Double
        'Fetch Challan Item
        Dim p As Double
        Dim q As Double
        st = "select  * from PurchaseItem where PurchaseId=? and Commodity=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@p1", pid)
        adp.SelectCommand.Parameters.AddWithValue("@p2", cnam)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        q = 0
        If r <> 0 Then
            ' If several item rows match, only the first row's quantity is used.
            q = CDbl(ds1.Tables("cha").Rows(0)(4).ToString)
        Else
            Return -999
        End If

        st = "select  sum(Qty) from PurchaseItemPost where PurchaseId=? and Commodity=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@p1", pid)
        adp.SelectCommand.Parameters.AddWithValue("@p2", cnam)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        p = 0
        ' SUM over no rows still returns one row, holding a null that ToString turns into "". So
        ' the posted quantity stays 0, and the whole quantity counts as still to post.
        If ds1.Tables("cha").Rows(0)(0).ToString <> "" Then
            p = CDbl(ds1.Tables("cha").Rows(0)(0).ToString)
        End If

        Dim px As Double = q - p
        Return px
    End Function

End Class
