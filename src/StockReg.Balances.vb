' Builds stock reports by filling the scratch table RateAmtTemp and then opening a RepotPRINT form
' on it. balSumm_Click and balDetail_Click write an opening-balance row plus purchase and issue
' rows for the commodity in cnam, grouped per date or one per transaction, then call copyPrint.
' copyPrint sorts those rows, computes a running balance and rewrites the table. balALL_Click
' instead writes one closing quantity, rate and value row per commodity and unit pair. Every
' handler empties RateAmtTemp first, shares the form-level cn, st, cmd, adp, ds1 and r, and sets
' Type and stPrint before showing the report.
Imports System.Data.OleDb
Partial Public Class StockReg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Summary report: one RateAmtTemp row per date, where iName holds the date text, Qty the
    ''' purchased quantity, Amount the issued quantity and Rate the balance that copyPrint later
    ''' fills in.
    ''' </summary>
    Private Sub balSumm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles balSumm.Click
        Dim ds, ds0 As DataSet
        Dim i, j, k, cnt, cnt0, rRow As Integer
        Dim str, str1 As String
        Dim str0 As String
        Dim e0 As Double
        Try
            ' The name is checked before anything else; Exit Sub inside Try still runs Finally,
            ' which closes cn and resets the cursor.
            If cnam.Text = "" Then
                MsgBox("Empty Item Name.")
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            i = 0
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' RateAmtTemp is shared scratch space, so leftovers from any earlier report are
            ' removed before new rows go in.
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            '**********************Start Report*************************88
            ds1 = New DataSet
            st = "select * from CommoLocation  where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                ' The start date is the fourth column of the first CommoLocation row returned. All
                ' later purchase and issue queries filter on it.
                startDat = ds1.Tables("cha").Rows(0)(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                ' With no CommoLocation rows there is no start date, so the report stops here.
                Exit Sub
            End If

            st = "select * from CommoLocation where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            ds0 = New DataSet
            cnt0 = adp.Fill(ds0, "cha")
            str1 = ""
            str0 = cnam.Text
            e0 = 0
            ' Two location rows whose column 0 is A and B give str1 = "A, B, ". Their column 2
            ' values are summed through Val, which yields 0 for non-numeric text.
            For j = 0 To cnt0 - 1
                str1 = str1 & ds0.Tables("cha").Rows(j)(0).ToString & ", "
                e0 = e0 + Val(ds0.Tables("cha").Rows(j)(2).ToString)
            Next
            ' The opening row stores e0 in Rate, because copyPrint starts its running balance from
            ' the first row's Rate. The ? parameters bind by position: startDat first, then str1.
            st = "Insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & "," & 0 & "," & e0 & ",'Opening Balance',?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat)
            cmd.Parameters.AddWithValue("?", str1)
            cmd.ExecuteNonQuery()

            st = "select Purchase_Date,sum(Qty) from PurchaseItemPost where Commodity='" & str0 & "' and Location='" & str1 & "' and cdate(Purchase_Date)>=cdate('" & startDat & "') and cdate(Purchase_Date)<=cdate('" & dp.Text & "') group by Purchase_Date"
            ' Purchases are summed per date from the start date onward. Column 0 is the date and
            ' column 1 the total quantity.
            st = "select Purchase_Date,sum(Qty) from PurchaseItemPost where Commodity=? and cdate(Purchase_Date)>=cdate(?) group by Purchase_Date order by cdate(Purchase_Date)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", str0)
            adp.SelectCommand.Parameters.AddWithValue("?", startDat)
            ds = New DataSet
            cnt = adp.Fill(ds, "cha")
            Dim iname, unit, ThowDate, RThowQty, pid As String
            Dim rr0 As Integer
            For rrow = 0 To cnt - 1
                iname = ds.Tables("cha").Rows(rrow)(0).ToString
                unit = 0
                ThowDate = ds.Tables("cha").Rows(rrow)(1).ToString
                RThowQty = 0
                pid = 0
                ' ThowDate holds the summed quantity (column 1), not a date. Rows are matched on
                ' iName as text. A purchase dated exactly startDat therefore adds into the opening
                ' row instead of creating a new one.
                st = "Update RateAmtTemp set Qty=Qty+" & ThowDate & " where  iName=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", iname)
                rr0 = cmd.ExecuteNonQuery()
                ' No row matched the date, so a new row is inserted with the purchased quantity
                ' and no issue.
                If rr0 = 0 Then
                    st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & ThowDate & "," & 0 & "," & 0 & ",'','')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", iname)
                    cmd.ExecuteNonQuery()
                End If
            Next

            ' Issues are totalled per date over the joined master and item tables, using the same
            ' commodity and start-date filter as purchases.
            st = "select Issue_Date,sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?) group by Issue_Date order by cdate(Issue_Date)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", str0)
            adp.SelectCommand.Parameters.AddWithValue("?", startDat)
            ds = New DataSet
            cnt = adp.Fill(ds, "cha")
            For rrow = 0 To cnt - 1
                iname = ds.Tables("cha").Rows(rrow)(0).ToString
                unit = 0
                RThowQty = 0
                RThowQty = ds.Tables("cha").Rows(rrow)(1).ToString
                ' Issued totals go into Amount. A date that already has a purchase row is merged
                ' into it: for example, 20 bought and 5 issued on one date gives a single row with
                ' Qty 20 and Amount 5.
                st = "Update RateAmtTemp set Amount=Amount+" & RThowQty & " where  iName=?"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", iname)
                rr0 = cmd.ExecuteNonQuery()
                If rr0 = 0 Then
                    st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & "," & RThowQty & "," & 0 & ",'','')"
                    cmd = New OleDbCommand(st, cn)
                    cmd.Parameters.AddWithValue("?", iname)
                    cmd.ExecuteNonQuery()
                End If
            Next
            ' copyPrint closes cn in its Finally block, which is why the connection is reopened
            ' right after it.
            copyPrint()
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' In the summary, Title and Remark carry no per-row text, so they are cleared on every
            ' row after copyPrint has computed the balances.
            st = "update RateAmtTemp set Title='',Remark=''"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            ' Type and stPrint are set before the report form is created and shown.
            Type = "summ"
            stPrint = "select * from RateAmtTemp"
            Dim rep0 As RepotPRINT = New RepotPRINT
            rep0.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' copyPrint reads the rows the caller just inserted, computes a running balance, and writes
    ''' them back with a heading. It has no Catch, so any error, such as CDbl on an empty value,
    ''' reaches the calling handler's Catch after this Finally closes cn.
    ''' </summary>
    Public Sub copyPrint()
        Try
            If cn.State = ConnectionState.Closed Then cn.Open()
            Dim ns(1) As NewStock
            Dim rrow As Integer
            '*********************Start Copy Print**************1stStep*************************
            ds1 = New DataSet
            ' Rows are ordered by date. Within a date the opening row comes first, then rows by
            ' ascending Qty, so in the detail report issue rows (Qty 0) precede purchase rows.
            st = "select iName,Qty,Amount,Rate,Title,Remark from RateAmtTemp order by cdate(iName) ,iif(Title='Opening Balance',0,1) ,Qty"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            ' ns is used from index 1 and grown by one slot per row. When r is 0 both loops are
            ' skipped, but the table is still emptied and updated.
            For rrow = 1 To r
                ReDim Preserve ns(rrow)
                ns(rrow) = New NewStock
                ns(rrow).dat = ds1.Tables("cha").Rows(rrow - 1)(0).ToString
                ns(rrow).pur = CDbl(ds1.Tables("cha").Rows(rrow - 1)(1).ToString)
                ns(rrow).iss = CDbl(ds1.Tables("cha").Rows(rrow - 1)(2).ToString)
                ns(rrow).bal = CDbl(ds1.Tables("cha").Rows(rrow - 1)(3).ToString)
                ns(rrow).des = ds1.Tables("cha").Rows(rrow - 1)(4).ToString
                ns(rrow).loc = ds1.Tables("cha").Rows(rrow - 1)(5).ToString
            Next
            '*********************Start Copy Print**************2stStep*************************
            For rrow = 1 To r
                ' The first row's balance starts from its own Rate, which is the opening total.
                ' Each later row carries the previous balance forward. For example, opening 500,
                ' then Qty 20, then Amount 30 gives balances 500, 520 and 490.
                If rrow = 1 Then
                    ns(rrow).bal = ns(rrow).bal + ns(rrow).pur - ns(rrow).iss
                Else
                    ns(rrow).bal = ns(rrow - 1).bal + ns(rrow).pur - ns(rrow).iss
                End If
            Next
            '*********************Start Copy Print**************3stStep*************************
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()
            For rrow = 1 To r
                st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & ns(rrow).pur & "," & ns(rrow).iss & "," & ns(rrow).bal & ",?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", ns(rrow).dat)
                cmd.Parameters.AddWithValue("?", ns(rrow).des)
                cmd.Parameters.AddWithValue("?", ns(rrow).loc)
                cmd.ExecuteNonQuery()
            Next
            '*********************Start Copy Print**************4stStep*************************
            st = "update RateAmtTemp set Note1=?,FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", cnam.Text & " in " & uni1.Text)
            cmd.Parameters.AddWithValue("?", dp1.Text & " To " & dp2.Text)
            cmd.ExecuteNonQuery()
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Detail report: identical setup to the summary, but each purchase and issue becomes its own
    ''' row, labelled in Title and with its location in Remark.
    ''' </summary>
    Private Sub balDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles balDetail.Click
        Dim ds, ds0 As DataSet
        Dim i, j, k, cnt, cnt0, rRow As Integer
        Dim str, str1 As String
        Dim str0 As String
        Dim e0 As Double
        Try
            If cnam.Text = "" Then
                MsgBox("Empty Item Name.")
                Exit Sub
            End If
            i = 0
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ' Here the cursor changes only after the table is cleared. Finally still restores it
            ' on every exit.
            Me.Cursor = Cursors.WaitCursor
            '**********************Start Report*************************88
            ds1 = New DataSet
            st = "select * from CommoLocation  where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                startDat = ds1.Tables("cha").Rows(0)(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                Exit Sub
            End If
            st = "select * from CommoLocation where Commodity=?"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", cnam.Text)
            ds0 = New DataSet
            cnt0 = adp.Fill(ds0, "cha")
            str1 = ""
            str0 = cnam.Text
            e0 = 0
            For j = 0 To cnt0 - 1
                str1 = str1 & ds0.Tables("cha").Rows(j)(0).ToString & ", "
                e0 = e0 + Val(ds0.Tables("cha").Rows(j)(2).ToString)
            Next
            st = "Insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & "," & 0 & "," & e0 & ",'Opening Balance',?)"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat)
            cmd.Parameters.AddWithValue("?", str1)
            cmd.ExecuteNonQuery()

            ' No grouping is done: each purchase row is inserted as is, so two purchases on one
            ' date stay as two lines.
            st = "select Purchase_Date,Qty,Location from PurchaseItemPost where Commodity=? and cdate(Purchase_Date)>=cdate(?) order by cdate(Purchase_Date)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", str0)
            adp.SelectCommand.Parameters.AddWithValue("?", startDat)
            ds = New DataSet
            cnt = adp.Fill(ds, "cha")
            Dim iname, unit, ThowDate, RThowQty, Remark, remS As String
            For rrow = 0 To cnt - 1
                iname = ds.Tables("cha").Rows(rrow)(0).ToString
                ThowDate = ds.Tables("cha").Rows(rrow)(1).ToString
                remS = ds.Tables("cha").Rows(rrow)(2).ToString
                remark = "Purchase"

                ' Purchase quantity goes into Qty, with Amount and Rate at 0. Rate stays 0 because
                ' copyPrint fills in the balance.
                st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & ThowDate & "," & 0 & "," & 0 & ",?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", iname)
                cmd.Parameters.AddWithValue("?", remark)
                cmd.Parameters.AddWithValue("?", remS)
                cmd.ExecuteNonQuery()
            Next

            st = "select Issue_Date,Qty,Location from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?) order by cdate(Issue_Date)"
            adp = New OleDbDataAdapter(st, cn)
            adp.SelectCommand.Parameters.AddWithValue("?", str0)
            adp.SelectCommand.Parameters.AddWithValue("?", startDat)
            ds = New DataSet
            cnt = adp.Fill(ds, "cha")
            For rrow = 0 To cnt - 1
                iname = ds.Tables("cha").Rows(rrow)(0).ToString
                RThowQty = ds.Tables("cha").Rows(rrow)(1).ToString
                remS = ds.Tables("cha").Rows(rrow)(2).ToString
                remark = "Issue"
                ' Issue quantity goes into Amount, so copyPrint subtracts it from the running
                ' balance.
                st = "insert into RateAmtTemp(iName,Qty,Amount,Rate,Title,Remark) values(?," & 0 & "," & RThowQty & "," & 0 & ",?,?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", iname)
                cmd.Parameters.AddWithValue("?", remark)
                cmd.Parameters.AddWithValue("?", remS)
                cmd.ExecuteNonQuery()
            Next
            ' Unlike the summary, Title and Remark are kept here, so each line still shows
            ' Purchase or Issue and its location.
            copyPrint()
            Type = "summ"
            stPrint = "select * from RateAmtTemp"
            Dim rep0 As RepotPRINT = New RepotPRINT
            rep0.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)

        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Whole-stock report: one row per commodity and unit with closing quantity, a blended rate and
    ''' the resulting value. It does not use copyPrint.
    ''' </summary>
    Private Sub balALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles balALL.Click
        Dim ds2, ds3, ds4 As DataSet
        Dim st0 As String
        Dim adp0 As OleDbDataAdapter
        Dim cnt As Integer
        Dim rrow, rrr As Integer
        Dim iName, unit As String
        Dim dOpn, pRate, pAmt, sAmt, sQty As Double
        Dim op, pur, iss As Double
        Dim newC As Integer
        Dim rate As Single
        Try
            Me.Cursor = Cursors.WaitCursor
            If cn.State = ConnectionState.Closed Then cn.Open()
            st = "delete from RateAmtTemp"
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            ds1 = New DataSet
            st = "select * from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            r = adp.Fill(ds1, "cha")
            If r <> 0 Then
                startDat = ds1.Tables("cha").Rows(0)(3).ToString
            Else
                MsgBox("Opening Data Not Present.")
                Exit Sub
            End If
            st = "select distinct Commodity from CommoLocation"
            ' Commodity and unit are joined with '*' so that distinct applies to the pair. The
            ' pair is split apart again inside the loop.
            st = "select distinct Commodity&'*'&Unit from CommoLocation"
            adp = New OleDbDataAdapter(st, cn)
            ds2 = New DataSet
            cnt = adp.Fill(ds2, "cha")
            ' The accumulators are reset for each commodity, so values from the previous pair
            ' cannot leak into this one.
            For rrow = 0 To cnt - 1
                dOpn = 0
                pAmt = 0
                pRate = 0
                sQty = 0
                sAmt = 0
                st0 = ds2.Tables("cha").Rows(rrow)(0).ToString
                ' The text is split at the first '*'. For example, "Rice*Kg" gives iName "Rice"
                ' and unit "Kg".
                iName = st0.Substring(0, st0.IndexOf("*"))
                unit = st0.Substring(st0.IndexOf("*") + 1)
                st = "select sum(OpeningQty) from CommoLocation where Commodity=?"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", iName)
                ds3 = New DataSet
                newC = adp.Fill(ds3, "cha")
                ' An aggregate without group by always returns one row. A commodity with no
                ' matches yields a null, which reads as "" here, and dOpn and sAmt then stay 0.
                If ds3.Tables("cha").Rows(0)(0).ToString <> "" Then
                    dOpn = ds3.Tables("cha").Rows(0)(0).ToString
                    st = "select * from CommoNot where Commodity=?"
                    adp = New OleDbDataAdapter(st, cn)
                    adp.SelectCommand.Parameters.AddWithValue("?", iName)
                    Dim ds5 As DataSet
                    Dim cn55 As Integer
                    ds5 = New DataSet
                    cn55 = adp.Fill(ds5, "cha")
                    If cn55 <> 0 Then
                        ' Only the first CommoNot row's second column is used, and only when an
                        ' opening sum exists.
                        sAmt = ds5.Tables("cha").Rows(0)(1).ToString
                    End If
                End If
                st = "select sum(Qty),avg(Rate) from PurchaseMaster m,PurchaseItem i where m.PurchaseId=i.PurchaseId  and Commodity=? and cdate(Purchase_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", iName)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                ds4 = New DataSet
                newC = adp.Fill(ds4, "cha")
                If ds4.Tables("cha").Rows(0)(0).ToString <> "" Then
                    ' pRate receives the summed purchase quantity (column 0) and pAmt the average
                    ' purchase rate (column 1).
                    pRate = ds4.Tables("cha").Rows(0)(0).ToString
                    pAmt = ds4.Tables("cha").Rows(0)(1).ToString
                End If
                st = "select sum(Qty) from Issue_Master mm, Issue_Item ii where mm.Issue_Id=ii.Issue_Id and Commodity=? and cdate(Issue_Date)>=cdate(?)"
                adp = New OleDbDataAdapter(st, cn)
                adp.SelectCommand.Parameters.AddWithValue("?", iName)
                adp.SelectCommand.Parameters.AddWithValue("?", startDat)
                ds3 = New DataSet
                newC = adp.Fill(ds3, "cha")
                If ds3.Tables("cha").Rows(0)(0).ToString <> "" Then
                    sQty = ds3.Tables("cha").Rows(0)(0).ToString
                End If

                ' The closing quantity is opening plus purchased minus issued. For example, 100 +
                ' 40 - 30 gives 110.
                op = dOpn + pRate - sQty
                ' When either rate is 0, the other one is used alone. Otherwise the two are
                ' averaged, so 10 and 12 give 11.00 while 0 and 12 give 12.00. The rounded text is
                ' then stored in a Single.
                rate = Format(IIf(sAmt = 0 Or pAmt = 0, sAmt + pAmt, (sAmt + pAmt) / 2), "0.00")
                ' Amount is quantity times rate, so 110 × 11 gives 1210. Title temporarily holds
                ' the unit.
                st = "insert into RateAmtTemp(iName,Qty,Rate,Amount,Title) values(?," & op & "," & rate & "," & op * rate & ",?)"
                cmd = New OleDbCommand(st, cn)
                cmd.Parameters.AddWithValue("?", iName)
                cmd.Parameters.AddWithValue("?", unit)
                cmd.ExecuteNonQuery()
            Next
            ' This runs once after the loop, so every inserted row gets the same report title and
            ' date range.
            st = "update RateAmtTemp set ToDate='Stock Report',FromDate=?"
            cmd = New OleDbCommand(st, cn)
            cmd.Parameters.AddWithValue("?", startDat & " To " & dp2.Text)
            cmd.ExecuteNonQuery()

            ' The unit is appended to each name, so "Rice" becomes "Rice      in   Kg". The rows
            ' are then printed ordered by that text.
            st = "update RateAmtTemp  set iName=iName&'      in   '&Title "
            cmd = New OleDbCommand(st, cn)
            cmd.ExecuteNonQuery()

            Type = "PurchDetail-3"
            stPrint = "select * from RateAmtTemp order by iName"
            Dim rep As RepotPRINT = New RepotPRINT
            rep.Show()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            cn.Close()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
