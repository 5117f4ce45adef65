' A Windows Forms purchase-return entry screen that saves the return header to PurchaseMasterRetu,
' loads purchase lines with the quantity still returnable, keeps amount, tax and net boxes in
' step, rewrites the header with TCS and grand total, and posts the final amount to a per-ledger
' table. The Save handler must run first, because it reveals the pur_gb1 group that the later
' steps use. Every handler shares the class-level cn, st, cmd, adp, ds1 and r. Each database
' handler opens cn only if it is closed and closes it in Finally, so handlers are not meant to
' overlap. Amount fields chain through Leave, Click and TextChanged handlers: a rate change sets
' its tax amount, which updates ttax, which recomputes net.
Imports System.Data.OleDb
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ds1 with Ledger rows whose Lname equals the supplier box text. It returns 1 when at
    ''' least one row matches. On no match it returns 0 and also clears the address box as a side
    ''' effect.
    ''' </summary>
    Function LedgerPresent(ByVal lna As String) As Integer
        st = "select * from Ledger where Lname=?"
        adp = New OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("@Lname", cBuy.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If r = 0 Then
            cAdd.Text = ""
            LedgerPresent = 0
        Else

            LedgerPresent = 1
        End If
    End Function
    ''' <summary>
    ''' Saves a new return header once. On success it shows and enables pur_gb1 and hides this
    ''' button, so the header exists before any line or total is entered.
    ''' </summary>
    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click
        ' If any of challan details, supplier or reference number is blank, a message shows and
        ' GoTo x jumps past the Try, so nothing is written and the connection is not touched.
        If invDetail.Text.Trim = "" Or cBuy.Text = "" Or RefNo.Text = "" Then
            MsgBox("Empty Supplier/Challan/Ref.No.")
            GoTo x
        End If
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim v As String
            Dim vc() As String = New String(4) {}
            ' Builds the current time as zero-padded HH:mm:ss (9:05:03 becomes "09:05:03") and
            ' shows it in ctim. The time is not itself written by the insert below.
            vc(0) = Now.Hour.ToString("00")
            vc(1) = ":"
            vc(2) = Now.Minute.ToString("00")
            vc(3) = ":"
            vc(4) = Now.Second.ToString("00")
            v = String.Concat(vc)
            ctim.Text = v


            ' OleDb placeholders are positional, so the parameter names below are ignored and only
            ' their order must match the "?" slots. The literal 0, '' and 'n' values fill columns
            ' left for later steps, such as grand total and TCS, which updat_Click fills in.
            st = "INSERT INTO PurchaseMasterRetu VALUES(?,?,?,?,?,?,?,0,0,?,?,?,?,0,'',0,'n',?,?,'','')"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@PurchaseId", cNo.Text)
            cmd.Parameters.AddWithValue("@PDate", cdat.Text)
            cmd.Parameters.AddWithValue("@Supplier", cBuy.Text.Trim)
            cmd.Parameters.AddWithValue("@Address", cAdd.Text.Trim)
            cmd.Parameters.AddWithValue("@TNo", tno.Text.Trim)
            cmd.Parameters.AddWithValue("@Remark", crem.Text)
            cmd.Parameters.AddWithValue("@RefNo", RefNo.Text)
            cmd.Parameters.AddWithValue("@ChallanDetails", invDetail.Text)
            cmd.Parameters.AddWithValue("@ChallanDate", invDat.Text)
            cmd.Parameters.AddWithValue("@PODate", po_Date.Text)
            cmd.Parameters.AddWithValue("@PONo", po_no.Text)
            ' Stamps the row with the user id followed by the user name in brackets, e.g.
            ' "7[admin]".
            cmd.Parameters.AddWithValue("@UserName", uuid & "[" & uuname & "]")
            cmd.Parameters.AddWithValue("@EntryDate", CStr(Now.Date))
            cmd.ExecuteNonQuery()
            pur_gb1.Visible = True
            pur_gb1.Enabled = True
            saveMaster.Visible = False

        Catch ex As Exception
            ' Any database or conversion error is shown in full and the form stays as it was, with
            ' the save button still visible.
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
x:
    End Sub

    ''' <summary>
    ''' Rewrites the saved header inside one transaction by deleting it and inserting it again with
    ''' the freshly computed TCS amount and grand total.
    ''' </summary>
    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click
        Dim tx As OleDb.OleDbTransaction = Nothing
        Try
            If cNo.Text = "" Then
                MsgBox(" Empty Data.")
                Exit Sub
            End If
            Dim d As Double
            ' As in the purchase's update: fAmt 1000 and tcsRat 1 give tcsAmt 10.00 and GTOT
            ' 1010.00.
            d = fAmt.Text * tcsRat.Text / 100
            tcsAmt.Text = Format(d, "0.00")
            GTOT.Text = Format((CDbl(fAmt.Text) - 0 + CDbl(tcsAmt.Text)), "0.00")

            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from PurchaseMasterRetu where PurchaseId=?"
            ' The delete and the re-insert share tx, so a failing insert rolls back the delete and
            ' the old header survives.
            tx = cn.BeginTransaction()
            cmd = New OleDbCommand(st, cn)
            cmd.Transaction = tx
            cmd.Parameters.AddWithValue("@PurchaseId", cNo.Text)
            r = cmd.ExecuteNonQuery()
            ' Zero deleted rows means no header is saved under this number, so nothing is
            ' inserted.
            If r = 0 Then
                MsgBox("Invalid Return Purchase No.")
                Exit Sub
            End If


            Dim v As String
            Dim vc() As String = New String(4) {}
            vc(0) = Now.Hour.ToString("00")
            vc(1) = ":"
            vc(2) = Now.Minute.ToString("00")
            vc(3) = ":"
            vc(4) = Now.Second.ToString("00")
            v = String.Concat(vc)
            ctim.Text = v


            Dim ca() As String = New String(30) {}
            ca(0) = "INSERT INTO PurchaseMaster VALUES("
            ca(1) = cNo.Text
            ca(2) = ",'"
            ca(3) = cdat.Text
            ca(4) = "','"
            ca(5) = cBuy.Text.Trim
            ca(6) = "','"
            ca(7) = cAdd.Text.Trim
            ca(8) = "','"
            ca(9) = tno.Text.Trim
            ca(10) = "','"
            ca(11) = crem.Text
            ca(12) = "',"
            ca(13) = vno.Text
            ca(14) = ","
            ca(15) = OtherAmt1.Text
            ca(16) = ","
            ca(17) = GTOT.Text
            ca(18) = ",'"
            ca(19) = OtherLess1.Text
            ca(20) = "','"
            ca(21) = lna.Text
            ca(22) = "','"
            ca(23) = invDetail.Text
            ca(24) = "','"
            ca(25) = po_no.Text
            ca(26) = "',"
            ca(27) = tcsRat.Text
            ca(28) = ",'',"
            ca(29) = tcsAmt.Text
            ca(30) = ")"
            st = String.Concat(ca)


            ' This re-inserts the header deleted above. It fills the grand total, TCS rate and
            ' amount columns that the first save left as 0. Positions must match the column
            ' order and the parameter order below.
            st = "INSERT INTO PurchaseMasterRetu VALUES(?,?,?,?,?,?,?,0,?,?,?,?,?,?,'',?,'n',?,?,'','')"
            cmd = New OleDbCommand(st, cn)
            cmd.Transaction = tx
            cmd.Parameters.AddWithValue("@PurchaseId", cNo.Text)
            cmd.Parameters.AddWithValue("@PDate", cdat.Text)
            cmd.Parameters.AddWithValue("@Supplier", cBuy.Text.Trim)
            cmd.Parameters.AddWithValue("@Address", cAdd.Text.Trim)
            cmd.Parameters.AddWithValue("@TNo", tno.Text.Trim)
            cmd.Parameters.AddWithValue("@Remark", crem.Text)
            cmd.Parameters.AddWithValue("@RefNo", RefNo.Text)
            ' The grand total, TCS rate and TCS amount go in as the formatted strings computed
            ' above, e.g. "1010.00".
            cmd.Parameters.AddWithValue("@GrandTotal", GTOT.Text)
            cmd.Parameters.AddWithValue("@ChallanDetails", invDetail.Text)
            cmd.Parameters.AddWithValue("@ChallanDate", invDat.Text)
            cmd.Parameters.AddWithValue("@PODate", po_Date.Text)
            cmd.Parameters.AddWithValue("@PONo", po_no.Text)
            cmd.Parameters.AddWithValue("@TcsRate", tcsRat.Text)
            cmd.Parameters.AddWithValue("@TcsAmount", tcsAmt.Text)
            cmd.Parameters.AddWithValue("@UserName", uuid & "[" & uuname & "]")
            cmd.Parameters.AddWithValue("@EntryDate", CStr(Now.Date))
            cmd.ExecuteNonQuery()
            tx.Commit()
            ' Clearing tx after the commit keeps the catch block from rolling back a transaction
            ' that is already committed.
            tx = Nothing
            pur_gb1.Enabled = True
            MsgBox(" Successfully Updated.")


        Catch ex As Exception
            ' Rolls back only a transaction still open, which restores the deleted header.
            If tx IsNot Nothing Then tx.Rollback()
            MsgBox("Wrond Data Input.")
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the return's charges and net amount onto the PurchaseMaster row with the same id,
    ''' then posts the net amount to a ledger table named from the ledger id.
    ''' </summary>
    Private Sub finalS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles finalS.Click
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()

            ' Parameters bind by position, so the ten AddWithValue calls must keep the order of
            ' the nine SET columns followed by the WHERE id.
            st = "update PurchaseMaster set OtherChargeAmt=?,NetAmount=?,OtherCharge=?,Ledger=?,ChallanDetails=?,PO_NO=?,OtherChargeAmt2=?,OtherCharge3=?,OtherChargeAmt3=? where PurchaseId=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("@OtherChargeAmt", OtherAmt1.Text)
            cmd.Parameters.AddWithValue("@NetAmount", fAmt.Text)
            cmd.Parameters.AddWithValue("@OtherCharge", OtherLess1.Text)
            cmd.Parameters.AddWithValue("@Ledger", lna.Text)
            cmd.Parameters.AddWithValue("@ChallanDetails", invDetail.Text)
            cmd.Parameters.AddWithValue("@PONo", po_no.Text)
            cmd.Parameters.AddWithValue("@OtherChargeAmt2", OtherAmt2.Text)
            cmd.Parameters.AddWithValue("@OtherCharge3", OtherLess3.Text)
            cmd.Parameters.AddWithValue("@OtherChargeAmt3", OtherAmt3.Text)
            cmd.Parameters.AddWithValue("@PurchaseId", cNo.Text)
            cmd.ExecuteNonQuery()

            Dim ll As Integer
            ll = 0
            ' The two radio buttons post against the ledger named in lna. Otherwise the supplier
            ' name in cBuy is used.
            If rd11.Checked = True Or rd22.Checked = True Then
                ' A 0 from LedgerId is treated as "no such ledger". The Exit Sub still runs the
                ' Finally block, which closes the connection.
                ll = LedgerId(lna.Text)
                If ll = 0 Then
                    MsgBox(cBuy.Text & " Invalid Ledger. Create New Ledger.")
                    Exit Sub
                End If
                Try
                    If rd11.Checked = True Then
                        ' Each ledger has its own table, "L" followed by its id, so id 12 writes
                        ' to L12. The row is marked 'Dr', and its narration depends on which radio
                        ' button is checked.
                        st = "insert into L" & ll & " values(?,?,'Dr',?,'Purchase',0,?,?)"
                    Else
                        st = "insert into L" & ll & " values(?,?,'Dr',?,'Purchase Journal',0,?,?)"
                    End If
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@vNo", vno.Text)
                    cmd.Parameters.AddWithValue("@vDate", cdat.Text)
                    cmd.Parameters.AddWithValue("@Particular", cBuy.Text)
                    cmd.Parameters.AddWithValue("@Amount", fAmt.Text)
                    cmd.Parameters.AddWithValue("@Remark", crem.Text)
                    r = cmd.ExecuteNonQuery()

                Catch ex As Exception
                    ' If the insert throws, the code assumes a row for this voucher exists and
                    ' overwrites its Credit with the net amount instead.
                    st = "Update L" & ll & " set Credit=? where vNo=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@Credit", fAmt.Text)
                    cmd.Parameters.AddWithValue("@vNo", vno.Text)
                    If cmd.ExecuteNonQuery() = 0 Then
                        ' No row matched the voucher, so the original insert exception is rethrown
                        ' to the outer catch, which shows it.
                        Throw
                    End If
                End Try
            Else
                ll = LedgerId(cBuy.Text)
                If ll = 0 Then
                    MsgBox(cBuy.Text & " Invalid Ledger. Create New Ledger.")
                    Exit Sub
                End If
                Try
                    st = "insert into L" & ll & " values(?,?,'Dr',?,'Purchase Journal',0,?,?)"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@vNo", vno.Text)
                    cmd.Parameters.AddWithValue("@vDate", cdat.Text)
                    ' Unlike the branch above, the particular here is the line item text in comm,
                    ' not the supplier.
                    cmd.Parameters.AddWithValue("@Particular", comm.Text)
                    cmd.Parameters.AddWithValue("@Amount", fAmt.Text)
                    cmd.Parameters.AddWithValue("@Remark", crem.Text)
                    cmd.ExecuteNonQuery()

                Catch ex As Exception
                    st = "Update L" & ll & " set Credit=? where vNo=?"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("@Credit", fAmt.Text)
                    cmd.Parameters.AddWithValue("@vNo", vno.Text)
                    If cmd.ExecuteNonQuery() = 0 Then
                        Throw
                    End If
                End Try
            End If
            MsgBox(" Successfully Ledger Saved.")
        Catch ex As Exception

            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub toBan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub rd22_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd22.CheckedChanged

    End Sub

    ''' <summary>
    ''' Resets the supplier-related boxes for this mode. The PO number is forced to "0", and the
    ''' line grid is emptied by binding it to a new, table-less DataSet.
    ''' </summary>
    Private Sub rd22_Click1(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd22.Click
        po_no.Enabled = False
        po_no.Text = 0
        cBuy.Text = ""
        cAdd.Text = ""
        RefNo.Text = ""
        Dim dt1 As New DataSet
        dg2.DataSource = dt1
    End Sub

    Private Sub amt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt.Click
        Try
            ' Amount is rate times quantity with two decimals, e.g. 12.5 and 4 give "50.00". A
            ' blank or non-numeric box goes to the message instead.
            amt.Text = Format(CDbl(rat.Text) * CDbl(qt.Text), "0.00")
        Catch ex As Exception
            MsgBox("Wrond Data Input.")
        End Try

    End Sub

    Private Sub CGSTamt_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        netCalcu()
    End Sub

    Private Sub ttax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttax.Click
    End Sub
    ''' <summary>
    ''' Recomputes total tax, then net as amount plus tax minus discount. A failure in either step
    ''' is silently ignored and leaves that box unchanged.
    ''' </summary>
    Sub netCalcu()
        Try
            ' Adding 0 to a String makes VB convert it to a Double, so the sum is numeric ("5" and
            ' "3" give 8, not "53"). A blank box throws and is swallowed.
            ttax.Text = CGSTamt.Text + 0 + SGSTamt.Text + 0 + IGSTamt.Text
        Catch ex As Exception
        End Try
        Try
            Dim t As Double
            ' t is a Double, so net keeps the fraction, e.g. 100 + 18 - 2.5 = 115.5 gives
            ' "115.50".
            t = amt.Text + 0 + ttax.Text + 0 - less.Text
            net.Text = Format(t, "0.00")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Any change to total tax, including one made by the tax handlers, recomputes net through
    ''' netCalcu.
    ''' </summary>
    Private Sub ttax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttax.TextChanged
        netCalcu()
    End Sub

    Private Sub net_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles net.Click
        ' Clicking net recomputes it from the current amount, tax and discount.
        netCalcu()
    End Sub

    Private Sub net_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles net.TextChanged
    End Sub
    ''' <summary>
    ''' Final amount is the lines total plus the three other charges. Val turns a blank or
    ''' non-numeric charge into 0, so totB 1000 with OtherAmt1 "50" and the rest blank gives
    ''' "1050.00". A non-numeric totB throws instead, leaving fAmt unchanged.
    ''' </summary>
    Sub finalAmt()
        Try
            fAmt.Text = Format(totB.Text + 0 + Val(OtherAmt1.Text) + Val(OtherAmt2.Text) + Val(OtherAmt3.Text), "0.00")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub less_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles less.Leave
        netCalcu()
    End Sub
    Private Sub less_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles less.TextChanged
    End Sub
    Private Sub fAmt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fAmt.Click
        ' Clicking the final amount recomputes it from the lines total and other charges.
        finalAmt()
    End Sub
    Private Sub fAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fAmt.TextChanged
    End Sub

    Private Sub CGSTrat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub amt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles amt.Leave
        ' Copies the raw amount into net, dropping tax and discount until netCalcu runs again, for
        ' example from net_Click or a change to ttax.
        net.Text = amt.Text
    End Sub

    Private Sub amt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles amt.TextChanged
    End Sub
    Private Sub dg1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellDoubleClick
        ' Rejects the header row (index -1) and the grid's last row, which is the blank new-entry
        ' row when the grid allows adding rows.
        If e.RowIndex < 0 Or e.RowIndex = dg1.RowCount - 1 Then
            MsgBox("Selection is wrong. Double click on cell")
            Exit Sub
        End If
        pickLine(dg1.Rows(e.RowIndex))
    End Sub

    ''' <summary>
    ''' A line of the purchase into the line fields, with what is left to return of it.
    ''' </summary>
    Sub pickLine(ByVal line As DataGridViewRow)
        Try
            ' Cells are read by fixed position 1 to 17, so the grid's column order must match
            ' these indexes. A null cell throws on ToString and lands in the catch.
            comm.Text = line.Cells(1).Value.ToString
            uni.Text = line.Cells(2).Value.ToString
            grnNo.Text = line.Cells(3).Value.ToString

            qt.Text = line.Cells(4).Value.ToString
            ' purQt keeps the purchased quantity so the remaining quantity can be worked out from
            ' it below.
            purQt.Text = line.Cells(4).Value.ToString

            rat.Text = line.Cells(5).Value.ToString
            amt.Text = line.Cells(6).Value.ToString

            CGSTrat.Text = line.Cells(7).Value.ToString
            lessRat.Text = line.Cells(8).Value.ToString

            CGSTamt.Text = line.Cells(9).Value.ToString
            less.Text = line.Cells(10).Value.ToString

            net.Text = line.Cells(11).Value.ToString

            TyNa.Text = line.Cells(12).Value.ToString
            SGSTrat.Text = line.Cells(13).Value.ToString
            SGSTamt.Text = line.Cells(14).Value.ToString
            cmnts.Text = line.Cells(15).Value.ToString
            IGSTrat.Text = line.Cells(16).Value.ToString
            IGSTamt.Text = line.Cells(17).Value.ToString


            'check rest qty
            st = "select sum(Qty) from PurchaseItemRetu where PurchaseId=? and GRNno=?"
            Dim ds As New DataSet
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("@PurchaseId", cNo.Text)
            adp.SelectCommand.Parameters.AddWithValue("@GRNno", grnNo.Text)
            ' SUM over no matching rows still yields one row holding NULL, whose ToString is
            ' empty. That case means nothing has been returned yet.
            r = adp.Fill(ds, "cha")
            If ds.Tables("cha").Rows(0).Item(0).ToString <> "" Then
                Dim ss As Double
                ss = ds.Tables("cha").Rows(0).Item(0).ToString
                ' Returnable quantity is purchased minus already returned: 10 purchased with 3
                ' returned shows 7 in qt and 3 in alrqty.
                qt.Text = purQt.Text - ss
                alrqty.Text = ss
            Else
                alrqty.Text = 0

            End If

        Catch ex As Exception
            MsgBox("Check Selection." & ex.ToString)
        Finally
        End Try

    End Sub
    Private Sub oilP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub cBuy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBuy.TextChanged
        ' The ledger box follows the supplier name, except for the literal "Direct Purchase",
        ' where any ledger name typed separately is kept.
        If cBuy.Text <> "Direct Purchase" Then
            lna.Text = cBuy.Text
        End If

    End Sub

    Private Sub lessRat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lessRat.Leave
        Try
            ' t is a Long, so the discount is rounded to a whole number. Amount 333 at 5% gives
            ' 16.65, stored as 17.
            Dim t As Long
            t = amt.Text * lessRat.Text / 100
            less.Text = t
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lessRat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lessRat.TextChanged
    End Sub

    Private Sub TyNa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TyNa.Click
    End Sub

    Private Sub TyNa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TyNa.SelectedIndexChanged
    End Sub

    Private Sub OtherAmt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles OtherAmt1.Leave
        ' Leaving any of the three other-charge boxes recomputes the final amount.
        finalAmt()
    End Sub

    Private Sub OtherAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtherAmt1.TextChanged
    End Sub

    Private Sub OtherAmt2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles OtherAmt2.Leave
        finalAmt()
    End Sub

    Private Sub OtherAmt2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtherAmt2.TextChanged
    End Sub

    Private Sub OtherAmt3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles OtherAmt3.Leave
        finalAmt()
    End Sub

    Private Sub OtherAmt3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtherAmt3.TextChanged
    End Sub

    Private Sub OtherLess1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtherLess1.Click
        Try
            ' Refills the dropdown on every click with the distinct charge names already used in
            ' PurchaseMaster, sorted. Errors leave the list as it was.
            st = "select distinct OtherCharge from PurchaseMaster order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            OtherLess1.Items.Clear()
            ' r is the row count returned by Fill, so an empty table adds nothing.
            For i = 0 To r - 1
                OtherLess1.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OtherLess1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtherLess1.SelectedIndexChanged
    End Sub

    Private Sub OtherLess2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtherLess2.Click
    End Sub

    Private Sub OtherLess2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtherLess2.SelectedIndexChanged
    End Sub

    Private Sub OtherLess3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtherLess3.Click
        Try
            ' Same as the first charge list, but drawn from the third charge column.
            st = "select distinct OtherCharge3 from PurchaseMaster order by 1"
            adp = New OleDbDataAdapter(st, cn)
            ds1 = New DataSet
            r = adp.Fill(ds1, "cha")
            OtherLess3.Items.Clear()
            For i = 0 To r - 1
                OtherLess3.Items.Add(ds1.Tables("cha").Rows(i).Item(0).ToString)
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Also runs when the CGST amount box is clicked, so clicking it recomputes the tax from the
    ''' current amount: 1000 at 9% gives "90.00".
    ''' </summary>
    Private Sub CGSTrat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CGSTrat.Leave, CGSTamt.Click
        Try
            Dim t As Double
            t = amt.Text * CGSTrat.Text / 100
            CGSTamt.Text = Format(t, "0.00")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same calculation for SGST, also fired by clicking its amount box.
    ''' </summary>
    Private Sub SGSTrat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SGSTrat.Leave, SGSTamt.Click
        Try
            Dim t As Double
            t = amt.Text * SGSTrat.Text / 100
            SGSTamt.Text = Format(t, "0.00")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same calculation for IGST, also fired by clicking its amount box.
    ''' </summary>
    Private Sub iGSTrat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles IGSTrat.Leave, IGSTamt.Click
        Try
            Dim t As Double
            t = amt.Text * IGSTrat.Text / 100
            IGSTamt.Text = Format(t, "0.00")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Despite its name, this handler runs on SGST and IGST amount changes and on clicking ttax.
    ''' Setting ttax then fires ttax_TextChanged, which recomputes net.
    ''' </summary>
    Private Sub CGSTamt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ttax.Click, SGSTamt.TextChanged, IGSTamt.TextChanged
        Try
            ' The same "+ 0" numeric-addition trick as in netCalcu. A blank tax box makes this
            ' throw, and ttax keeps its old value.
            ttax.Text = CGSTamt.Text + 0 + SGSTamt.Text + 0 + IGSTamt.Text
        Catch ex As Exception
        End Try
    End Sub

    Private Sub qt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qt.TextChanged

    End Sub

    Private Sub totB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totB.TextChanged

    End Sub
End Class
