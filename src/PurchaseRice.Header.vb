' Drives a purchase-entry form: a purchase master row is saved first, then the form's controls
' fill and price item lines, and the master can later be rewritten with tax totals. A saved master
' is given the next PurchaseId from nextID. Saving it unlocks pur_gb1 and hides saveMaster.
' Picking a commodity fills the unit, rate and GST fields, either from a purchase-order line (when
' rd11 is checked) or from CommoLocation defaults. The methods share the connection cn and reuse
' the variables st, adp, ds1, r and cmd, so each query overwrites the previous one's adapter and
' result.
Partial Public Class PurchaseRice
    Inherits System.Windows.Forms.Form

    Dim d As Integer

    ''' <summary>
    ''' When focus leaves the rate box, amount = rate × quantity, converted from the box texts. For
    ''' example, rate 12.5 and quantity 4 give "50.00". Non-numeric text raises a conversion error,
    ''' which is caught and only reported.
    ''' </summary>
    Private Sub rat_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rat.Leave
        Try
            Dim j As Double
            j = rat.Text * qt.Text
            amt.Text = Format(j, "0.00")
        Catch ex As Exception
            MsgBox("Wrond Data Input.")
        End Try

    End Sub

    Private Sub rat_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rat.TextChanged

    End Sub


    ''' <summary>
    ''' Fills the ledger name and supplier boxes for a direct purchase.
    ''' </summary>
    Private Sub rd22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lna.Text = "Cheque-in-Hand"
        cBuy.Text = "Direct Purchase"
    End Sub

    Private Sub rd22_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub rd33_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd33.CheckedChanged

    End Sub


    ''' <summary>
    ''' Clears the ledger name and supplier boxes that rd22_Click fills.
    ''' </summary>
    Private Sub rd33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd33.Click
        lna.Text = ""
        cBuy.Text = ""
    End Sub


    ''' <summary>
    ''' Next purchase number: max(PurchaseId)+1 of PurchaseMaster, or 1 on an empty table.
    ''' </summary>
    Sub nextID()
        st = "select max(PurchaseId) from PurchaseMaster"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
            cNo.Text = 1
        Else
            ' The maximum comes back as a number, so 41 becomes 42 in cNo.
            cNo.Text = ds1.Tables("cha").Rows(0).Item(0) + 1
        End If
    End Sub

    ''' <summary>
    ''' Next GRN number, one per item line across all purchases: max(GRNno)+1 of PurchaseItem, or 1.
    ''' </summary>
    Sub nextGRNno()
        st = "select max(GRNno) from PurchaseItem"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If ds1.Tables("cha").Rows(0).Item(0).ToString = "" Then
            grnNo.Text = 1
        Else
            grnNo.Text = ds1.Tables("cha").Rows(0).Item(0) + 1
        End If
    End Sub

    ''' <summary>
    ''' Returns max(vNo)+1 from Voucher, or 1 when the table has no vNo yet. On any error it shows
    ''' the exception and returns the Long default of 0.
    ''' </summary>
    Function VoucherNo() As Long
        Try
            Dim s As String
            s = "select max(vNo) from Voucher"
            adp = New OleDb.OleDbDataAdapter(s, cn)
            Dim ds As New DataSet
            r = adp.Fill(ds, "cha")

            If ds.Tables("cha").Rows(0).Item(0).ToString = "" Then
                VoucherNo = 1
            Else
                Dim m As Long
                m = ds.Tables("cha").Rows(0).Item(0) + 1
                VoucherNo = m
            End If
        Catch ex As Exception
            MsgBox("Not Created." + ex.ToString)
        End Try
    End Function


    ''' <summary>
    ''' Takes the next voucher number into vno and inserts a Voucher row with that number and the
    ''' date text from cdat. The connection is opened only if closed and is always closed in
    ''' Finally, so callers must not rely on it staying open.
    ''' </summary>
    Sub VoucherSave()
        Try
            If (cn.State = ConnectionState.Closed) Then : cn.Open() : End If
            vno.Text = VoucherNo()
            st = "insert into Voucher values(?,'" + cdat.Text + "')"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", CLng(vno.Text))
            r = cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' A ledger id of 0 from LedgerId is reported as an unknown supplier ledger; any other id does
    ''' nothing here.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim p As Integer
        p = LedgerId(cBuy.Text)
        If (p = 0) Then
            MsgBox(cBuy.Text + " Invalid Ledger. Create New Ledger.")
        Else

        End If
    End Sub


    ''' <summary>
    ''' Opens a LedgerEntry form preset to create the supplier in the Sundry Creditors group. Its
    ''' update button is hidden, so that form can only add a new ledger.
    ''' </summary>
    Private Sub creaSunCr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles creaSunCr.Click
        Dim lg As New LedgerEntry
        lg.rIn.Checked = True
        lg.leg.Text = cBuy.Text
        lg.grp.Text = "Sundry Creditors"
        lg.updat.Visible = False

        lg.Show()
    End Sub

    Private Sub rd11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rd11.CheckedChanged

    End Sub

    ''' <summary>
    ''' Choosing the purchase-order receive type lets the user type a PO number and clears any
    ''' earlier one.
    ''' </summary>
    Private Sub rd11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rd11.Click
        po_no.Enabled = True
        po_no.Text = ""
    End Sub

    Private Sub comm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm.Click


    End Sub

    Private Sub comm_RegionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comm.RegionChanged

    End Sub

    ''' <summary>
    ''' Loads the chosen commodity's unit, rate and GST values. With rd11 checked, they come from
    ''' the PO line matching po_no and the commodity. Otherwise they come from CommoLocation, and an
    ''' unknown commodity zeroes the rates. All values are read by column position, so a change in
    ''' either table's column order shifts them. Any error shows the opening-balance message.
    ''' </summary>
    Private Sub comm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comm.SelectedIndexChanged
        Try
            If rd11.Checked Then

                st = "select i.*,CGST_Rate,SGST_Rate,IGST_Rate from Material_PO_Master m,Material_PO_Item i where m.po_NO=" + po_no.Text + " and m.po_NO=i.po_NO and Commodity='" + comm.Text + "'"

                ' OleDb binds "?" markers by position, so the two AddWithValue calls must stay in
                ' this order: PO number, then commodity.
                st = "select * from Material_PO_Item i where po_NO=? and Commodity=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", po_no.Text)
                adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If Not (r = 0) Then
                    uni.Text = ds1.Tables("cha").Rows(0).Item(2).ToString
                    qt.Text = ds1.Tables("cha").Rows(0).Item(3).ToString
                    rat.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
                    amt.Text = ds1.Tables("cha").Rows(0).Item(5).ToString
                    CGSTrat.Text = ds1.Tables("cha").Rows(0).Item(8).ToString
                    SGSTrat.Text = ds1.Tables("cha").Rows(0).Item(9).ToString
                    IGSTrat.Text = ds1.Tables("cha").Rows(0).Item(10).ToString
                    CGSTamt.Text = ds1.Tables("cha").Rows(0).Item(11).ToString
                    SGSTamt.Text = ds1.Tables("cha").Rows(0).Item(12).ToString
                    IGSTamt.Text = ds1.Tables("cha").Rows(0).Item(13).ToString
                    ' Runs only after the PO line's amount and GST amounts have been copied into
                    ' the boxes.
                    netCalcu()

                Else
                    MsgBox("Invalid Item.")
                    ' A missing PO line leaves the previously shown values untouched.
                    Exit Sub
                End If
            Else
                st = "select * from CommoLocation where Commodity=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", comm.Text)
                ds1 = New DataSet
                r = adp.Fill(ds1, "cha")
                If Not (r = 0) Then
                    uni.Text = ds1.Tables("cha").Rows(0).Item(4).ToString
                    rat.Text = ds1.Tables("cha").Rows(0).Item(5).ToString
                    CGSTrat.Text = ds1.Tables("cha").Rows(0).Item(6).ToString
                    SGSTrat.Text = ds1.Tables("cha").Rows(0).Item(7).ToString
                    IGSTrat.Text = ds1.Tables("cha").Rows(0).Item(8).ToString
                Else
                    uni.Text = ""
                    rat.Text = 0
                    CGSTrat.Text = 0
                    SGSTrat.Text = 0
                    IGSTrat.Text = 0
                End If
            End If
        Catch ex As Exception
            MsgBox("Opening Balance not set.")
        End Try
    End Sub

    Private Sub dg1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.CellContentClick

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim sop As New SetOpening
        sop.Show()
    End Sub

    ''' <summary>
    ''' Quantity = bags × ckg / 100. For example, 20 bags with ckg 50 gives 10. Non-numeric input is
    ''' caught and reported.
    ''' </summary>
    Private Sub ckg_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckg.Leave
        Try
            qt.Text = bag.Text * ckg.Text / 100
        Catch ex As Exception
            MsgBox("Wrond Data Input.")
        End Try
    End Sub

    Private Sub ckg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckg.TextChanged

    End Sub


    ''' <summary>
    ''' Sums the selected grid cells and shows each value and the total in a Sum_Display window.
    ''' When every cell is selected, only a count message appears and nothing is summed.
    ''' </summary>
    Private Sub dgSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgSum.Click
        Dim c As Integer = 0
        c = dg1.GetCellCount(DataGridViewElementStates.Selected)
        If c > 0 Then
            MessageBox.Show("No of cells selected=" & c)
            If dg1.AreAllCellsSelected(True) Then
                MessageBox.Show("All cells are selected." & c, "Selected Cells")
            Else
                Try


                    Dim str As New Text.StringBuilder
                    Dim tot As Double = 0
                    For i As Integer = 0 To c - 1
                        str.Append("Item " & (i + 1) & " : " & dg1.SelectedCells(i).Value.ToString)
                        ' VB's + between a Double and a String converts the string to a number, so
                        ' this adds numerically. Cells 2.5 and 3 give 5.5. A blank or non-numeric
                        ' cell throws and ends in "Invalid Data.".
                        tot = tot + 0 + dg1.SelectedCells(i).Value.ToString
                        str.Append(Environment.NewLine)
                    Next

                    ' Format returns text that is converted back into the Double, which rounds the
                    ' total to five decimal places.
                    tot = Format(tot, "0.00000")
                    str.Append("Total:(" & c & ") = " & tot)
                    Dim ds As New Sum_Display
                    ds.t1.Text = str.ToString
                    ds.Text = "Selected Cells Values."

                    ds.Show()
                    ds.Show()
                Catch ex As Exception
                    MsgBox("Invalid Data.")
                End Try

            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns 1 if a Ledger row's Lname matches the text of cBuy, else 0. On 0 it also clears the
    ''' address box cAdd.
    ''' </summary>
    Function LedgerPresent(ByVal lna As String) As Integer
        st = "select * from Ledger where Lname=?"
        adp = New OleDb.OleDbDataAdapter(st, cn)
        adp.SelectCommand.Parameters.AddWithValue("?", cBuy.Text)
        ds1 = New DataSet
        r = adp.Fill(ds1, "cha")
        If (r = 0) Then

            cAdd.Text = ""
            Return 0
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Handles both saveMaster and SAVE. It checks the purchase date, validates the receive type,
    ''' PO and required fields, then inserts the master row with the next PurchaseId.
    ''' </summary>
    Private Sub saveMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveMaster.Click, SAVE.Click
        Dim dfullGr As String = Format(CDate(cdat.Text).Year, "0000")
        Dim dGr As String = Format(CDate(cdat.Text).Month, "00")
        Dim AddGr As String = Format(CDate(cdat.Text).Day, "00")
        ' Joins year, month and day into one yyyymmdd number. For example, day 7 of month 3 gives
        ' the year followed by 0307, so plain numeric comparison orders dates.
        Dim ToCompare As Long = dfullGr & dGr & AddGr
        Select Case ToCompare
            Case Is >= 20250601
                Dim dev As New Developer
                dev.mes.Text = "Software Has Been Expired. Renew Immediately."
                dev.ShowDialog()
                ' Past the later threshold, the whole process ends after the dialog closes, so
                ' nothing is saved.
                System.Environment.Exit(0)
            Case Is >= 20250501
                Dim dev As New Developer
                dev.mes.Text = "Software will be expired very soon permanently. Renew Immediately."
                dev.ShowDialog()
        End Select

        If (rd11.Checked = False And rd22.Checked = False) Then
            MsgBox("'Goods Receive Type' Not Selected.")

        Else
            If (rd11.Checked = True) Then
                Dim gg As New DataSet
                st = "select * from Material_PO_Master where Po_NO=?"
                adp = New OleDb.OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", po_no.Text)
                r = adp.Fill(gg, "chal")
                If (r = 0) Then
                    MsgBox("Invalid PO-No, PO-No Not Exist.")
                    Exit Sub
                End If
                ' The PO date must be strictly earlier, so a purchase dated the same day as its PO
                ' is also rejected.
                If CDate(po_Date.Text) >= CDate(cdat.Text) Then
                    MsgBox("Invalid - Purchase-Date Before PO-Date.")
                    Exit Sub
                End If
            End If
            If rd22.Checked Then
                ' A direct purchase is stored with PO number "0".
                po_no.Text = "0"
            End If

            If (invDetail.Text.Trim = "") Or (cBuy.Text = "") Or (RefNo.Text = "") Then
                MsgBox("Empty Supplier/Challan/Ref.No.")
                Exit Sub
            End If

            Try
                If (cn.State = ConnectionState.Closed) Then : cn.Open() : End If

                Dim itox As String
                ' nextID must run before the insert, because the new PurchaseId is read from cNo.
                Call nextID()
                itox = Now.Hour.ToString("00") + ":" + Now.Minute.ToString("00") + ":" + Now.Second.ToString("00")
                ctim.Text = itox


                ' Nine "?" markers, filled in this order: id, supplier, address, tno, remarks,
                ' RefNo, invDetail, po_no, user tag. The amount columns start as 0 and are filled
                ' later by updat_Click.
                st = "INSERT INTO PurchaseMaster VALUES(?,'" + cdat.Text + "',?,?,?,?,?,0,0,?,'" + invDat.Text + "','" + po_Date.Text + "',?,0,'',0,'n',?,'" + Now.Date + "','','')"
                cmd = New OleDb.OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", cNo.Text)
                cmd.Parameters.AddWithValue("?", cBuy.Text.Trim)
                cmd.Parameters.AddWithValue("?", cAdd.Text.Trim)
                cmd.Parameters.AddWithValue("?", tno.Text.Trim)
                cmd.Parameters.AddWithValue("?", crem.Text)
                cmd.Parameters.AddWithValue("?", RefNo.Text)
                cmd.Parameters.AddWithValue("?", invDetail.Text)
                cmd.Parameters.AddWithValue("?", po_no.Text)
                cmd.Parameters.AddWithValue("?", uuid + "[" + uuname + "]")
                cmd.ExecuteNonQuery()
                pur_gb1.Enabled = True
                ' Hiding the save button after one insert keeps the same PurchaseId from being
                ' inserted twice.
                saveMaster.Visible = False
            Catch ex As Exception
                MsgBox(ex.ToString)
            Finally
                cn.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Recomputes TCS and the grand total, then replaces the master row by deleting and reinserting
    ''' it in one transaction, keeping the same PurchaseId.
    ''' </summary>
    Private Sub updat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updat.Click
        Dim tx As OleDb.OleDbTransaction = Nothing
        Try
            If (cNo.Text = "") Then
                MsgBox(" Empty Data.")
                Exit Sub
            End If
            Dim d As Double
            ' TCS = final amount × rate / 100. For example, 10000 at 0.1 gives 10.00, and GTOT
            ' becomes 10010.00.
            d = fAmt.Text * tcsRat.Text / 100
            tcsAmt.Text = Format(d, "0.00")
            GTOT.Text = Format((CDbl(fAmt.Text) - 0 + CDbl(tcsAmt.Text)), "0.00")

            If (cn.State = ConnectionState.Closed) Then : cn.Open() : End If

            st = "delete from PurchaseMaster where PurchaseId=?"
            tx = cn.BeginTransaction()
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Transaction = tx
            cmd.Parameters.AddWithValue("?", cNo.Text)
            r = cmd.ExecuteNonQuery()
            ' Leaves without committing when no row had this id, so nothing was deleted.
            If (r = 0) Then
                MsgBox("Invalid Purchase No.")
                Exit Sub
            End If

            Dim itox As String
            itox = Now.Hour.ToString("00") + ":" + Now.Minute.ToString("00") + ":" + Now.Second.ToString("00")
            ctim.Text = itox

            st = "INSERT INTO PurchaseMaster VALUES(" + cNo.Text + ",'" + cdat.Text + "','" + cBuy.Text.Trim + "','" + cAdd.Text.Trim + "','" + tno.Text.Trim + "','" + crem.Text + "'," + vno.Text + "," + OtherAmt1.Text + "," + GTOT.Text + ",'" + OtherLess1.Text + "','" + lna.Text + "','" + invDetail.Text + "','" + po_no.Text + "'," + tcsRat.Text + ",''," + tcsAmt.Text + ")"
            ' Same column layout as the insert in saveMaster_Click. The grand total goes in the
            ' second of its two zero amount columns, and the TCS rate and amount fill its later
            ' zeros. Twelve markers, filled in the order of the calls below.
            st = "INSERT INTO PurchaseMaster VALUES(?,'" + cdat.Text + "',?,?,?,?,?,0,?,?,'" + invDat.Text + "','" + po_Date.Text + "',?,?,'',?,'n',?,'" + Now.Date + "','','')"
            cmd = New OleDb.OleDbCommand(st, cn)
            cmd.Transaction = tx
            cmd.Parameters.AddWithValue("?", cNo.Text)
            cmd.Parameters.AddWithValue("?", cBuy.Text.Trim)
            cmd.Parameters.AddWithValue("?", cAdd.Text.Trim)
            cmd.Parameters.AddWithValue("?", tno.Text.Trim)
            cmd.Parameters.AddWithValue("?", crem.Text)
            cmd.Parameters.AddWithValue("?", RefNo.Text)
            cmd.Parameters.AddWithValue("?", CDbl(GTOT.Text))
            cmd.Parameters.AddWithValue("?", invDetail.Text)
            cmd.Parameters.AddWithValue("?", po_no.Text)
            cmd.Parameters.AddWithValue("?", CDbl(tcsRat.Text))
            cmd.Parameters.AddWithValue("?", CDbl(tcsAmt.Text))
            cmd.Parameters.AddWithValue("?", uuid + "[" + uuname + "]")
            cmd.ExecuteNonQuery()
            tx.Commit()
            ' Clearing tx after commit keeps the Catch block from rolling back a committed
            ' transaction.
            tx = Nothing
            pur_gb1.Enabled = True
            MsgBox(" Successfully Updated.")
        Catch ex As Exception
            ' If the reinsert fails, rolling back restores the deleted master row.
            If tx IsNot Nothing Then tx.Rollback()
            MsgBox("Wrond Data Input.")
        Finally
            cn.Close()
        End Try

    End Sub


End Class
